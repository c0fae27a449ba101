''' <summary>
''' The jobs on a style drafted on a garment screen, one test each: save, guide sheet, print and
''' reprint, catalog.
''' </summary>
Public Class SaveJobTests

    ''' <summary>
    ''' A fresh install with the folders of saved styles, a measurement chart of the user's own, and a
    ''' shirt drafted from the designer onto its garment screen.
    ''' </summary>
    Friend Shared Sub DraftShirt()
        For Each sFolder In {"Patterns/Shirts/Images", "Summaries/Shirts/Images", "Summaries/Shirts/Photos", "Layouts/Photos", "Contents/Reprints/SE"}
            Directory.CreateDirectory(Path.Combine(SystemPath, sFolder))
        Next
        gsSummaryRTF = gsSystemPath & "\Contents\Summary\summary.docx"
        gsDimensionsRTF = gsSystemPath & "\Contents\Summary\dimensions.docx"
        gsPrintHelpHTML = gsSystemPath & "\Contents\HTML\PMPrintHelp.htm"
        gsReprintsPath = gsSystemPath & "\Contents\Reprints\SE\"
        With udtMeas
            .ChestCir = 36 : .BWidth = 15 : .NeckCir = 15 : .WaistCir = 30 : .HipCir = 40 : .CrotchLength = 28
            .Height = 66 : .Cb = 17 : .Bicep = 11 : .ShWrist = 23 : .BustPoint = 8 : .BustDepth = 9 : .UnderBust = 32
        End With
        gsFirstName = "Ann" : gsLastName = "Smith"
        ' The slopers' derived measurements, as opening a chart works them out.
        SetInitialMeasurements()
        udtReminders.SetFitDefaults = False
        udtGlobal.InterfaceStyle = 0
        gsFormFlag = "frmShirts"
        Main.Show()
        ShowForm()
        Click(Forms.frmDesigner.btnDraft)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Saves the drafted shirt as the user does, past the evaluation gate, under the name given.
    ''' </summary>
    Friend Shared Sub SaveShirt(ByVal drv As DialogAnswerer, ByVal sName As String, ByVal bFlip As Boolean)
        Click(Forms.frmShirts.tbSave)
        Assert.Contains("evaluation mode", drv.Messages.LastOrDefault())
        gbRetailMode = True
        Click(Forms.frmShirts.tbSave)
        Application.DoEvents()
        Forms.frmSave.chkFlip.Checked = bFlip
        Forms.frmSave.txtStyleName.Text = sName
        Click(Forms.frmSave.btnSave)
        Application.DoEvents()
    End Sub

    ' Behind the evaluation gate saving is refused; licensed, the style's pattern files, its record,
    ' its tech drawings and its summary .docx/.pdf are written; the next-step screen hands the style to
    ' the yardage calculator through the settings it reads at start.
    <Fact>
    Public Sub SaveStyle_WritesPatternsRecordSummaries_AndHandsOff()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DraftShirt()
                              SaveShirt(drv, "Summer Shirt", True)
                              Assert.True(Forms.frmSaveNext.Visible)
                              Forms.frmSaveNext.btnYC.PerformClick()
                              Application.DoEvents()
                          End Using
                      End Sub)
        Dim sPatterns As String = Path.Combine(SystemPath, "Patterns", "Shirts")
        Assert.True(File.Exists(Path.Combine(sPatterns, "Summer_Shirt.las")))
        Assert.True(File.Exists(Path.Combine(sPatterns, "Images", "Summer_Shirt_FrontView.las")))
        Assert.Equal("Summer_Shirt|2|1", Sql(ChartsDB, "SELECT StyleName, GarmentType, Active FROM StyleOptions;"))
        Dim sSummaries As String = Path.Combine(SystemPath, "Summaries", "Shirts")
        For Each sFile In {"Summer_Shirt.docx", "Summer_Shirt.pdf", "Images/Summer_Shirt_Front.png", "Images/Summer_Shirt_Back.png"}
            Assert.True(File.Exists(Path.Combine(sSummaries, sFile)), sFile)
        Next
        Assert.Equal("0|1|Summer_Shirt|" & gsSystemPath & "\Patterns\Shirts\", Sql(ChartsDB, "SELECT OpenPE, OpenYC, OpenStyleName, LastSavePath FROM Settings WHERE ID = 0;"))
        Assert.Contains("Summer_Shirt.las", Sql(ChartsDB, "SELECT Recent1 FROM YCRecentFiles WHERE ID = 0;"))
    End Sub

    ' The guide sheet of the drafted shirt; in evaluation mode the sample sheet is shown; licensed,
    ' the sheet lists the shirt's pieces and its sewing steps in order, the print preview tab holds
    ' it as a document, and it is saved (developer button).
    <Fact>
    Public Sub GuideSheet_ShowsTheStylesSteps_PreviewAndSave()
        Reset()
        Dim sPreview As String = Nothing
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DraftShirt()
                              Click(Forms.frmShirts.tbGuideSheet)
                              Application.DoEvents()
                              Assert.Contains("sample guide sheet", drv.Messages.LastOrDefault())
                              Click(Forms.frmGuideSheet.btnDone)
                              gbRetailMode = True
                              gbReleaseMode = False
                              Click(Forms.frmShirts.tbGuideSheet)
                              Application.DoEvents()
                              Dim gs = Forms.frmGuideSheet
                              gs.tabGS.SelectedTabPage = gs.tabGS.TabPages(1)
                              Application.DoEvents()
                              sPreview = gs.rtfEdit.Text
                              Click(gs.btnSave)
                              Click(gs.btnDone)
                              Assert.True(Forms.frmShirts.Visible)
                          End Using
                      End Sub)
        Dim sSheet As String = File.ReadAllText(Path.Combine(SystemPath, "Contents", "HTML", "GuideSheet.htm"))
        Dim iCut As Integer = sSheet.IndexOf("Patterns to Cut")
        Dim iShoulders As Integer = sSheet.IndexOf("Shoulder Seams")
        Dim iNeckline As Integer = sSheet.IndexOf("Sew Neckline and Facing")
        Assert.True(iCut > 0 AndAlso iShoulders > iCut AndAlso iNeckline > iShoulders, "pieces, then shoulders, then neckline")
        Assert.Contains("Shoulder Seams", sPreview)
        Assert.True(File.Exists(Path.Combine(SystemPath, "Contents", "TempGuide.docx")))
    End Sub

    ''' <summary>
    ''' The user at the CAD control's print window: Print is pressed, and the note that the pages went to
    ''' files (no printer is installed) is closed.
    ''' </summary>
    Private Shared Function PrintWindowAnswerer() As Windows.Forms.Timer
        Dim tmr As New Windows.Forms.Timer With {.Interval = 100}
        Dim clicked As New HashSet(Of Form)
        AddHandler tmr.Tick, Sub()
                                 For Each f In Application.OpenForms.Cast(Of Form).Where(Function(w) w.Visible).ToList()
                                     If f.GetType().Name = "PrintForm" AndAlso clicked.Add(f) Then
                                         Dim btn As Button = f.Controls.OfType(Of FlowLayoutPanel).SelectMany(Function(p) p.Controls.OfType(Of Button)).First(Function(b) b.Text = "Print")
                                         ' Clicked after the tick: the note it opens is modal and is closed by a later tick.
                                         f.BeginInvoke(New Action(AddressOf btn.PerformClick))
                                     ElseIf f.GetType().Name.StartsWith("MessageBox") Then
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    ' The style is named and printed at full size: in evaluation mode nothing prints; licensed, the
    ' pages go to the file printer and the layout is kept for reprints; the catalog's Reprint prints
    ' the kept layout again.
    <Fact>
    Public Sub PrintAndReprint_WritePagesAndKeepTheLayout()
        Reset()
        Dim sContents As String = Path.Combine(SystemPath, "Contents")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer, tmr As Windows.Forms.Timer = PrintWindowAnswerer()
                              DraftShirt()
                              Click(Forms.frmShirts.tbPrint)
                              Application.DoEvents()
                              Forms.frmStyleName.txtStyleName.Text = "PrintShirt"
                              Forms.frmStyleName.btnOk.PerformClick()
                              Application.DoEvents()
                              Assert.True(Forms.frmPrint.Visible)
                              Forms.frmPrint.btnPrintPatterns.PerformClick()
                              Assert.Empty(Directory.GetFiles(sContents, "PrintShirt*"))
                              gbRetailMode = True
                              Forms.frmPrint.btnPrintPatterns.PerformClick()
                              Application.DoEvents()
                              Forms.frmPrint.btnDone.PerformClick()
                              gsFormFlag = "frmCatalog"
                              ShowForm()
                              Application.DoEvents()
                              Click(Forms.frmCatalog.btnReprint)
                              Application.DoEvents()
                              Forms.frmReprint.lstFiles.SelectedIndex = 0
                              Forms.frmReprint.btnReprint.PerformClick()
                              Application.DoEvents()
                          End Using
                      End Sub)
        ' A shirt at full size is tiled over several pages.
        Assert.True(File.Exists(Path.Combine(sContents, "PrintShirt_page2.png")))
        Assert.False(File.Exists(Path.Combine(sContents, "PrintShirt.las")))
        Assert.True(File.Exists(Path.Combine(sContents, "Reprints", "SE", "PrintShirt.las")))
        Assert.True(File.Exists(Path.Combine(sContents, "Reprints", "SE", "PrintShirt_page1.png")))
    End Sub

    ' The catalog lists the saved style; opened on it from the save, it shows the style's summary
    ' and each tab (the guide sheet, the style's saved layout, its 2.5 yards in the yardage summary);
    ' the catalog page lists it; Open Patterns brings it back on its garment screen.
    <Fact>
    Public Sub Catalog_ShowsSavedStyleTabs_AndOpensItsPatterns()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DraftShirt()
                              SaveShirt(drv, "Summer Shirt", False)
                              ' A layout of the style saved in the yardage calculator.
                              Sql(ChartsDB, "UPDATE StyleOptions SET LayoutSaved = 1; INSERT INTO Layouts (StyleName, GarmentType, LayoutName, Length, Width) VALUES ('Summer_Shirt', 2, 'Shirt_45', 90, 45);")
                              Directory.CreateDirectory(Path.Combine(SystemPath, "Layouts"))
                              File.Copy(Path.Combine(SystemPath, "Patterns", "Shirts", "Summer_Shirt.las"), Path.Combine(SystemPath, "Layouts", "Shirt_45.lyt"))
                              Forms.frmSaveNext.btnOpenStyle.PerformClick()
                              Application.DoEvents()
                              Dim cat = Forms.frmCatalog
                              Assert.True(cat.Visible)
                              Assert.Equal("Summer_Shirt", cat.navbarGarments.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)).Single().Caption)
                              Assert.Contains("Summary", cat.rtfSummary.Text)
                              For i As Integer = 0 To cat.tabAll.TabPages.Count - 1
                                  cat.tabAll.SelectedTabPage = cat.tabAll.TabPages(i)
                                  Application.DoEvents()
                              Next
                              Assert.Contains("Sew", cat.rtfGS.Text)
                              Assert.Equal("Shirt_45", cat.cmbLayouts.Text)
                              Assert.Equal("2.5", cat.lblLengthYds.Text)
                              Assert.Contains("2.5 " & udtGlobal.sYdUnits, cat.rtfYardage.Text)
                              ' In centimetres the label shows metres: 90 in is 2.3 m.
                              udtGlobal.iUnits = 1 : udtGlobal.dUnits = 2.54 : udtGlobal.RoundUnits = 1
                              LoadExistingLayout()
                              Assert.Equal("2.3", cat.lblLengthYds.Text)
                              udtGlobal.iUnits = 0 : udtGlobal.dUnits = 1 : udtGlobal.RoundUnits = 3
                              Assert.Contains("Summer Shirt", File.ReadAllText(Path.Combine(SystemPath, "Contents", "HTML", "catalog.htm")))
                              Click(cat.btnPatterns)
                              Application.DoEvents()
                              Assert.True(Forms.frmShirts.Visible)
                              Assert.Equal("Summer_Shirt", udtStyle.StyleName)
                          End Using
                      End Sub)
    End Sub

    ' A saved shirt opened from the catalog after pants were drafted is drafted on the shirt screen
    ' (the screen sets its own main pieces, not the pants' left by the screen before).
    <Fact>
    Public Sub Catalog_OpensAShirtAfterPants_Drafted()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DraftShirt()
                              SaveShirt(drv, "Summer Shirt", False)
                              Forms.frmSaveNext.Dispose()
                              udtGlobal.InterfaceStyle = 0
                              gsFormFlag = "frmPants"
                              ShowForm()
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Assert.NotEmpty(DesignerJobTests.Entities(Forms.frmPants.CAD1))
                              gsFormFlag = "frmCatalog"
                              ShowForm()
                              Application.DoEvents()
                              Forms.frmCatalog.GetOpenStyleName("Summer_Shirt", 2)
                              Click(Forms.frmCatalog.btnPatterns)
                              Application.DoEvents()
                              Assert.True(Forms.frmShirts.Visible)
                              Assert.NotEmpty(DesignerJobTests.Entities(Forms.frmShirts.CAD1))
                          End Using
                      End Sub)
    End Sub

End Class

''' <summary>
''' The rules the save, print and catalog jobs rest on.
''' </summary>
Public Class SaveRuleTests

    ' A style needs a name; a name already saved is replaced only after the user agrees, and stays
    ' one record.
    <Fact>
    Public Sub SaveStyle_NeedsAName_AndReplacesAnExistingOneAfterAsking()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              SaveJobTests.DraftShirt()
                              gbRetailMode = True
                              Click(Forms.frmShirts.tbSave)
                              Click(Forms.frmSave.btnSave)
                              Assert.Equal("Please enter a style name.", drv.Messages.Last())
                              Forms.frmSave.txtStyleName.Text = "Summer Shirt"
                              Click(Forms.frmSave.btnSave)
                              Forms.frmSaveNext.btnHome.PerformClick()
                              SaveJobTests.DraftShirt()
                              Click(Forms.frmShirts.tbSave)
                              Forms.frmSave.lstStyles.SelectedIndex = 0
                              Forms.frmSave.txtShortDesc.Text = "Linen"
                              drv.Answers.Enqueue(False)
                              Click(Forms.frmSave.btnSave)
                              Assert.Contains("already exists", drv.Messages.Last())
                              Assert.True(Forms.frmSave.Visible)
                              Click(Forms.frmSave.btnSave)
                              Assert.True(Forms.frmSaveNext.Visible)
                          End Using
                      End Sub)
        Assert.Equal("Summer_Shirt|Linen", Sql(ChartsDB, "SELECT StyleName, ShortDesc FROM StyleOptions;"))
    End Sub

    ' The catalog's Update keeps the style's notes; a Delete after it removes the style's pattern files,
    ' summaries and record (the nav bar reload of the update does not lose the style's garment type).
    <Fact>
    Public Sub Catalog_UpdateThenDelete_RemovesTheStyle()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              SaveJobTests.DraftShirt()
                              SaveJobTests.SaveShirt(drv, "Summer Shirt", False)
                              Forms.frmSaveNext.btnOpenStyle.PerformClick()
                              Forms.frmCatalog.txtNotes.Text = "Lined"
                              Click(Forms.frmCatalog.btnUpdate)
                              Assert.Equal("Lined", Sql(ChartsDB, "SELECT Notes FROM StyleOptions;"))
                              Click(Forms.frmCatalog.btnDelete)
                          End Using
                      End Sub)
        Assert.Equal("0", Sql(ChartsDB, "SELECT COUNT(*) FROM StyleOptions;"))
        Assert.Empty(Directory.GetFiles(Path.Combine(SystemPath, "Patterns", "Shirts"), "*", SearchOption.AllDirectories))
        Assert.Empty(Directory.GetFiles(Path.Combine(SystemPath, "Summaries", "Shirts"), "*", SearchOption.AllDirectories))
    End Sub

    ' Reprinting is refused in evaluation mode, and when no layout has been kept.
    <Fact>
    Public Sub Reprint_RefusedInEvaluation_AndWithoutKeptLayouts()
        Reset()
        gsReprintsPath = gsSystemPath & "\Contents\Reprints\SE\"
        Directory.CreateDirectory(Path.Combine(SystemPath, "Contents", "Reprints", "SE"))
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Main.Show()
                              CatalogRePrintBtn()
                              Assert.Contains("evaluation mode", drv.Messages.Last())
                              gbRetailMode = True
                              CatalogRePrintBtn()
                              Assert.Equal("There are no saved print layouts to reprint.", drv.Messages.Last())
                          End Using
                      End Sub)
    End Sub

    ' The yardage calculator's recent files: a saved pattern goes first, and saving it again moves it
    ' back to the top without a second entry.
    <Fact>
    Public Sub YardageRecentFiles_LastSavedFirst_WithoutRepeats()
        Reset()
        WriteYCRecentFiles("A.las")
        WriteYCRecentFiles("B.las")
        WriteYCRecentFiles("A.las")
        Assert.Equal("A.las|B.las|", Sql(ChartsDB, "SELECT Recent1, Recent2, Recent3 FROM YCRecentFiles WHERE ID = 0;"))
    End Sub

    ' The summary's tables are sized in inches, the unit the summary document is set to: a shirt's
    ' summary is a few pages, not a page per table row.
    <Fact>
    Public Sub SaveStyle_SummaryTablesTakeAFewPages()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              SaveJobTests.DraftShirt()
                              SaveJobTests.SaveShirt(drv, "Summer Shirt", False)
                          End Using
                      End Sub)
        Dim sPdf As String = File.ReadAllText(Path.Combine(SystemPath, "Summaries", "Shirts", "Summer_Shirt.pdf"))
        Dim iPages As Integer = Text.RegularExpressions.Regex.Matches(sPdf, "/Type\s*/Page\b").Count
        Assert.InRange(iPages, 1, 8)
    End Sub

    ' The reprint screen takes the catalog's place; cancelling it brings the catalog back.
    <Fact>
    Public Sub Reprint_Cancel_BringsBackTheCatalog()
        Reset()
        gsReprintsPath = gsSystemPath & "\Contents\Reprints\SE\"
        Directory.CreateDirectory(Path.Combine(SystemPath, "Contents", "Reprints", "SE"))
        File.WriteAllText(Path.Combine(SystemPath, "Contents", "Reprints", "SE", "Kept.las"), "LAS 1" & vbLf)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              gbRetailMode = True
                              Main.Show()
                              gsFormFlag = "frmCatalog"
                              ShowForm()
                              Click(Forms.frmCatalog.btnReprint)
                              Assert.False(Forms.frmCatalog.Visible)
                              Assert.Equal("Kept.las", Forms.frmReprint.lstFiles.Items(0).ToString())
                              Forms.frmReprint.btnCancel.PerformClick()
                              Assert.True(Forms.frmCatalog.Visible)
                          End Using
                      End Sub)
    End Sub

    ' The catalog's Photos tab shows each photo's Open and Clear buttons inside its frame, clear of the
    ' picture.
    <Fact>
    Public Sub CatalogPhotos_OpenAndClearShow()
        Reset()
        Dim sHidden As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Main.Show()
                              gsFormFlag = "frmCatalog"
                              ShowForm()
                              Dim cat = Forms.frmCatalog
                              cat.tabAll.SelectedTabPage = cat.tabPhotos
                              Application.DoEvents()
                              For Each btn As Control In {cat.btnOpen0, cat.btnClear0, cat.btnOpen1, cat.btnClear1, cat.btnOpen2, cat.btnClear2}
                                  Dim pic As Control = btn.Parent.Controls.OfType(Of PictureBox)().First()
                                  If Not btn.Parent.ClientRectangle.Contains(btn.Bounds) OrElse pic.Bounds.IntersectsWith(btn.Bounds) Then sHidden.Add(btn.Name)
                              Next
                          End Using
                      End Sub)
        Assert.Empty(sHidden)
    End Sub

    ' The saved summary tells the design as drafted: the shirt designed with no front darts says so
    ' (its front darts' name follows their code).
    <Fact>
    Public Sub SaveStyle_SummaryNamesTheDesignedDarts()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              SaveJobTests.DraftShirt()
                              Assert.Equal(0, udtStyle.FDarts)
                              SaveJobTests.SaveShirt(drv, "Summer Shirt", False)
                          End Using
                      End Sub)
        Using zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(Path.Combine(SystemPath, "Summaries", "Shirts", "Summer_Shirt.docx"))
            Using rd As New StreamReader(zip.GetEntry("word/document.xml").Open())
                Dim sText As String = Text.RegularExpressions.Regex.Replace(rd.ReadToEnd(), "<[^>]+>", "|")
                Assert.Matches("Front Darts:\|+No Darts\|", sText)
            End Using
        End Using
    End Sub

End Class
