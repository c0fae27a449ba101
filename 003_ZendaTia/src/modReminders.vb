' Fills the shared reminder form with a message picked by udtReminders.Reminder, shows a button
' set and icon picked by bStyle, and returns the answer the form leaves in intMsgReturn once the
' modal form closes.
Option Explicit On

Module modReminders
    Friend Function Reminders(ByVal bStyle As Integer) As Integer
        Dim sInfo As String = ""

        ' Any reminder code not listed here leaves the label blank.
        Select Case udtReminders.Reminder
            Case 1
                sInfo = "Your style has not been saved.  Do you wish to save now?"
            Case 8
                sInfo = "Printing registration marks and page numbering are turned off.  Would you like to turn them on before printing?"
            Case 9
                sInfo = "You asked to be reminded to select your PDF driver for printing."
            Case 7
                sInfo = udtReminders.RemText1
            Case 10
                sInfo = udtReminders.RemText4
            Case 11
                sInfo = udtReminders.RemText5
        End Select

        Select Case bStyle
            Case 1
                frmReminder.btn0.Visible = True
                frmReminder.btn1.Visible = False
                frmReminder.btn2.Visible = False

            Case 2
                frmReminder.btn0.Visible = False
                frmReminder.btn1.Visible = True
                frmReminder.btn2.Visible = True

        End Select

        ' Uses bStyle as the image index, so style 1 or 2 picks the icon at that position in
        ' imgList.
        frmReminder.imgIcon.Image = frmReminder.imgList.Images.Item(bStyle)
        frmReminder.lblInfo.Text = sInfo
        ' Cleared before showing, so a form closed without setting an answer returns 0 instead of
        ' the previous call's answer.
        intMsgReturn = 0

        frmReminder.ShowDialog()
        Return intMsgReturn

    End Function
End Module
