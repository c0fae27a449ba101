''' <summary>
''' One test a job of the measurement charts, their notes and the report editor,
''' each from the home screen through the program's own forms and modules.
''' </summary>
Public Class ChartsJobTests

    Friend Const AnnLee As String = "INSERT INTO Charts (FirstName, LastName, ChestCir, Cb, BWidth, NeckCir, WaistCir, HipCir, " &
        "CrotchLength, Bicep, Height, Weight, ChartActive, Notes) VALUES ('Ann', 'Lee', 36, 16, 15, 14, 28, 38, 26, 11, 64, 130, 1, 'Short waisted');" &
        "INSERT INTO Charts (FirstName, LastName, ChestCir, ChartActive) VALUES ('Bo', 'Ray', 40, 0);"

    Friend Shared ReadOnly Property Measure As DorriVan.frmMeasure
        Get
            Return Forms.frmMeasure
        End Get
    End Property

    ''' <summary>
    ''' The main window and its home screen, then the Measurement Charts button (the help page's
    ''' path follows the install folder, as at the program's start).
    ''' </summary>
    Friend Shared Sub OpenChartScreen()
        gsMeasHelpHTML = gsSystemPath & "\Contents\HTML\PMMeasHelp.htm"
        Main.Show()
        gsFormFlag = "frmWelcome"
        ShowForm()
        Application.DoEvents()
        Forms.frmWelcome.btnMeasure.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The chart screen with the chart "Last First" picked in the list and opened.
    ''' </summary>
    Friend Shared Sub OpenSavedChart(ByVal sName As String)
        OpenChartScreen()
        SelectChart(sName)
        Click(Measure.btnOpen)
    End Sub

    ''' <summary>
    ''' Picks "Last First" in the chart list.
    ''' </summary>
    Friend Shared Sub SelectChart(ByVal sName As String)
        Measure.lstCharts.SelectedIndex = Measure.lstCharts.Items.Cast(Of Object)().Select(Function(o) o.ToString).ToList.IndexOf(sName)
    End Sub

    ''' <summary>
    ''' A licensed user's report editor opened on sReport.docx, a document of one line.
    ''' </summary>
    Friend Shared Function OpenReportEditor(ByVal sReport As String) As DorriVan.frmReport
        Using srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            srv.Document.AppendText("Fitting notes")
            srv.SaveDocument(sReport & ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
        End Using
        Main.Show()
        gbRetailMode = True
        gsReportName = sReport
        gsFormFlag = "frmReport"
        ShowForm()
        Return Forms.frmReport
    End Function

    ''' <summary>
    ''' Types a name and the ten required measurements.
    ''' </summary>
    Friend Shared Sub TypeChart(ByVal sFirst As String, ByVal sLast As String)
        Measure.txtFirstName.Text = sFirst
        Measure.txtLastName.Text = sLast
        Dim sValues() As String = {"36", "16", "15", "14", "28", "38", "26", "11", "64", "130"}
        For i As Integer = 1 To 10
            txtMeasure(i).Text = sValues(i - 1)
        Next
    End Sub

    ''' <summary>
    ''' The text of a saved .docx, read back as a document.
    ''' </summary>
    Friend Shared Function DocxText(ByVal sFile As String) As String
        Using srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            srv.LoadDocument(sFile, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            Return srv.Text
        End Using
    End Function

    ' The chart screen opens from home with every chart listed; unticking Show All
    ' Charts leaves the active ones.
    <Fact>
    Public Sub ChartScreen_OpensFromHome_ListsTheCharts()
        Reset(AnnLee)
        Dim sAll As String = "", sActive As String = ""
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenChartScreen()
                              sAll = String.Join(",", Measure.lstCharts.Items.Cast(Of Object)())
                              Measure.chkShowAllCharts.Checked = False
                              sActive = String.Join(",", Measure.lstCharts.Items.Cast(Of Object)())
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("Lee Ann,Measurements Sample,Ray Bo", sAll)
        Assert.Equal("Lee Ann,Measurements Sample", sActive)
    End Sub

    ' A chart picked in the list opens into the boxes and names the main window's status.
    <Fact>
    Public Sub OpenChart_FillsTheBoxes()
        Reset(AnnLee)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenSavedChart("Lee Ann")
                              Assert.Equal("Ann", Measure.txtFirstName.Text)
                              Assert.Equal("36", Measure.txtChest.Text)
                              Assert.Equal("130", txtMeasure(10).Text)
                              Assert.Equal("Chart: Ann Lee", Main.sbChartName.Caption)
                              Main.Close()
                          End Using
                      End Sub)
    End Sub

    ' A chart with no stored date opens with today's date, not the date of the chart opened
    ' before it (which saving would then write into this chart).
    <Fact>
    Public Sub OpenChart_WithoutADate_ShowsToday()
        Reset(AnnLee & "UPDATE Charts SET DateEntered = '2020-01-02' WHERE FirstName = 'Sample';")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenSavedChart("Measurements Sample")
                              Assert.Equal(#1/2/2020#, Measure.DTPicker1.Value.Date)
                              SelectChart("Lee Ann")
                              Click(Measure.btnOpen)
                              Assert.Equal("Ann", Measure.txtFirstName.Text)
                              Assert.Equal(Today, Measure.DTPicker1.Value.Date)
                              Main.Close()
                          End Using
                      End Sub)
    End Sub

    ' A licensed user saves a new chart: its row and optional row are written, it is listed, and
    ' the chart document is saved as Charts\First_Last_Chart.docx and .pdf.
    <Fact>
    Public Sub SaveChart_WritesTheRecordAndTheChartDocuments()
        Reset()
        Dim sDocx As String = Path.Combine(SystemPath, "Charts", "Cy_Dunn_Chart.docx")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenChartScreen()
                              gbRetailMode = True
                              udtReminders.AddNotes = False : udtReminders.TakeMeas = False
                              TypeChart("Cy", "Dunn")
                              Measure.txtKneeLength.Text = "22"
                              Click(Measure.btnSave)
                              Assert.Contains("Dunn Cy", Measure.lstCharts.Items.Cast(Of Object)().Select(Function(o) o.ToString))
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("36.0|130.0", Sql(ChartsDB, "SELECT ChestCir || '|' || Weight FROM Charts WHERE FirstName = 'Cy' AND LastName = 'Dunn';"))
        Assert.Equal("22", Sql(ChartsDB, "SELECT KneeLength FROM OptionalCharts WHERE LastName = 'Dunn';"))
        Assert.Contains("Body Measurements", DocxText(sDocx))
        Assert.Equal("%PDF", File.ReadAllText(Path.ChangeExtension(sDocx, ".pdf")).Substring(0, 4))
    End Sub

    ' A licensed user deletes the chart picked in the list after confirming; it leaves the list.
    <Fact>
    Public Sub DeleteChart_RemovesItsRecord()
        Reset(AnnLee)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenChartScreen()
                              gbRetailMode = True
                              SelectChart("Lee Ann")
                              Click(Measure.btnDelete)
                              Assert.Equal(String.Empty, Measure.txtFirstName.Text)
                              Assert.DoesNotContain("Lee Ann", Measure.lstCharts.Items.Cast(Of Object)().Select(Function(o) o.ToString))
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("Measurements,Ray", Sql(ChartsDB, "SELECT group_concat(LastName) FROM Charts;"))
    End Sub

    ' With no names on screen, Print builds the blank chart and shows it in the print preview.
    <Fact>
    Public Sub PrintBlankChart_BuildsTheBlankChartDocument()
        Reset()
        Dim bPreviewed As Boolean
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenChartScreen()
                              gbRetailMode = True
                              Using closer As New FormCloser(Of DevExpress.XtraPrinting.PrintPreviewFormEx)
                                  Click(Measure.btnPrint)
                                  bPreviewed = closer.Closed
                              End Using
                              Main.Close()
                          End Using
                      End Sub)
        Assert.True(bPreviewed)
        Assert.Contains("Body Measurements", DocxText(Path.Combine(SystemPath, "Contents", "Summary", "Blank_Chart.docx")))
    End Sub

    ' The Summary tab shows the current chart as its document.
    <Fact>
    Public Sub SummaryTab_ShowsTheChartDocument()
        Reset(AnnLee)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenSavedChart("Lee Ann")
                              Measure.tabMeas.SelectedTabPage = Measure.tabMeas.TabPages(3)
                              Assert.Contains("Body Measurements", Measure.rtfSummary.Text)
                              Assert.Contains("Short waisted", Measure.rtfSummary.Text)
                              Main.Close()
                          End Using
                      End Sub)
    End Sub

    ' Editor opens the chart document in the report editor.
    <Fact>
    Public Sub EditChart_OpensItInTheReportEditor()
        Reset(AnnLee)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenSavedChart("Lee Ann")
                              gbRetailMode = True
                              Click(Measure.btnEditor)
                              Dim frm As DorriVan.frmReport = Forms.frmReport
                              Assert.True(frm.Visible)
                              Assert.Contains("Body Measurements", frm.rtfEdit.Text)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.True(File.Exists(Path.Combine(SystemPath, "Charts", "Ann_Lee_Chart.docx")))
    End Sub

    ' The report editor saves the document as .docx and .pdf under its report name.
    <Fact>
    Public Sub ReportEditor_SavesDocxAndPdf()
        Reset()
        Dim sReport As String = Path.Combine(SystemPath, "Summaries", "Report")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Dim frm As DorriVan.frmReport = OpenReportEditor(sReport)
                              frm.rtfEdit.Document.AppendText(" and hem")
                              File.Delete(sReport & ".docx")
                              Click(frm.btnSaveDOCX)
                              Assert.Single(drv.Messages)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Contains("Fitting notes and hem", DocxText(sReport & ".docx"))
        Assert.True(File.Exists(sReport & ".pdf"))
    End Sub

    ' In the report editor of an own chart, a click on the end of the Weight line, a letter, Return and a
    ' letter go into the value's cell as typed and are saved (the click left the box's caret past the line's break,
    ' and Return went after the row).
    <Fact>
    Public Sub ReportEditor_TypingAtTheEndOfALine_IsSaved()
        Reset()
        Dim sReport As String = Path.Combine(SystemPath, "Charts", "Cy_Dunn_Chart")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenChartScreen()
                              gbRetailMode = True
                              udtReminders.AddNotes = False : udtReminders.TakeMeas = False
                              TypeChart("Cy", "Dunn")
                              txtMeasure(10).Text = "185"
                              Click(Measure.btnSave)
                              Click(Measure.btnEditor)
                              Dim box As DevExpress.XtraRichEdit.RichEditControl = Forms.frmReport.rtfEdit
                              Dim pt As Point = box.GetPositionFromCharIndex(box.Text.IndexOf("185") + 3)
                              UserInput(box, &H201, 1, pt.Y * 65536 + pt.X)
                              UserInput(box, &H202, 0, pt.Y * 65536 + pt.X)
                              For Each k In {Keys.End, Keys.X, Keys.Return, Keys.Y}
                                  UserInput(box, &H100, k, 0)
                                  If k <> Keys.End Then UserInput(box, &H102, If(k = Keys.Return, 13, AscW(Char.ToLower(ChrW(k)))), 0)
                              Next
                              Click(Forms.frmReport.btnSaveDOCX)
                              Main.Close()
                          End Using
                      End Sub)
        Using srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            srv.LoadDocument(sReport & ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            Assert.Equal("185x" & vbCrLf & "y", srv.Document.GetText(srv.Document.Tables.Last().LastRow.LastCell.Range))
        End Using
        Assert.True(File.Exists(sReport & ".pdf"))
    End Sub

    ''' <summary>
    ''' A mouse or key message (WM_LBUTTONDOWN, WM_KEYDOWN, WM_CHAR …) to a control as the message loop hands it on.
    ''' </summary>
    Private Shared Sub UserInput(ByVal ctl As Control, ByVal iMsg As Integer, ByVal iWParam As Integer, ByVal iLParam As Integer)
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctl, {Message.Create(ctl.Handle, iMsg, CType(iWParam, IntPtr), CType(iLParam, IntPtr))})
    End Sub

    ' E-mail rebuilds the chart's PDF from its document and opens the e-mail dialog with it attached; sending
    ' says that no mail can leave this computer.
    <Fact>
    Public Sub EmailChart_AttachesThePdfAndSendsNothing()
        Reset(AnnLee)
        Dim sAttachment As String = ""
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenSavedChart("Lee Ann")
                              gbRetailMode = True
                              udtReminders.AddNotes = False : udtReminders.TakeMeas = False
                              Click(Measure.btnSave)
                              Using closer As New FormCloser(Of DorriVan.frmEmail)(Sub(f)
                                                                                       sAttachment = f.txtAttachment.Text
                                                                                       f.txtTo.Text = "ann@example.com"
                                                                                       f.btnSend.PerformClick()
                                                                                   End Sub)
                                  Click(Measure.btnSend)
                              End Using
                              Assert.Contains("Body Measurements", Measure.rtfSummary.Text)
                              Assert.Contains("cannot be sent", drv.Messages.Last())
                              Main.Close()
                          End Using
                      End Sub)
        Assert.EndsWith("Ann_Lee_Chart.pdf", sAttachment)
    End Sub

    ' Notes added for a ticked row are written to the chart record and shown on the chart; a
    ' Clear that the user declines leaves them there.
    <Fact>
    Public Sub AddNotes_WritesThemToTheChart()
        Reset(AnnLee)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              OpenSavedChart("Lee Ann")
                              Using closer As New FormCloser(Of DorriVan.frmNotes)(Sub(f)
                                                                                       f.chkOn1.Checked = True
                                                                                       f.lblNote1.Text = "Posture"
                                                                                       f.txtNote1.Text = "Sway back"
                                                                                       f.txtNotes.Text = "Prefers loose fit"
                                                                                       Click(f.btnAdd)
                                                                                   End Sub)
                                  Click(Measure.btnNotes)
                              End Using
                              Assert.Contains("Posture", Measure.rtfNotes.Text)
                              ' Clear, declined, keeps them.
                              drv.Answers.Enqueue(False)
                              Using closer As New FormCloser(Of DorriVan.frmNotes)(Sub(f) Click(f.btnClear))
                                  Click(Measure.btnNotes)
                              End Using
                              Assert.Contains("Posture", Measure.rtfNotes.Text)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("Posture|Sway back|Prefers loose fit", Sql(ChartsDB, "SELECT Note1 || '|' || NoteText1 || '|' || Notes FROM Charts WHERE LastName = 'Lee';"))
    End Sub

End Class

''' <summary>
''' The user at a modal window other than a message box (print preview, e-mail, notes, a file
''' dialog): a timer on the UI thread acts on the first visible form of type T (or the one find
''' gives), or closes it.
''' </summary>
Friend NotInheritable Class FormCloser(Of T As Form)
    Implements IDisposable

    Friend Closed As Boolean
    Private ReadOnly oAction As Action(Of T)
    Private ReadOnly oFind As Func(Of T)
    Private WithEvents oTimer As New Windows.Forms.Timer With {.Interval = 50}

    Friend Sub New(Optional ByVal action As Action(Of T) = Nothing, Optional ByVal find As Func(Of T) = Nothing)
        oAction = action
        oFind = If(find, Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible))
        oTimer.Start()
    End Sub

    Private Sub oTimer_Tick(sender As Object, e As EventArgs) Handles oTimer.Tick
        Dim frm As T = oFind()
        If frm Is Nothing OrElse Not frm.Visible Then Exit Sub
        oTimer.Stop()
        If oAction IsNot Nothing Then oAction(frm)
        If Not frm.IsDisposed AndAlso frm.Visible Then frm.Close()
        Closed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTimer.Stop()
        oTimer.Dispose()
    End Sub

End Class
