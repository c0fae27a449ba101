' Shows a summary document in a rich-edit control and lets the user open another .docx file, save
' it back as .docx and PDF, export a PDF, print it and toggle table grid lines. The load handler
' and the Open button set the shared gsReportName, a base path with no extension, and set
' bDocSaved once a file has been read. The save and export handlers write files only while that
' flag is set, and they derive both file names from gsReportName. When gbRetailMode is False,
' Open, Save and Export stop with a message. Exceptions in the handlers go to GeneralError along
' with the handler's name.
Imports System.Diagnostics.Process
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting

Partial Public Class frmReport
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents CD1 As OpenFileDialog

    ''' <summary>
    ''' Starts False, so the first click on the grid-lines button shows the table grid lines.
    ''' </summary>
    Private bGridLines As Boolean
    Private sMsg As String
    Private sMsg1 As String
    Private iResponse As Integer
    Private bIsLoading As Boolean
    ''' <summary>
    ''' Set when a document is read from disk, either at load or through Open, and never cleared
    ''' here. While it is False, Save and Export do nothing and show no message.
    ''' </summary>
    Private bDocSaved As Boolean

    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' The Finally block clears this flag even if loading throws.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadReportControlArrays()

            gsFormFlag = Name
            gsHelpFlag = Name
            ' In evaluation mode, any report name set elsewhere is replaced with the sample
            ' summary under gsSystemPath.
            If gbRetailMode = False Then
                gsReportName = gsSystemPath & "\Contents\Summary\SampleSummary"
            End If
            If gsReportName <> String.Empty Then
                ' The name has no extension, so ".docx" is appended, for example
                ' "...\SampleSummary.docx". If that file is missing, the editor stays empty and
                ' bDocSaved stays False.
                If IO.File.Exists(gsReportName & ".docx") Then
                    RTFLoadDocument(rtfEdit, gsReportName & ".docx")
                    bDocSaved = True
                End If
            End If

        Catch ex As Exception
            Dim _msg As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(_msg, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        ' The shared flags are set before the form is disposed and ShowForm is called.
        gbHideForm = False
        gsFormFlag = "frmWelcome"
        Me.Dispose()
        ShowForm()
    End Sub


    Private Sub btnHelp_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnSavePDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSavePDF.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature is not available."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            If bDocSaved Then
                ' The PDF is written beside the .docx with the same base name, for example
                ' "C:\R\Report" becomes "C:\R\Report.pdf". Start then opens it with the program
                ' that Windows associates with .pdf files.
                rtfEdit.ExportToPdf(gsReportName & ".pdf")
                sMsg = "The document has been saved as a PDF file to " & gsReportName & vbCrLf & vbCrLf
                sMsg1 = "Open Report in Acrobat Reader?"
                iResponse = CustomBox(sMsg & sMsg1, MsgBoxYesNo)
                If iResponse = MsgYes Then
                    Start(gsReportName & ".pdf")
                End If
            End If
        Catch ex As Exception
            Dim _msg As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(_msg, ex)
        End Try

    End Sub

    Private Sub btnSaveDOCX_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSaveDOCX.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature is not available."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            If bDocSaved Then
                ' This overwrites the loaded .docx in OpenXml format and then rebuilds the PDF, so
                ' the two files match.
                rtfEdit.SaveDocument(gsReportName & ".docx", DocumentFormat.OpenXml)
                rtfEdit.ExportToPdf(gsReportName & ".pdf")
                sMsg = gsReportName & " has been saved to a DOCX and PDF file."
                CustomBox(sMsg, MsgBoxOk)
            End If
        Catch ex As Exception
            Dim _msg As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(_msg, ex)
        End Try
    End Sub


    Private Sub btnOpen_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnOpen.ItemClick

        Dim sExtension As String
        Dim sFileName As String

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature is not available."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Dim sPath As String = gsSystemPath & "\Summaries\"
        Try
            CD1.DefaultExt = ".docx"
            CD1.InitialDirectory = sPath
            CD1.Filter = "Word Document (*.docx)|*.docx"
            CD1.AddExtension = True
            CD1.FileName = String.Empty
            ' The dialog starts in the Summaries folder, and its filter lists only .docx files.
            If CD1.ShowDialog = Windows.Forms.DialogResult.OK Then
                sExtension = GetFileExtension(CD1.FileName)
                sFileName = CD1.FileName
                ' Only a ".docx" extension loads the file and repoints gsReportName. Any other
                ' selection that the user confirms still sets bDocSaved.
                If sExtension = ".docx" Then
                    RTFLoadDocument(rtfEdit, sFileName)
                    ' Save and PDF export then write the opened document's own .docx and .pdf.
                    gsReportName = IO.Path.ChangeExtension(sFileName, Nothing)
                End If
                bDocSaved = True
            End If
        Catch ex As Exception
            Dim _msg As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(_msg, ex)
        End Try

    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick

        ' Printing is not limited by evaluation mode or by bDocSaved.
        PrintRTFDocument(True, ctrlPrintLink)
    End Sub

    Private Sub btnGridLines_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnGridLines.ItemClick
        Const GRID_ON As Boolean = True
        Try
            ' The state is flipped first, so the Select applies the new value; GRID_ON matches
            ' True.
            bGridLines = Not bGridLines

            Select Case bGridLines
                Case GRID_ON
                    rtfEdit.Options.TableOptions.GridLines = RichEditTableGridLinesVisibility.Visible
                Case Else
                    rtfEdit.Options.TableOptions.GridLines = RichEditTableGridLinesVisibility.Hidden
            End Select

        Catch ex As Exception
            Dim _msg As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(_msg, ex)
        End Try

    End Sub
End Class
