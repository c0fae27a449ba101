''' <summary>
''' The reminder box of Reminders: OK gives 1, Yes 2, No 1 in intMsgReturn, as frmDialog does.
''' </summary>
Friend Class frmReminder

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

End Class
