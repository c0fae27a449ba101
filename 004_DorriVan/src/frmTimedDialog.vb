''' <summary>
''' Self-closing notice form: on load it applies the current skin and program title and stays on
''' top, and it grows by 40 by 25 pixels under the "Metropolis" skin. It disposes itself on Timer1's
''' first tick.
''' </summary>
Public Class frmTimedDialog
    Private Sub frmTimedDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Me.Text = udtGlobal.ProgramTitle
        Me.TopMost = True
        Select Case udtGlobal.SkinName
            Case "Metropolis"
                Me.Height = Me.Height + 40
                Me.Width = Me.Width + 25
            Case Else

        End Select
        Timer1.Start()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dispose()
    End Sub
End Class
