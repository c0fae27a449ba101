''' <summary>
''' The rules the chart, notes and report editor jobs rest on: the evaluation gates, the checks on
''' what is typed, saving over a chart, new, done, units, label defaults, clearing notes and photos.
''' </summary>
Public Class ChartsRuleTests

    ' Evaluation mode: saving, deleting and printing charts are refused with a message and nothing
    ' is written; the report editor saves nothing either.
    <Fact>
    Public Sub EvaluationMode_BlocksSavingDeletingAndPrinting()
        Reset(ChartsJobTests.AnnLee)
        Dim oMessages As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenChartScreen()
                              ChartsJobTests.TypeChart("Cy", "Dunn")
                              Click(ChartsJobTests.Measure.btnSave)
                              ChartsJobTests.SelectChart("Lee Ann")
                              Click(ChartsJobTests.Measure.btnDelete)
                              Click(ChartsJobTests.Measure.btnPrint)
                              gsFormFlag = "frmReport"
                              ShowForm()
                              Click(Forms.frmReport.btnSaveDOCX)
                              oMessages.AddRange(drv.Messages)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal(4, oMessages.Where(Function(s) s.Contains("evaluation mode")).Count)
        Assert.Equal("Lee,Measurements,Ray", Sql(ChartsDB, "SELECT group_concat(LastName) FROM (SELECT LastName FROM Charts ORDER BY LastName);"))
        Assert.Empty(Directory.GetFiles(Path.Combine(SystemPath, "Charts")))
        Assert.Empty(Directory.GetFiles(Path.Combine(SystemPath, "Contents", "Summary")))
    End Sub

    ' Entering a box (required or optional) writes its help page; leaving it with an unlikely value warns, a
    ' likely one does not; names keep only letters, digits, spaces and underscores.
    <Fact>
    Public Sub TypedValues_HelpPerBox_RangeWarning_CleanNames()
        Reset()
        Dim oMessages As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenChartScreen()
                              Dim frm As DorriVan.frmMeasure = ChartsJobTests.Measure
                              File.Delete(gsMeasHelpHTML)
                              Raise(frm.txtChest, "OnEnter", EventArgs.Empty)
                              Assert.True(File.Exists(gsMeasHelpHTML))
                              Raise(frm.txtKneeLength, "OnEnter", EventArgs.Empty)
                              Assert.Contains("Center Back to Knee Length", File.ReadAllText(gsMeasHelpHTML))
                              frm.txtChest.Text = "12"
                              Raise(frm.txtChest, "OnLeave", EventArgs.Empty)
                              frm.txtChest.Text = "36"
                              Raise(frm.txtChest, "OnLeave", EventArgs.Empty)
                              frm.txtFirstName.Text = "O'Neil-2"
                              Raise(frm.txtFirstName, "OnLeave", EventArgs.Empty)
                              frm.txtLastName.Text = "Du Pré!"
                              Raise(frm.txtLastName, "OnLeave", EventArgs.Empty)
                              Assert.Equal("ONeil2 Du Pré", frm.txtFirstName.Text & " " & frm.txtLastName.Text)
                              oMessages.AddRange(drv.Messages)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal({"The measurement entered is likely incorrect.  Please check and re-enter."}, oMessages)
    End Sub

    ' A chart without a last name or with a box left empty is not saved; saving an opened
    ' chart writes over its row instead of adding one.
    <Fact>
    Public Sub SaveChart_NeedsNamesAndEveryBox_AndUpdatesAnOpenedChart()
        Reset(ChartsJobTests.AnnLee)
        Dim oMessages As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenChartScreen()
                              gbRetailMode = True
                              udtReminders.AddNotes = False : udtReminders.TakeMeas = False
                              ChartsJobTests.TypeChart("Cy", "")
                              Click(ChartsJobTests.Measure.btnSave)
                              ChartsJobTests.TypeChart("Cy", "Dunn")
                              txtMeasure(10).Text = ""
                              Click(ChartsJobTests.Measure.btnSave)
                              ChartsJobTests.SelectChart("Lee Ann")
                              Click(ChartsJobTests.Measure.btnOpen)
                              ChartsJobTests.Measure.txtChest.Text = "37"
                              Click(ChartsJobTests.Measure.btnSave)
                              oMessages.AddRange(drv.Messages)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("Please enter last name.", oMessages(0))
        Assert.Equal("A measurement must be entered in every text box.", oMessages(1))
        Assert.Equal("Lee 37.0,Measurements 36.0,Ray 40.0", Sql(ChartsDB, "SELECT group_concat(LastName || ' ' || ChestCir) FROM (SELECT * FROM Charts ORDER BY LastName);"))
    End Sub

    ' New clears an opened chart; Done refuses to leave without a saved or opened chart
    ' in retail mode, and once one is open works out the drafting measurements and goes home.
    <Fact>
    Public Sub NewClearsTheChart_DoneNeedsAChart()
        Reset(ChartsJobTests.AnnLee)
        Dim oMessages As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenChartScreen()
                              gbRetailMode = True
                              Dim frm As DorriVan.frmMeasure = ChartsJobTests.Measure
                              ChartsJobTests.SelectChart("Lee Ann")
                              Click(frm.btnOpen)
                              Click(frm.btnNew)
                              Assert.Equal("", frm.txtFirstName.Text & frm.txtChest.Text)
                              gbChartLoadedFlag = False
                              Click(frm.btnDone)
                              Assert.False(frm.IsDisposed)
                              ChartsJobTests.SelectChart("Lee Ann")
                              Click(frm.btnOpen)
                              Click(frm.btnDone)
                              Assert.True(frm.IsDisposed)
                              Assert.Equal(14.5, udtMeas.Cf)
                              Assert.True(Forms.frmWelcome.Visible)
                              oMessages.AddRange(drv.Messages)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal({"Please create and save a new chart or load an existing chart."}, oMessages)
    End Sub

    ' Done clicked with the mouse (pointer onto it, pressed, let go, in the program's message
    ' loop) disposes the chart screen from its own click, and the program runs on at home with the
    ' chart's name. Mono writes an X error for a window destroyed too early to the console; in the
    ' program that error ended it.
    <Fact>
    Public Sub DoneByMouse_GoesHomeAndTheProgramRunsOn()
        Reset()
        Dim bDisposed, bHome As Boolean, sChart As String = ""
        Dim oErrors As New StringWriter
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenSavedChart("Measurements Sample")
                              Dim frm As DorriVan.frmMeasure = ChartsJobTests.Measure
                              Dim bar As ToolStrip = StripOf(frm, "Done")
                              Dim r As Rectangle = bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Done").Bounds
                              Dim pt As New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2)
                              Dim iStep As Integer = 0
                              Dim oUser As New Windows.Forms.Timer With {.Interval = 300}
                              AddHandler oUser.Tick, Sub()
                                                         iStep += 1
                                                         If iStep = 1 Then
                                                             Cursor.Position = bar.PointToScreen(pt)
                                                         ElseIf iStep = 2 Then
                                                             Mouse(bar, &H201, pt)
                                                             Mouse(bar, &H202, pt)
                                                         Else
                                                             oUser.Stop()
                                                             bDisposed = frm.IsDisposed
                                                             bHome = Forms.frmWelcome.Visible
                                                             sChart = Main.sbChartName.Caption
                                                             Main.Close()
                                                         End If
                                                     End Sub
                              oUser.Start()
                              Dim oOut As TextWriter = Console.Out
                              Console.SetOut(oErrors)
                              Try
                                  Application.Run(Main)
                              Finally
                                  Console.SetOut(oOut)
                              End Try
                          End Using
                      End Sub)
        Assert.DoesNotContain("X11 Error", oErrors.ToString())
        Assert.True(bDisposed)
        Assert.True(bHome)
        Assert.Equal("Chart: Sample Measurements", sChart)
    End Sub

    ''' <summary>
    ''' The strip of a form's bar that shows the item with the caption given.
    ''' </summary>
    Private Shared Function StripOf(ByVal ctl As Control, ByVal sCaption As String) As ToolStrip
        For Each c As Control In ctl.Controls
            Dim s As ToolStrip = TryCast(c, ToolStrip)
            If s Is Nothing OrElse Not s.Items.Cast(Of ToolStripItem)().Any(Function(i) i.Text = sCaption) Then s = StripOf(c, sCaption)
            If s IsNot Nothing Then Return s
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A mouse message at pt, handled by the control as the pointer's press (&amp;H201) or release (&amp;H202).
    ''' </summary>
    Private Shared Sub Mouse(ByVal ctl As Control, ByVal iMsg As Integer, ByVal pt As Point)
        Dim m As Message = Message.Create(ctl.Handle, iMsg, New IntPtr(If(iMsg = &H201, 1, 0)), New IntPtr(pt.Y << 16 Or pt.X))
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctl, {m})
    End Sub

    ' The developer's Save Photo writes the photo shown as a PNG in Contents\Customers\ChartsPhotos.
    <Fact>
    Public Sub DeveloperSavePhoto_WritesThePng()
        Reset(ChartsJobTests.AnnLee)
        Dim sFolder As String = Path.Combine(SystemPath, "Contents", "Customers", "ChartsPhotos")
        Directory.CreateDirectory(sFolder)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              gbReleaseMode = False
                              ChartsJobTests.OpenSavedChart("Lee Ann")
                              ChartsJobTests.Measure.picPhoto1.Image = New Bitmap(4, 4)
                              Raise(ChartsJobTests.Measure.btnSave1, "OnClick", EventArgs.Empty)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal({"Lee_Ann_Photo1.png"}, Directory.GetFiles(sFolder).Select(Function(f) Path.GetFileName(f)))
    End Sub

    ' The developer buttons convert the typed values between inches and centimetres (weight
    ' between pounds and whole kilograms).
    <Fact>
    Public Sub DeveloperButtons_ConvertInchesAndCentimetres()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              gbReleaseMode = False
                              ChartsJobTests.OpenChartScreen()
                              ChartsJobTests.TypeChart("Cy", "Dunn")
                              Raise(ChartsJobTests.Measure.btnInCM, "OnClick", EventArgs.Empty)
                              Assert.Equal("91.5", txtMeasure(1).Text)
                              Assert.Equal("59", txtMeasure(10).Text)
                              Raise(ChartsJobTests.Measure.btnCmIn, "OnClick", EventArgs.Empty)
                              Assert.Equal("36", txtMeasure(1).Text)
                              ' The units button switches to centimetres, 2.54 to the inch.
                              Raise(ChartsJobTests.Measure.btnUnits, "OnClick", EventArgs.Empty)
                              Assert.Equal("CM", ChartsJobTests.Measure.btnUnits.Text)
                              Assert.Equal(2.54, udtGlobal.dUnits)
                              Main.Close()
                          End Using
                      End Sub)
    End Sub

    ' Ticking Save Labels keeps the custom measurement captions as the defaults.
    <Fact>
    Public Sub SaveLabels_KeepsTheCaptionsAsDefaults()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenChartScreen()
                              ChartsJobTests.Measure.lblMeas1.Text = "Shoulder to elbow"
                              ChartsJobTests.Measure.chkSaveLabels.Checked = True
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("Shoulder to elbow", Sql(ChartsDB, "SELECT DMeasText1 FROM Config WHERE ID = 0;"))
    End Sub

    ' Clear empties the notes of the chart after the user confirms, in the dialog and in the
    ' chart record.
    <Fact>
    Public Sub ClearNotes_EmptiesTheChartsNotes()
        Reset(ChartsJobTests.AnnLee & "UPDATE Charts SET CustomNotes = 1, Note1 = 'Posture', NoteText1 = 'Sway back' WHERE LastName = 'Lee';")
        Dim sNote As String = Nothing
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenSavedChart("Lee Ann")
                              Using closer As New FormCloser(Of DorriVan.frmNotes)(Sub(f)
                                                                                       sNote = f.txtNote1.Text
                                                                                       Click(f.btnClear)
                                                                                   End Sub)
                                  Click(ChartsJobTests.Measure.btnNotes)
                              End Using
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("Sway back", sNote)
        Assert.Equal("|", Sql(ChartsDB, "SELECT ifnull(NoteText1, '') || '|' || ifnull(Notes, '') FROM Charts WHERE LastName = 'Lee';"))
    End Sub

    ' A chart's saved photo (its Photo1 file in Charts\Photos) is shown when the chart is
    ' opened in a fresh start of the program.
    <Fact>
    Public Sub OpenChart_ShowsItsSavedPhoto()
        Reset(ChartsJobTests.AnnLee & "UPDATE Charts SET Photo1 = 'Lee_Ann_Photo1.png' WHERE LastName = 'Lee';")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(Path.Combine(SystemPath, "Charts", "Photos", "Lee_Ann_Photo1.png"))
        End Using
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenSavedChart("Lee Ann")
                              Assert.NotNull(ChartsJobTests.Measure.picPhoto1.Image)
                              Assert.Null(ChartsJobTests.Measure.picPhoto2.Image)
                              Main.Close()
                          End Using
                      End Sub)
    End Sub

    ' Clearing a photo after confirming deletes its file from Charts\Photos; a photo cleared in the
    ' chart record loads as no picture.
    <Fact>
    Public Sub ClearPhoto_DeletesItsFile()
        Reset(ChartsJobTests.AnnLee & "UPDATE Charts SET Photo1 = 'Lee_Ann_Photo1.png' WHERE LastName = 'Lee';")
        Dim sPhoto As String = Path.Combine(SystemPath, "Charts", "Photos", "Lee_Ann_Photo1.png")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(sPhoto)
        End Using
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenSavedChart("Lee Ann")
                              Raise(ChartsJobTests.Measure.btnClear0, "OnClick", EventArgs.Empty)
                              DeleteMeasImageFromDB("Photo1")
                              LoadMeasImageFromDB("Photo1", 1)
                              Assert.Null(ChartsJobTests.Measure.picPhoto1.Image)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.False(File.Exists(sPhoto))
    End Sub

    ' A chart printed after another shows its own preview again (the first preview's pages are let go when it closes).
    <Fact>
    Public Sub PrintChart_ThenBlankChart_PreviewsBoth()
        Reset(ChartsJobTests.AnnLee)
        Dim iPreviews As Integer
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenSavedChart("Lee Ann")
                              gbRetailMode = True
                              For Each bBlank In {False, True}
                                  If bBlank Then Click(ChartsJobTests.Measure.btnNew)
                                  Using closer As New FormCloser(Of DevExpress.XtraPrinting.PrintPreviewFormEx)
                                      Click(ChartsJobTests.Measure.btnPrint)
                                      If closer.Closed Then iPreviews += 1
                                  End Using
                              Next
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal(2, iPreviews)
    End Sub

    ' The evaluation edition's report editor opens the sample summary that ships with the program.
    <Fact>
    Public Sub EvaluationReportEditor_OpensTheShippedSample()
        Reset()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "out", "Contents", "Summary", "SampleSummary.docx"),
                  Path.Combine(SystemPath, "Contents", "Summary", "SampleSummary.docx"))
        Dim sText As String = Nothing
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Main.Show()
                              gsFormFlag = "frmReport"
                              ShowForm()
                              sText = Forms.frmReport.rtfEdit.Text
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal("Sample Summary", sText.Trim())
    End Sub

    ' Leaving the chart screen by its Editor works out the opened chart's measures as Done does:
    ' the fitting garments then draft from the home screen with no error (no NaN in LocatePtArc).
    <Fact>
    Public Sub EditorFromAnOpenedChart_WorksOutItsMeasuresAsDone()
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenSavedChart("Measurements Sample")
                              Click(ChartsJobTests.Measure.btnEditor)
                              Click(Forms.frmReport.btnDone)
                              Application.DoEvents()
                              DesignerJobTests.Home("btnSlopers")
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                              Main.Close()
                          End Using
                      End Sub)
    End Sub

    ' Saving as PDF only asks whether to open it (No keeps it closed); Grid Lines shows the
    ' table grid lines and hides them again.
    <Fact>
    Public Sub ReportEditor_PdfAsksToOpenIt_GridLinesToggle()
        Reset()
        Dim sReport As String = Path.Combine(SystemPath, "Summaries", "Report")
        Dim oMessages As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              drv.Answers.Enqueue(False)
                              Dim frm As DorriVan.frmReport = ChartsJobTests.OpenReportEditor(sReport)
                              Click(frm.btnSavePDF)
                              Click(frm.btnGridLines)
                              Assert.Equal(DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Visible, frm.rtfEdit.Options.TableOptions.GridLines)
                              Click(frm.btnGridLines)
                              Assert.Equal(DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden, frm.rtfEdit.Options.TableOptions.GridLines)
                              oMessages.AddRange(drv.Messages)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.EndsWith("Open Report in Acrobat Reader?", Assert.Single(oMessages))
        Assert.True(File.Exists(sReport & ".pdf"))
    End Sub

    ' A chart document built for the catalog carries the chart's measurement photos.
    <Fact>
    Public Sub ChartDocument_ForTheCatalog_HoldsThePhotos()
        Reset(ChartsJobTests.AnnLee)
        Dim sDocx As String = Path.Combine(SystemPath, "Contents", "Summary", "Chart.docx")
        Using bmp As New Bitmap(300, 200)
            bmp.Save(Path.Combine(SystemPath, "Charts", "Photos", "Lee_Ann_Photo2.png"))
        End Using
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              gsFirstName = "Ann"
                              gsLastName = "Lee"
                              LoadMeasurementChart()
                              gsFormFlag = "frmCatalog"
                              PrintMeasurementsRTF(sDocx, False, False)
                              Assert.Empty(drv.Messages)
                          End Using
                      End Sub)
        Using srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            srv.LoadDocument(sDocx, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            Assert.Contains("Measurement Photo 2", srv.Text)
            Assert.Equal(1, srv.Document.Images.Count)
        End Using
    End Sub

    ' A photo picked for a new chart before it had its names (stored under the names then
    ' current) is moved to the chart's name when the chart is first saved.
    <Fact>
    Public Sub SaveNewChart_MovesItsPhotoToTheChartsName()
        Reset()
        Dim sPhotos As String = Path.Combine(SystemPath, "Charts", "Photos")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(Path.Combine(sPhotos, "__Photo1.png"))
        End Using
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenChartScreen()
                              gbRetailMode = True
                              udtReminders.AddNotes = False : udtReminders.TakeMeas = False
                              udtMeas.Photo1 = "__Photo1.png"
                              gbUpdateMeasPhoto(1) = True
                              ChartsJobTests.TypeChart("Cy", "Dunn")
                              Click(ChartsJobTests.Measure.btnSave)
                              gbUpdateMeasPhoto(1) = False
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal({"Dunn_Cy_Photo1.png"}, Directory.GetFiles(sPhotos).Select(Function(f) Path.GetFileName(f)))
        Assert.Equal("Dunn_Cy_Photo1.png", Sql(ChartsDB, "SELECT Photo1 FROM Charts WHERE LastName = 'Dunn';"))
    End Sub

    ' Open loads the .docx the user picks into the report editor, and saves then write it under its own name.
    <Fact>
    Public Sub ReportEditor_OpensAnotherDocument()
        Reset()
        Dim sOther As String = Path.Combine(SystemPath, "Summaries", "Other.docx")
        RunOnUiThread(Sub()
                          Using srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
                              srv.Document.AppendText("Second fitting")
                              srv.SaveDocument(sOther, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                          End Using
                          Using drv As New DialogAnswerer
                              Dim frm As DorriVan.frmReport = ChartsJobTests.OpenReportEditor(Path.Combine(SystemPath, "Summaries", "Report"))
                              Using picker As New FormCloser(Of Form)(Sub(f)
                                                                          CType(DialogPart(frm.CD1, "fileNameComboBox"), ComboBox).Text = sOther
                                                                          CType(DialogPart(frm.CD1, "openSaveButton"), Button).PerformClick()
                                                                      End Sub, Function() CType(DialogPart(frm.CD1, "form"), Form))
                                  Click(frm.btnOpen)
                              End Using
                              Assert.Equal("Second fitting", frm.rtfEdit.Text.Trim())
                              frm.rtfEdit.Document.AppendText(" and sleeves")
                              Click(frm.btnSaveDOCX)
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Contains("Second fitting and sleeves", ChartsJobTests.DocxText(sOther))
        Assert.True(File.Exists(Path.ChangeExtension(sOther, ".pdf")))
    End Sub

    ''' <summary>
    ''' A part of a file dialog as Mono's FileDialog builds it (its form, file name box, Open button).
    ''' </summary>
    Private Shared Function DialogPart(ByVal dlg As FileDialog, ByVal sName As String) As Object
        Return GetType(FileDialog).GetField(sName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlg)
    End Function

End Class
