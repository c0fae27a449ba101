' Handles license deactivation and product key records for the settings form, plus opening the
' backup folder and the About dialog. LockProgram asks for confirmation, deletes the INI file and
' builds a four-part de-activation code. It then writes a report to Deactivation.txt whose wording
' depends on sProductReturn, shows a matching message, opens the report and exits the application.
' btnSavePK_Click writes the same contact and product key header to a text file in the backup
' folder. The methods share udtGlobal, sMsg, iResponse and sProductReturn, and every handler
' reports exceptions through GeneralErrorNoDialog without showing a dialog.
Imports System.IO

Partial Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Deactivation cannot be reversed. Once the INI file is deleted, any exception from a later
    ''' step is only logged by the Catch, so the program stays deactivated even if no report or
    ''' message appears.
    ''' </summary>
    Private Sub LockProgram()

        Dim sText As String
        Dim sActivationCode As String
        Dim sKey As String
        ' Starts empty, so the "Reason for return" line is still written, with nothing after the
        ' colon, when txtReturn is empty.
        Dim sLicNumAndActivation As String = ""
        Try
            sMsg = "This command will deactivate your program and CANNOT be undone. Do you wish to continue?"
            iResponse = CustomBox(sMsg, 2)
            ' Only a CustomBox result of 2 continues. Any other result leaves every file untouched
            ' and the program keeps running.
            If iResponse = 2 Then
                sKey = gsSystemPath & "\" & GetINIFile()
                ' Deleting the INI file under gsSystemPath is the step that changes state.
                ' Everything after it only records and reports the deactivation.
                If File.Exists(sKey) = True Then Kill(sKey)
                sActivationCode = EncryptDate()
                ' The code is four hyphen-joined parts: LicenseID, ComputerID, the EncryptDate
                ' result and today's short date. For example, IDs "A" and "B" with encrypted text
                ' "X" give "A-B-X-" followed by the date in the current culture's short format.
                sActivationCode = udtGlobal.LicenseID & "-" & udtGlobal.ComputerID & "-" & sActivationCode & "-" & Today.ToShortDateString

                sText = "Name: " & udtGlobal.Name & Environment.NewLine
                sText = sText & "Telephone: " & udtGlobal.Telephone & Environment.NewLine
                sText = sText & "eMail: " & udtGlobal.Email & Environment.NewLine & Environment.NewLine
                sText = sText & "Program: " & udtGlobal.ProgramTitle & Environment.NewLine
                sText = sText & "Product Key: " & udtGlobal.LicenseID & "-" & udtGlobal.LicensePW & Environment.NewLine
                sText = sText & "De-activation Code: " & sActivationCode & Environment.NewLine
                ' "Y" adds refund instructions and the return reason, and "N" adds instructions
                ' for moving to another computer. Any other value leaves the report with only the
                ' contact, product key and code lines.
                Select Case sProductReturn
                    Case "Y"
                        If txtReturn.Text <> String.Empty Then sLicNumAndActivation = txtReturn.Text
                        sText = sText & "Reason for return: " & sLicNumAndActivation & Environment.NewLine & Environment.NewLine
                        sText = sText & "This is your proof of product de-activation.  Please print this document for your records.  Refunds within the 90 day guarantee period WILL NOT be issued without this document." & Environment.NewLine & Environment.NewLine
                        sText = sText & "To receive a refund, email this document to support@brivomex.com or call us at 555.010.0199.  " & Environment.NewLine & Environment.NewLine
                        sText = sText & "The product de-activation code must be received by Wild Ginger Software, Inc. prior to the expiration of the 90 day guarantee period." & Environment.NewLine & Environment.NewLine
                        sText = sText & "If this program was installed on two computers, BOTH computers must be deactivated and the de-activation codes provided to Wild Ginger Software, Inc. prior to the expiration of the 90 day guarantee.  " & Environment.NewLine & Environment.NewLine
                        sText = sText & "Your refund will be processed by us within three business days of receipt of this document and posted back to the credit card or PayPal account used to purchase the program." & Environment.NewLine & Environment.NewLine
                        sText = sText & "Once we have processed your refund, we have NO control whatsoever over how long it will take your credit card company or PayPal to return your funds.  Check with your credit card company or PayPal for details." & Environment.NewLine & Environment.NewLine
                    Case "N"
                        sText = sText & "Your program has been successfully de-activated." & Environment.NewLine & Environment.NewLine
                        sText = sText & "Please send the De-activation Code to support@brivomex.com so that we can reset your license record." & Environment.NewLine & Environment.NewLine
                        sText = sText & "Once we have reset your license record, you can install and activate your program on your new computer." & Environment.NewLine & Environment.NewLine
                        sText = sText & "Please note your Product Key.  You will need it for activation on the new computer." & Environment.NewLine & Environment.NewLine
                        sText = sText & "Please review the Move Program articles in our Wiki at brivomex.com for details on moving your program to a new computer." & Environment.NewLine & Environment.NewLine
                End Select
                Dim sTextFilePath As String
                ' Deleting first makes each run produce a fresh report even though the
                ' StreamWriter opens in append mode. WriteLine adds one trailing newline after the
                ' built text.
                sTextFilePath = gsSystemPath & "\Deactivation.txt"
                If File.Exists(sTextFilePath) Then File.Delete(sTextFilePath)
                Using writer As New StreamWriter(sTextFilePath, True)
                    writer.WriteLine(sText)
                End Using
                ' The message branches on the same sProductReturn values as the report. Only the
                ' "N" message repeats the de-activation code inline.
                Select Case sProductReturn
                    Case "Y"
                        sMsg = "Your program has been successfully de-activated." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "If this program has been activated on more than one computer, you will need to complete the de-activation process on all other computers to receive a refund." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "This form has been saved to the file - DEACTIVATION.TXT - and can be found in the program folder." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "To receive a refund, you MUST email this document to support@brivomex.com or call us at 555.010.0199." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "Please print this document for your records." & ControlChars.CrLf & ControlChars.CrLf
                    Case "N"
                        sMsg = "Your program has been successfully deactivated.  Your De-activation Code is " & sActivationCode & "." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "This form has been saved to the file - DEACTIVATION.TXT - and can be found in the program folder." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "Attach this file or copy and paste the text in an email and send to support@brivomex.com." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "Once we receive your de-activation code, we will reset your license record." & ControlChars.CrLf & ControlChars.CrLf
                        sMsg = sMsg & "Please note your Product Key.  You will need it for activation on the new computer." & ControlChars.CrLf & ControlChars.CrLf
                End Select
                CustomBox(sMsg, 1)
                ' Process.Start on a .txt path opens it in the file's associated application. The
                ' existence check skips this if the write did not produce the file.
                If File.Exists(sTextFilePath) Then Process.Start(sTextFilePath)
                ' The web page opens only when the user is moving the program ("N") and
                ' gbInternetConnection is True.
                If sProductReturn = "N" Then
                    Dim sURL As String = "https://www.brivomex.com/installs/movepm8.htm"

                    If gbInternetConnection Then Process.Start(sURL)
                End If

                ' The application exits only on the confirmed path, after the report and message
                ' have been shown.
                Application.Exit()
            End If
        Catch ex As Exception
            ' The method name is taken by reflection so the log entry identifies LockProgram
            ' without a hard-coded string.
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both btnSavePK1 and btnSavePK2 run this handler. It writes the same contact and product key
    ''' header as LockProgram, without a de-activation code, to BackUpPath\&lt;Program&gt;.txt.
    ''' </summary>
    Private Sub btnSavePK_Click(sender As Object, e As EventArgs) Handles btnSavePK1.Click, btnSavePK2.Click
        Try
            Dim sText As String

            sText = "Name: " & udtGlobal.Name & Environment.NewLine
            sText = sText & "Telephone: " & udtGlobal.Telephone & Environment.NewLine
            sText = sText & "eMail: " & udtGlobal.Email & Environment.NewLine & Environment.NewLine
            sText = sText & "Program: " & udtGlobal.ProgramTitle & Environment.NewLine
            sText = sText & "Product Key: " & udtGlobal.LicenseID & "-" & udtGlobal.LicensePW & Environment.NewLine


            Dim sFilePath As String
            sFilePath = udtGlobal.BackUpPath & "\" & udtGlobal.Program & ".txt"
            ' The old file is removed so the append-mode writer always produces a file holding
            ' only the current key.
            If File.Exists(sFilePath) Then File.Delete(sFilePath)
            Using writer As New StreamWriter(sFilePath, True)
                writer.WriteLine(sText)
            End Using
            sMsg = "Your product key has been saved to the " & udtGlobal.ProgramShortName & " Documents\BrivomexSoftware\PatternMaster back up folder." & ControlChars.CrLf & ControlChars.CrLf
            ' The confirmation goes through TimedDialog with 3000 as its timing argument, and the
            ' saved file opens afterwards.
            TimedDialog(sMsg, 3000)
            If File.Exists(sFilePath) Then Process.Start(sFilePath)
        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

    Private Sub btnFolderBackUp_Click(sender As Object, e As EventArgs) Handles btnFolderBackUp.Click

        Try
            ' Passing the backup path to explorer.exe opens a window on that folder.
            System.Diagnostics.Process.Start("explorer.exe", udtGlobal.BackUpPath)
        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

    Private Sub btnAbout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAbout.ItemClick
        ' Uses the default form instance, shown modally, so the settings form waits until About
        ' closes.
        frmAbout.ShowDialog()
    End Sub


End Class
