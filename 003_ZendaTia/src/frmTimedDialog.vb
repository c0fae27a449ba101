''' <summary>
''' Shows a topmost, skinned dialog titled with the global program title; it disposes itself on the
''' first tick of Timer1, which starts at load.
''' </summary>
Public Class frmTimedDialog
    Private Sub frmTimedDialog_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        '
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Me.Text = udtGlobal.ProgramTitle
        Me.TopMost = True
        Me.Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Dispose()
    End Sub

End Class
