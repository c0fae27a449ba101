''' <summary>
''' Shows frmReminder modally with a message chosen by udtReminders.Reminder and a button layout and
''' icon chosen by bStyle, then returns intMsgReturn. Reminder codes 7, 10 and 11 show stored text,
''' and unlisted codes show an empty message.
''' </summary>
Module modReminders
    Friend Function Reminders(ByVal bStyle As Integer) As Integer
        Dim strMsg As String = ""

        'get the correct reminder text
        Select Case udtReminders.Reminder
            Case 1
                strMsg = "Your style has not been saved.  Do you wish to save now?"
            Case 8
                strMsg = "Printing registration marks and page numbering are turned off.  Would you like to turn them on before printing?"
            Case 9
                strMsg = "You asked to be reminded to select your PDF driver for printing."
            Case 7
                strMsg = udtReminders.RemText1
            Case 10
                strMsg = udtReminders.RemText4
            Case 11
                strMsg = udtReminders.RemText5
        End Select

        ' Style 1 shows only btn0, and style 2 shows btn1 and btn2. Any other value leaves button
        ' visibility unchanged. bStyle also indexes imgList, so it must be a valid image index.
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

        'set the correct picture 
        frmReminder.imgIcon.Image = frmReminder.imgList.Images.Item(bStyle)
        'set the text
        frmReminder.lblInfo.Text = strMsg

        ' Show the reminder dialog.
        frmReminder.ShowDialog()

        ' ShowDialog blocks until the form closes, so this value is read after the user has
        ' answered.
        Return intMsgReturn

    End Function
End Module
