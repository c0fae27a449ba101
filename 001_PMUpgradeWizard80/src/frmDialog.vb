''' <summary>
''' Records which button closed the dialog in the shared intMsgReturn, then closes it: btn1 stores
''' 2, matching MsgYes, btn0 and btn2 store 1, and btn3 stores 0.
''' </summary>
Public Class frmDialog
    Private Sub btn0_Click(sender As Object, e As EventArgs) Handles btn0.Click
        intMsgReturn = 1
        Me.Close()
    End Sub

    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        intMsgReturn = 2
        Me.Close()
    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        intMsgReturn = 1
        Me.Close()
    End Sub

    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        intMsgReturn = 0
        Me.Close()
    End Sub
End Class
