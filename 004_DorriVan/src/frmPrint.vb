Imports System.IO
Imports System.Reflection

''' <summary>
''' The print screen: the style's patterns laid out in CADAll (built from the garment drawing as the
''' save screen builds them), the front and back sketches, the summary and the guide sheet, each
''' printed from here. PrintStyle prints the patterns at full size (retail mode only).
''' </summary>
Public Class frmPrint

    Private ReadOnly sHTMLGuideSheet As String = gsSystemPath & "\Contents\HTML\GuideSheet.htm"

    Private Sub frmPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            Me.Cursor = Cursors.WaitCursor
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadFormPrintArrays()
            gActiveCAD = CADAll
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            LoadDrawingSymbolFiles()

            CADAll.SetTextHeight(-1, udtText.TextHeight)
            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)

            ' The component flags are set only by CreatePatternFiles, and only to True.
            gbTorsoFile = False
            gbCollarFile = False
            gbSleeveFile = False
            gbPocketFile = False
            gbLowerFile = False
            gbFacingFile = False
            CreatePatternFiles()
            OpenStyle()
            If udtGlobal.PrintSquare Then PrintRectangle()

            DisplaySummaries(1)

            GenerateGuideSheetHTML(True)
            If File.Exists(sHTMLGuideSheet) Then
                RTFLoadDocument(rtfGS, sHTMLGuideSheet)
                SetRTFPageStyle(rtfGS)
                RTFAddPaginationFooter(rtfGS, udtStyle.StyleName, True)
            End If

            CADAll.DelayZoomAllTool(10)
            CAD2.DelayZoomAllTool(10)
            CAD3.DelayZoomAllTool(10)
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrintPatterns_Click(sender As Object, e As EventArgs) Handles btnPrintPatterns.Click
        PrintStyle()
    End Sub

    Private Sub PrintButtons_Click(sender As Object, e As EventArgs) Handles btnPrintSummary.Click, btnPrintGuideSheet.Click
        If Not gbRetailMode Then
            CustomBox("This program is running in evaluation mode.  Printing has been disabled.", 1)
            Exit Sub
        End If
        PrintRTFDocument(True, If(sender Is btnPrintSummary, ctrlPrintLink, ctrlGSPrintLink))
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' Back to the garment screen of the style (UnloadPrevFormLoaded disposes this screen).
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Try
            gsPrevFormLoadedFlag = "frmPrint"
            UnloadPrevFormLoaded()
            gsFormFlag = GetFormNameForCreateStyle()
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
