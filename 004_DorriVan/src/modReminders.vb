''' <summary>
''' Builds a message from a numbered code, shows it in the modal frmReminder dialog and returns the
''' reply the dialog leaves in intMsgReturn. When gbShowSystemMessage is set, the text comes from
''' giSystemMessage. Otherwise it comes from udtReminders.Reminder, whose codes 12 to 16 show the
''' stored texts RemText1 to RemText5. bStyle chooses both the visible buttons and the icon index in
''' imgList.
''' </summary>
Module modReminders
    Friend Function Reminders(bStyle As Integer) As Integer
        'Possible replies, depending on type of reminder (Yes, No, Cancel)

        Dim sMsg As String = "" 'reminder message to be displayed
        ' Fetched before any message is chosen, though only reminder 5 uses it.
        Dim sGarmentType As String = GetGarmentType(giGarmentType)
        'Show System Message will check first for pop up boxes first
        If gbShowSystemMessage Then
            ' A code with no case here leaves sMsg empty, so the dialog shows no text.
            Select Case giSystemMessage
                Case 1
                    sMsg =
                        "Edits made on this screen are for evaluation purposes only.  They are not saved once you leave this screen."
                Case 3
                    sMsg =
                        "The style sketches on this screen are an approximation only.  Some style options will not be displayed in the sketches.  Changes to fit and design ettings do not affect the sketches."
                Case 2
                    sMsg = "Touch screen mode is currently off.  Some tools are disabled."
                Case 4
                    sMsg = "For detailed information on this screen, click the Show Me button on the top toolbar."
            End Select
        Else
            ' Codes 1 to 10 and 12 to 16 are matched. Any other code leaves sMsg empty.
            Select Case udtReminders.Reminder
                Case 1
                    sMsg = "Your style has not been saved.  Do you wish to save now?"
                Case 2
                    sMsg = "You have not reviewed your Style Summary.  Would you like to do so now?"
                Case 3
                    sMsg = "Seam allowances are set to zero.  Do you want to print this style?"
                Case 4
                    sMsg = "You have not reviewed your Guide Sheet.  Would you like to do so now?"

                Case 8
                    sMsg =
                        "Printing registration marks and page numbering are turned off.  Would you like to turn them on before printing?"
                Case 6
                    sMsg = "Custom notes have not been added to this measurement chart."

                Case 10
                    sMsg = "Remember to take the optional measurements and data."


                Case 5
                    ' Built from the garment name for giGarmentType and the current person's first
                    ' and last names.
                    sMsg = sGarmentType & " fitting and design defaults have not been set for " & gsFirstName & " " _
                           & gsLastName &
                           "  To set defaults, choose Defaults on the garment screen toolbar."
                Case 7
                    sMsg = "There is an update available for this program."

                Case 9
                    sMsg = "You asked to be reminded to select your PDF driver for printing."
                Case 12
                    sMsg = udtReminders.RemText1

                Case 13
                    sMsg = udtReminders.RemText2

                Case 14
                    sMsg = udtReminders.RemText3

                Case 15
                    sMsg = udtReminders.RemText4

                Case 16
                    sMsg = udtReminders.RemText5

            End Select
        End If
        ' A value other than 1 or 2 leaves the buttons as the form last had them. bStyle also
        ' indexes imgList below, so it must be a valid image index.
        Select Case bStyle
            Case 1
                'Questioning with ok only
                frmReminder.btn0.Visible = True
                frmReminder.btn1.Visible = False
                frmReminder.btn2.Visible = False
            Case 2
                'Questioning with yes or no
                frmReminder.btn0.Visible = False
                frmReminder.btn1.Visible = True
                frmReminder.btn2.Visible = True
        End Select

        frmReminder.imgIcon.Image = frmReminder.imgList.Images(bStyle)
        frmReminder.lblInfo.Text = sMsg
        frmReminder.ShowDialog()
        ' ShowDialog blocks until the form closes, so intMsgReturn already holds the reply when it
        ' is read here.
        Return intMsgReturn 'global variable returns Reply from button
    End Function


End Module
