' Collects a technical support report from the user and delivers it in one of two ways: as an HTML
' email sent over SMTP, or as a plain-text TechSupport.txt file that is opened for the user to
' send by hand. The text file is used when no connection was found at load time or when sending
' throws. The load handler stores connection availability in the shared gbInternetConnection flag
' and fills contact and version fields from udtGlobal. SendSupportTicket reads that flag to choose
' a path, and it copies error.txt and messages.txt to files named after the user before building
' the message. Both paths check the email address and telephone number before doing any work.
Imports System.Net.Mail

Public Class frmTechSupport
    ''' <summary>
    ''' These fields are shared by SendSupportTicket and CreateSupportEmail, and each method refills
    ''' them from the text boxes before building its body. sMsg is reused as the text of every
    ''' message box on the form.
    ''' </summary>
    Private sRegOwner, sTelephone, sZipCode, sMsg As String
    Private iResponse As Integer
    Private sVersion, sUpdate, sErrors, sComments As String

    Private Sub frmSupport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        ' The connection check runs only here, so connecting after the form opens does not change
        ' which path SendSupportTicket takes until the form is reopened.
        gbInternetConnection = IsConnectionAvailable()
        Me.Text = udtGlobal.ProgramShortName & " Technical Support Report"
        ' The Then branch is empty, so only the offline case shows a message.
        If gbInternetConnection Then
        Else
            sMsg = "An internet connection was not found.  If this computer can be connected to the internet, you need to connect first and then try sending this report."
            CustomBox(sMsg, MsgBoxOk)
        End If

        ' A field is filled only when the global value is non-empty, so text already in the box
        ' stays when nothing is stored.
        If Not udtGlobal.Name = "" Then txtName.Text = udtGlobal.Name
        If Not udtGlobal.Telephone = "" Then txtTelephone.Text = udtGlobal.Telephone
        If Not udtGlobal.Email = "" Then txtEmail.Text = udtGlobal.Email

        txtVersion.Text = udtGlobal.ProgramShortName
        ' The ID and password are joined with a hyphen, so an ID of 42 and a password of "AB" show
        ' as "42-AB".
        txtLicenseID.Text = udtGlobal.LicenseID.ToString & "-" & udtGlobal.LicensePW
        txtWindowsVersion.Text = gsWinVer
        txtLastUpdate.Text = udtGlobal.LastUpdate

    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    Private Sub btnLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLog.ItemClick
        If System.IO.File.Exists(gsSystemPath & "\error.txt") Then
            ' Process.Start with a file path opens it in the shell's default program for .txt
            ' files.
            System.Diagnostics.Process.Start(gsSystemPath & "\error.txt")
        End If
    End Sub
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        ' This replaces the box's contents rather than appending; if the clipboard holds no text,
        ' GetText returns an empty string.
        txtErrors.Text = System.Windows.Forms.Clipboard.GetText
    End Sub
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.ItemClick
        SendSupportTicket()
    End Sub
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The form disposes itself once a send is attempted, whether it succeeds or falls back, but an
    ''' early validation exit keeps it open.
    ''' </summary>
    Private Sub SendSupportTicket()
        Dim sMsgBody As String
        Dim sCheck As String = ""
        Dim sFullPath As String
        Dim sErrorFile As String = ""
        Dim sEmail As String
        Dim eEmail As MailMessage = Nothing
        Dim sSmtp As SmtpClient = Nothing
        Dim aAttachment As Attachment

        ' DoEvents lets pending UI messages run before validation and the blocking SMTP send.
        Application.DoEvents()
        ' Validation happens here only when online; the offline branch goes straight to
        ' CreateSupportEmail, which repeats these checks with trimmed input.
        If gbInternetConnection Then
            If txtEmail.Text = "" Then
                sMsg = "Please enter your email address."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            Else
                'Check if valid email format
                sEmail = txtEmail.Text
                If IsValidEmailFormat(sEmail) = False Then
                    sMsg = "Please enter a valid email address."
                    CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
            End If
            If txtTelephone.Text = "" Then
                sMsg = "Please enter your telephone number."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If
        sRegOwner = txtName.Text
        sTelephone = txtTelephone.Text
        sEmail = txtEmail.Text
        sVersion = txtVersion.Text
        sUpdate = txtLastUpdate.Text
        sErrors = txtErrors.Text
        sComments = txtComments.Text

        'Create a copy of error.txt file - named after the registered user
        sFullPath = gsSystemPath & "\error.txt"
        If System.IO.File.Exists(sFullPath) Then
            ' Splitting on invalid file-name characters and joining with "_" replaces each one, so
            ' the name "A/B" gives "error_A_B.txt". If error.txt is absent, sCheck stays empty,
            ' File.Exists("") is false, and the delete, copy and attachment steps are skipped.
            sCheck = gsSystemPath & "\error_" & String.Join("_", txtName.Text.Split(IO.Path.GetInvalidFileNameChars())) & ".txt"
        End If
        If System.IO.File.Exists(sCheck) Then
            ' The stale copy is deleted, and Copy is also called with overwrite enabled, so the
            ' copy always reflects the current error.txt.
            System.IO.File.Delete(sCheck)
        End If

        If System.IO.File.Exists(sFullPath) Then
            System.IO.File.Copy(sFullPath, sCheck, True)
        End If
        'Create a copy of messages.txt file - named after the registered user
        'This is a record of the users modeling
        sFullPath = gsSystemPath & "\messages.txt"
        If System.IO.File.Exists(sFullPath) Then
            ' The same naming scheme is used for messages.txt; this copy stays on disk, and only
            ' the error copy is attached below.
            sErrorFile = gsSystemPath & "\messages_" & String.Join("_", txtName.Text.Split(IO.Path.GetInvalidFileNameChars())) & ".txt"
        End If
        If System.IO.File.Exists(sErrorFile) Then
            System.IO.File.Delete(sErrorFile)
        End If

        If System.IO.File.Exists(sFullPath) Then
            System.IO.File.Copy(sFullPath, sErrorFile, True)
        End If

        If gbInternetConnection Then
            'Create a Mail MailMessage
            Try
                Me.Cursor = Cursors.WaitCursor

                'Construct out MailMessage
                sMsgBody = "Date: " & Today.ToShortDateString & "<br />"
                sMsgBody = sMsgBody & "  Registered Owner: " & sRegOwner & "<br />"
                sMsgBody = sMsgBody & "  Telephone: " & sTelephone & "<br />"
                sMsgBody = sMsgBody & "  Email: " & sEmail & "<br />"
                sMsgBody = sMsgBody & "  Product Key: " & txtLicenseID.Text & "<br />"
                sMsgBody = sMsgBody & "  Windows Version: " & gsWinVer & "<br />"
                sMsgBody = sMsgBody & udtGlobal.ProgramTitle & "<br />"
                sMsgBody = sMsgBody & "  Last Update: " & sUpdate & "<br />"
                sMsgBody = sMsgBody & "  Current Culture: " & gsCurrCulture & "<br />"
                sMsgBody = sMsgBody & "  Units: " & udtGlobal.sUnits & "<br />"
                If gbCommaSep Then
                    sMsgBody = sMsgBody & "  Decimal Separator: Comma<br />"
                End If
                ' The error and comment sections appear only when the user typed something.
                If sErrors.Length > 0 Then
                    sMsgBody = sMsgBody & "  Error Messages: " & System.Net.WebUtility.HtmlEncode(sErrors) & "<br /><br />"
                End If
                If sComments.Length > 0 Then
                    sMsgBody = sMsgBody & "  Comments: " & System.Net.WebUtility.HtmlEncode(sComments) & "<br /><br />"
                End If
                sMsgBody = sMsgBody & "<div>&nbsp;</div>"
                sMsgBody = sMsgBody & "<div>&nbsp;</div>"
                eEmail = New MailMessage()

                If IO.File.Exists(sCheck) Then
                    aAttachment = New System.Net.Mail.Attachment(sCheck)
                    eEmail.Attachments.Add(aAttachment)
                End If

                eEmail.To.Add("support@vendor.example")
                ' The user's address is both sender and CC so they receive a copy. MailAddress
                ' throws on a malformed address, and the Catch turns that into the text-file path.
                eEmail.From = New MailAddress(sEmail, txtName.Text)
                eEmail.CC.Add(sEmail)
                eEmail.Subject = udtGlobal.ProgramTitle & " Support Ticket"
                eEmail.Body = sMsgBody
                eEmail.IsBodyHtml = True
                sSmtp = New SmtpClient("mail.vendor.example")
                sSmtp.EnableSsl = True
                sSmtp.Credentials = New System.Net.NetworkCredential("SMTP_USER_NAME", "SMTP_PASSWORD")
                ' Send blocks until the server responds, which is why the wait cursor is shown
                ' first.
                sSmtp.Send(eEmail)
                sMsg = "Your support ticket has been sent to Example Software Technical Support." & vbNewLine _
                    & vbNewLine & " A copy of this email has also been sent to your email address listed on this form.  If you do not receive this email, then your email address is likely incorrect." _
                & vbNewLine & vbNewLine & " Please allow 24 hours for a reply."
                CustomBox(sMsg, MsgBoxOk)
            Catch ex As Exception
                CreateSupportEmail()
            Finally
                Me.Cursor = Cursors.Default
                If eEmail IsNot Nothing Then eEmail.Dispose()
                If sSmtp IsNot Nothing Then sSmtp.Dispose()
                Me.Dispose()
            End Try
        Else
            CreateSupportEmail()
        End If
    End Sub
    Private Sub CreateSupportEmail()
        'NO EMAIL OR TELEPHONE...CREATE THE EMAIL MESSAGE IN NOTEPAD
        Dim sMsgBody, sEmail As String
        Dim sNotePath As String
        Dim sFullPath As String
        Dim sErrorFile As String

        sNotePath = gsSystemPath & "\TechSupport.txt"
        sFullPath = ""
        sErrorFile = ""

        ' This check is repeated here because the offline branch calls this method without
        ' validating first.
        If txtEmail.Text = "" Then
            sMsg = "Please enter your email address."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            'Check if valid email format
            sEmail = txtEmail.Text.Trim
            If IsValidEmailFormat(sEmail) = False Then
                sMsg = "Please enter a valid email address."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If
        If txtTelephone.Text = "" Then
            sMsg = "Please enter your telephone number."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        Try

            sRegOwner = txtName.Text.Trim
            sTelephone = txtTelephone.Text.Trim
            sEmail = sEmail
            ' This overwrites the global gsWinVer with the text box value, so other code reading
            ' it afterwards sees the trimmed text.
            gsWinVer = txtWindowsVersion.Text.Trim
            sVersion = txtVersion.Text.Trim
            sUpdate = txtLastUpdate.Text.Trim
            sErrors = txtErrors.Text.Trim
            sComments = txtComments.Text.Trim

            'Construct our email message
            sMsgBody = "Send this document and any error messages to support@vendor.example" & vbNewLine
            sMsgBody = sMsgBody & vbNewLine
            sMsgBody = sMsgBody & "Date: " & Today.ToShortDateString & vbNewLine
            sMsgBody = sMsgBody & "Registered Owner: " & sRegOwner & vbNewLine
            sMsgBody = sMsgBody & "Telephone: " & sTelephone & vbNewLine
            sMsgBody = sMsgBody & "Email: " & sEmail & vbNewLine
            sMsgBody = sMsgBody & "Product Key: " & txtLicenseID.Text.Trim & vbNewLine
            sMsgBody = sMsgBody & udtGlobal.ProgramTitle & vbNewLine
            sMsgBody = sMsgBody & "Last Update: " & sUpdate & vbNewLine
            sMsgBody = sMsgBody & "Windows Version: " & gsWinVer & vbNewLine
            sMsgBody = sMsgBody & "Current Culture: " & gsCurrCulture & vbNewLine
            sMsgBody = sMsgBody & "Units: " & udtGlobal.sUnits & vbNewLine
            ' Exactly one blank line follows the Units line: a bare blank line when the separator
            ' is not a comma, or the separator line followed by a blank line when it is.
            If gbCommaSep = False Then
                sMsgBody = sMsgBody & vbNewLine
            End If
            If gbCommaSep Then
                sMsgBody = sMsgBody & "  Decimal Separator: Comma" & vbNewLine & vbNewLine
            End If
            If sErrors.Length > 0 Then
                sMsgBody = sMsgBody & "Error Messages: " & sErrors & vbNewLine & vbNewLine
            End If
            If sComments.Length > 0 Then
                sMsgBody = sMsgBody & "Comments: " & sComments & vbNewLine
            End If

            ' The old report is deleted first, so the StreamWriter opened in append mode starts a
            ' fresh file that holds only this report.
            If IO.File.Exists(sNotePath) Then
                IO.File.Delete(gsSystemPath & "\TechSupport.txt")
            End If

            Using sw As IO.StreamWriter = New IO.StreamWriter(sNotePath, True)
                sw.WriteLine(sMsgBody)
            End Using
            If System.IO.File.Exists(sFullPath) Then
                System.Diagnostics.Process.Start(sFullPath)
            End If

            If System.IO.File.Exists(sErrorFile) Then
                System.Diagnostics.Process.Start(sErrorFile)
            End If

            sMsg = "To receive technical support, attach this Notepad file to an email or copy and paste the information into an email and send to support@vendor.example." & vbNewLine & vbNewLine
            sMsg = sMsg & "If you are receiving any error messages, please also attach the error.txt file." & vbNewLine & vbNewLine
            sMsg = sMsg & "Please allow 24 hours for a reply.  If you do not receive a reply within 24 hours, please contact us again." & vbNewLine & vbNewLine
            sMsg = sMsg & "Check your Task Bar at the bottom of your screen for the Notepad file."
            CustomBox(sMsg, MsgBoxOk)
            ' The file opens only after the message box is dismissed, so the user reads the
            ' sending instructions before Notepad appears.
            If System.IO.File.Exists(gsSystemPath & "\TechSupport.txt") Then
                System.Diagnostics.Process.Start(gsSystemPath & "\TechSupport.txt")
            End If

        Catch ex As Exception
            ' Failures are passed to GeneralError together with this method's name.
            Dim currentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try

    End Sub
End Class
