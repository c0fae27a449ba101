Imports System.IO
Imports System.Reflection

''' <summary>
''' The e-mail dialog for a measurement chart (gsSendFlag "frmMeasure": Charts\First_Last_Chart.pdf)
''' or the current style's summary (Summaries\...\Style.pdf). This copy has no mail service: Send
''' sends nothing and says so, naming the file so that it can be attached by hand.
''' </summary>
Public Class frmEmail

    Private sAttachment As String = String.Empty

    ''' <summary>
    ''' The dialog is shown with ShowDialog more than once on one instance, so it is filled each time
    ''' it becomes visible rather than once in Load.
    ''' </summary>
    Private Sub frmEmail_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            If gsSendFlag = "frmMeasure" Then
                sAttachment = gsSystemPath & "\Charts\" & gsFirstName & "_" & gsLastName & "_Chart.pdf"
                txtSubject.Text = "Measurement chart: " & gsFirstName & " " & gsLastName
            Else
                sAttachment = GetFilePathForSummaries(giGarmentType) & "\" & udtStyle.StyleName & ".pdf"
                txtSubject.Text = "Style: " & udtStyle.StyleName
            End If
            ' The flag is used once; the next caller sets it again or sends a style.
            gsSendFlag = String.Empty
            If File.Exists(sAttachment) Then
                txtAttachment.Text = sAttachment
            Else
                txtAttachment.Text = String.Empty
            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If txtTo.Text.Trim = String.Empty Then
            CustomBox("Please enter the address to send to.", MsgBoxOk)
            Exit Sub
        End If
        ' No mail leaves this computer: there is no mail service here.
        Dim sMsg As String = "E-mail cannot be sent from this computer."
        If txtAttachment.Text <> String.Empty Then
            sMsg = sMsg & "  The file to attach is " & txtAttachment.Text
        End If
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
