' Shows a generated HTML guide sheet in a web browser control and, on the second tab, in a rich
' edit control for printing and saving. Load calls GenerateGuideSheetHTML(False) and then picks
' the sample or full HTML path according to retail mode. That path, held in sGuideSheetHTML, is
' reused by every later handler, so Load must run first. The rich edit view is built in a fixed
' order: regenerate with True, import the HTML, apply the page style, then add the pagination
' footer. The BeforeImport handler sets HTML import options that apply to every HTML load into
' rtfEdit.
Imports System.Drawing.Printing
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Import
Imports System.Text

Public Class frmGuideSheet
    Dim sMsg As String
    Dim iResponse As Integer
    Private bIsLoading As Boolean
    ''' <summary>
    ''' Full path of the guide sheet HTML file; it is assigned only in Load, and an empty value
    ''' makes every File.Exists check fail.
    ''' </summary>
    Dim sGuideSheetHTML As String

#Region "Event Procedures"
    Private Sub frmGuideSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadGuideSheetControlArrays()

            gsHelpFlag = Me.Name

            If gbRetailMode = False Then
                sMsg = "This program is running in evaluation mode.  A sample guide sheet will be displayed."
                CustomBox(sMsg, 1)
            End If

            ' The file is regenerated before its path is chosen, so the navigate below shows fresh
            ' content.
            GenerateGuideSheetHTML(False)

            Select Case gbRetailMode
                Case False
                    sGuideSheetHTML = gsSystemPath & "\Contents\HTML\SampleGuideSheet.htm"
                Case True
                    sGuideSheetHTML = gsSystemPath & "\Contents\HTML\GuideSheet.htm"
            End Select

            ' If the file is missing, the browser simply stays blank.
            If File.Exists(sGuideSheetHTML) Then webGuideSheet.Navigate(sGuideSheetHTML)

            ' These three buttons are only made visible outside release mode.
            If gbReleaseMode = False Then btnPrint.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            If gbReleaseMode = False Then btnRefresh.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            If gbReleaseMode = False Then btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            gbResetDividerColor = False
            gbPrintImages = True

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Cleared in Finally, so the flag resets even when loading throws.
            bIsLoading = False

        End Try


    End Sub

#End Region

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDone.ItemClick
        ' Restores the previous form flag before disposing, so ShowForm returns to the earlier
        ' screen.
        gsFormFlag = gsPrevFormLoadedFlag
        webGuideSheet.Dispose()
        Me.Dispose()
        gbResetDividerColor = True
        ShowForm()

    End Sub

    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub tabGS_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabGS.SelectedPageChanged
        ' The first tab only refreshes the browser; the second also rebuilds the rich edit copy
        ' that print and save use.
        If e.Page Is tabGS.TabPages(0) Then
            GenerateGuideSheetHTML(False)
            If File.Exists(sGuideSheetHTML) Then webGuideSheet.Navigate(sGuideSheetHTML)
        ElseIf e.Page Is tabGS.TabPages(1) Then
            GenerateGuideSheetHTML(True)
            If File.Exists(sGuideSheetHTML) Then webGuideSheet.Navigate(sGuideSheetHTML)
            If File.Exists(sGuideSheetHTML) Then
                RTFLoadDocument(rtfEdit, sGuideSheetHTML)
                SetRTFPageStyle(rtfEdit)
                ' The footer is added after the page style is set, matching the order used in
                ' btnPrint_Click.
                RTFAddPaginationFooter(rtfEdit, udtStyle.StyleName, True)

            End If
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        Try
            GenerateGuideSheetHTML(True)
            If File.Exists(sGuideSheetHTML) Then
                webGuideSheet.Navigate(sGuideSheetHTML)
                RTFLoadDocument(rtfEdit, sGuideSheetHTML)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtStyle.StyleName, True)
            End If
            ' The document is rebuilt in every mode, but printing happens only outside release
            ' mode.
            If gbReleaseMode = False Then PrintRTFDocument(True, ctrlPrintLink)
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnRefresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefresh.ItemClick
        GenerateGuideSheetHTML(True)
        If gbReleaseMode = False And File.Exists(sGuideSheetHTML) Then webGuideSheet.Navigate(sGuideSheetHTML)
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Dim sFile As String = gsSystemPath & "\Contents\TempGuide.docx"
        ' Saves whatever rtfEdit last loaded, which may be stale if the second tab was never
        ' opened and print was never run.
        If gbReleaseMode = False And File.Exists(sGuideSheetHTML) Then rtfEdit.SaveDocument(sFile, DocumentFormat.OpenXml)

    End Sub

    ''' <summary>
    ''' Despite its name, this handles BeforeImport and changes options only for HTML imports.
    ''' </summary>
    Private Sub rtfEdit_Click(sender As Object, e As BeforeImportEventArgs) Handles rtfEdit.BeforeImport
        If e.DocumentFormat = DocumentFormat.Html Then
            Dim options As HtmlDocumentImporterOptions = CType(e.Options, HtmlDocumentImporterOptions)
            ' A fixed UTF-8 encoding replaces detection, and synchronous image loading makes
            ' images part of the document before styling and the footer are applied.
            options.AutoDetectEncoding = False
            options.Encoding = Encoding.UTF8
            options.IgnoreMediaQueries = True
            options.AsyncImageLoading = False
            options.ImageScalingDpi = 96
        End If
    End Sub
End Class
