''' <summary>
''' Reminder box: like frmDialog, each button stores its answer in intMsgReturn (Ok and No 1, Yes 2).
''' </summary>
Public Class frmReminder
    Private Sub btn0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn0.Click
        intMsgReturn = 1
        Me.Close()
    End Sub

    Private Sub btn1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn1.Click
        intMsgReturn = 2
        Me.Close()
    End Sub

    Private Sub btn2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn2.Click
        intMsgReturn = 1
        Me.Close()
    End Sub
End Class
