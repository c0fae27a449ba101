''' <summary>
''' The rules, branches and error paths the jobs rest on: the geometry of the drafting, the settings
''' and licence records, the style, defaults and chart records, the designer's steps, the lengths,
''' the file list order, the summary documents and the help and guide sheet pages.
''' </summary>
Public Class RuleTests

    Private Shared Function Pt(ByVal x As Double, ByVal y As Double) As Point2d
        Dim p As Point2d
        p.X = x
        p.Y = y
        Return p
    End Function

    ' Geometry: a point turned off a line, a line intersection, the length and middle of a
    ' 3-point arc, the angle at a vertex and the angle of an arc length.
    <Fact>
    Public Sub Calculations_LocateIntersectAndMeasureArcs()
        Dim r As Point2d
        LinePt(Pt(0, 0), Pt(10, 0), 2, DEG2RAD(90), r)
        Assert.Equal(0, r.X, 9) : Assert.Equal(2, r.Y, 9)
        Locate(Pt(0, 0), Pt(0, -10), 4, r)
        Assert.Equal(-4, r.Y, 9)
        FindInt(Pt(0, 0), Pt(2, 2), Pt(0, 2), Pt(2, 0), r)
        Assert.Equal(1, r.X, 9) : Assert.Equal(1, r.Y, 9)
        Assert.Equal(Math.PI, LENGTHOFARC(Pt(-1, 0), Pt(0, 1), Pt(1, 0)), 9)
        LocateMidArc(Pt(-1, 0), Pt(-0.7071, 0.7071), Pt(0, 1), r)
        Assert.Equal(Math.Cos(3 * Math.PI / 4), r.X, 3)
        Assert.Equal(Math.PI / 2, CalcAngle(Pt(0, 0), Pt(5, 0), Pt(0, -3)), 9)
        Assert.Equal(0.5, INCHtoRAD(Pt(0, 0), Pt(0, 4), 2), 9)
    End Sub

    ' Settings: a database without 004's columns leaves the fields as they are; text Booleans are
    ' read; centimetres give the metric units.
    <Fact>
    Public Sub Settings_ToleratesMissingColumnsAndReadsTextBooleans()
        Reset("DROP TABLE Settings; CREATE TABLE Settings (ID INT PRIMARY KEY, Units INT, OpenPE NVARCHAR(5)); INSERT INTO Settings VALUES (0, 1, 'True');")
        Assert.True(udtGlobal.OpenPE)
        Assert.Equal(2.54, udtGlobal.dUnits)
        Assert.Equal("cm", udtGlobal.sUnitsAbr)
        Assert.Equal("Metropolis", udtGlobal.SkinName)
        udtGlobal.ShowAllCharts = True
        UpdateSettings()
        Assert.Equal("1|1", Sql(ChartsDB, "SELECT Units, OpenPE FROM Settings;"))
    End Sub

    ' Licence: a licence needs a second launch, an ID and a password; a licence the server does not
    ' confirm stays in evaluation.
    <Fact>
    Public Sub Licence_NeedsLaunchIdAndPassword_AndServerRefusalKeepsEvaluation()
        Reset()
        Sql(Path.Combine(SystemPath, "PMT8.ini"), "INSERT INTO Settings (Program, LicenseID, Password) VALUES ('PMT8', 1234, 'key');")
        Assert.False(LoadLicenseRecord())
        Sql(ChartsDB, "UPDATE Config SET LaunchInstance = 1;")
        Assert.True(LoadLicenseRecord())
        GetLicenseID()
        GetCurrentLicenseStatus()
        Assert.False(LoadLicenseRecord())
    End Sub

    ' Styles: a saved style is found, loaded back with its choices and settings, updated and deleted.
    <Fact>
    Public Sub StyleRecord_SaveLoadUpdateDelete()
        Reset()
        giGarmentType = GarmentType.Shirts
        udtStyle = New NewStyle With {.StyleName = "Camp_Shirt", .FNeckline = 3, .FYoke = True}
        udtStyleText = New NewStyleText With {.FNeckline = "Crew"}
        udtSetting = New NewStyleSetting With {.SeamAll = 0.625}
        Assert.False(CheckForStyleRecord())
        SaveStyleRecord()
        Assert.True(CheckForStyleRecord())
        udtStyle = New NewStyle With {.StyleName = "Camp_Shirt"}
        udtStyleText = New NewStyleText
        udtSetting = New NewStyleSetting
        LoadStyleRecord()
        Assert.Equal(3, udtStyle.FNeckline)
        Assert.True(udtStyle.FYoke And udtStyle.StyleActive)
        Assert.Equal("Crew", udtStyleText.FNeckline)
        Assert.Equal(0.625, udtSetting.SeamAll)
        udtStyle.FNeckline = 5
        UpdateStyleRecord()
        Assert.Equal("5|1", Sql(ChartsDB, "SELECT FNeckline, COUNT(*) FROM StyleOptions;"))
        DeleteStyleRecord()
        Assert.False(CheckForStyleRecord())
    End Sub

    ' Defaults: the user's record comes before the working copy; with neither the factory settings load.
    <Fact>
    Public Sub DefaultsRecords_UserBeforeTemp_ElseFactory()
        Reset("INSERT INTO Defaults (GarmentType, Temp, SeamAll) VALUES (2, 1, 0.25); INSERT INTO Defaults (GarmentType, Temp, SeamAll) VALUES (2, 0, 0.375);")
        giGarmentType = GarmentType.Shirts
        LoadDesignDefaultsRecord(GarmentType.Shirts)
        Assert.Equal(0.375, udtSetting.SeamAll)
        DeleteDefaultsRecord()
        Assert.False(CheckforDesignDefaultsRecord())
        LoadDesignDefaultsRecord(GarmentType.Shirts)
        Assert.Equal(0.25, udtSetting.SeamAll)
        DeleteTempDefaultsRecord()
        LoadDesignDefaultsRecord(GarmentType.Shirts)
        Assert.Equal(0.5, udtSetting.SeamAll)
    End Sub

    ' Charts: a chart saved with its notes and optional measurements is read back; its photos are
    ' the files that exist; delete removes both rows.
    <Fact>
    Public Sub MeasurementChart_SaveLoadPhotosDelete()
        Reset()
        gsFirstName = "Ann" : gsLastName = "Smith"
        udtMeas = New Measures With {.ChestCir = 36, .ChartActive = True}
        udtNotes = New NewNotes With {.Note1 = "Long arms"}
        udtOptionalChart = New NewOptionalChart With {.UnderBust = 30}
        SaveMeasurementChart()
        SaveOptionalMeasurementChart()
        udtMeas = New Measures : udtNotes = New NewNotes
        LoadMeasurementChart()
        LoadOptionalMeasurementChart()
        Assert.Equal(36, udtMeas.ChestCir)
        Assert.Equal("Long arms", udtNotes.Note1)
        Assert.True(CheckForOptionalData())
        File.WriteAllText(Path.Combine(SystemPath, "Charts", "Photos", "Smith_Ann_Photo2.png"), "")
        CheckForMeasurementPhotos("Smith_Ann")
        Assert.Equal({"", "Smith_Ann_Photo2.png", ""}, {udtMeas.Photo1, udtMeas.Photo2, udtMeas.Photo3})
        DeleteMeasurementRecord()
        DeleteOptionalMeasurementRecord()
        Assert.False(CheckForMeasurementRecord() Or CheckForOptionalMeasurementRecord())
    End Sub

    ' Designer: a step is offered when the database has more than one choice; Next skips the steps
    ' not offered; a pick is kept as code and caption, a toggle flips.
    <Fact>
    Public Sub Designer_CountsStepsNavigatesAndKeepsPicks()
        Reset()
        giGarmentType = mGarmentType.Shirt
        navNext = New DevExpress.XtraBars.BarButtonItem
        Assert.True(GetOptionCount("FNeck"))
        Assert.False(GetOptionCount("NoSuchColumn"))
        udtCount = New NewStyleCount With {.FNeck = True, .SleeveStyle = True}
        gsCurrentNav = "Style"
        ReDim giNavigation(40)
        giNavFlag = 1
        GetTopsCurrentNavItem()
        Assert.Equal("Front Neckline", gsPreviousNav)
        gsCurrentNav = gsPreviousNav
        GetTopsCurrentNavItem()
        Assert.Equal("Sleeve Style", gsPreviousNav)
        UpdateDesignerStyle("Front Neckline", 4, "Scoop")
        Assert.Equal(4, udtStyle.FNeckline)
        Assert.Equal("Scoop", udtStyleText.FNeckline)
        UpdateDesignerStyle("Yokes", 2, "Back Yoke OFF")
        Assert.True(udtStyle.BYoke)
        ' A shawl or tuxedo front neckline keeps the collar it brings once the counts are redone.
        UpdateDesignerStyle("Front Neckline", 11, "Shawl")
        SetDesignerFrontNeckStyles()
        SetNeckComponentCounts()
        Assert.Equal(20, udtStyle.CollarStyle)
        UpdateDesignerStyle("Front Neckline", 10, "Tuxedo")
        SetDesignerFrontNeckStyles()
        SetNeckComponentCounts()
        Assert.Equal(18, udtStyle.CollarStyle)
        Assert.Equal("Notched", udtStyleText.CollarStyle)
        ' A drop-shoulder style keeps the straight sleeve that its summary names.
        udtStyleText.UStyle = "Casual"
        SetGarmentArmType()
        Assert.Equal("Straight", udtStyleText.SleeveStyle)
        Assert.Equal(11, udtStyle.SleeveStyle)
    End Sub

    ' Lengths: the sheath length follows its option; the hem allowance is the hem width for a plain
    ' hem, the seam allowance for a treated hem and none without allowances.
    <Fact>
    Public Sub Lengths_SheathOptionsAndHemAllowances()
        udtSetting = New NewStyleSetting With {.HipDepth = 8, .KneeDepth = 22, .SeamAll = 0.5, .HemWidth = 1.25}
        udtStyle = New NewStyle With {.SheathLenOption = 4}
        GetSheathLength()
        Assert.Equal(15, udtSetting.FinLength)
        Dim dFin, dHem As Double
        GetShirtFinLength(dFin, dHem)
        Assert.Equal(-15, dFin)
        Assert.Equal(1.25, dHem)
        udtStyle.HemlineTreatment = 2
        GetHemAllowance(dHem)
        Assert.Equal(0.5, dHem)
        udtSetting.SeamAll = 0
        GetHemAllowance(dHem)
        Assert.Equal(0, dHem)
    End Sub

    ' File list order: a column of numbers sorts by value, each click turns the order round.
    <Fact>
    Public Sub FileListSorter_SortsNumbersByValueAndInverts()
        Using lvw As New ListView
            For Each s In {"10", "9", "100"}
                lvw.Items.Add(New ListViewItem({"f", s}))
            Next
            Dim sorter As New ListViewItemSorterClass With {.CultureInfoName = "iv", .Column = 1}
            sorter.ColumnType = sorter.DetectColumnType(lvw, 1)
            sorter.InvertSortOrder()
            Dim items As ListViewItem() = lvw.Items.Cast(Of ListViewItem)().ToArray()
            Array.Sort(items, sorter)
            Assert.Equal({"9", "10", "100"}, items.Select(Function(i) i.SubItems(1).Text))
            sorter.InvertSortOrder()
            Array.Sort(items, sorter)
            Assert.Equal({"100", "10", "9"}, items.Select(Function(i) i.SubItems(1).Text))
        End Using
    End Sub

    ' Summaries: a heading and a settings table are written into the document; empty values are
    ' left out.
    <Fact>
    Public Sub Summary_WritesHeadingAndSettingsRows()
        Reset()
        Dim server As New DevExpress.XtraRichEdit.RichEditDocumentServer
        doc = server.Document
        AddParagraphStyles()
        AddCharacterStyles()
        InsertHeader("SectionTitle", 1, 0, "Style Summary: ", "Camp_Shirt")
        udtSetting = New NewStyleSetting With {.SeamAll = 0.5, .ChestEase = 4}
        PMTSeamsAndEaseTable()
        Dim sText As String = doc.GetText(doc.Range)
        Assert.Contains("Style Summary: Camp_Shirt", sText)
        Assert.Contains("Chest Ease:", sText)
        Assert.DoesNotContain("Hem Width:", sText)
    End Sub

    ' Guide sheets: pants list their seams in sewing order and each step writes its instructions.
    <Fact>
    Public Sub GuideSheet_PantsStepsInSewingOrder()
        Reset()
        udtStyleText = New NewStyleText With {.LStyle = "Classic", .LClosure = "Zipper Fly"}
        udtStyle = New NewStyle
        FillPantsStepsArray()
        Dim steps = gsStepList.Skip(1).Take(giArrayCounter).ToList()
        Assert.True(steps.IndexOf("Sew Pant Side Seams") < steps.IndexOf("Sew Pant Inseams"))
        Dim sBody As String = String.Empty
        PantGuideSheetSteps(sBody)
        Assert.NotEmpty(sBody)
    End Sub

    ' Help index: an item without help says so; the settings page of an unknown setting too.
    <Fact>
    Public Sub HelpIndex_UnknownItemSaysThereIsNoHelp()
        Dim sBody As String = String.Empty
        GetIndexHelpItem("No Such Item", sBody)
        Assert.Contains("There is no help for this item.", sBody)
    End Sub

    ' Glossary: a term's picture wider than the page is written scaled down to 700 pixels; its
    ' path is built with '\'.
    <Fact>
    Public Sub Glossary_WidePictureIsScaledToThePage()
        Reset()
        Dim sFolder As String = Path.Combine(SystemPath, "Drawings", "GuideSheets", "GLOSSARY")
        Directory.CreateDirectory(sFolder)
        Using bmp As New Bitmap(1400, 600)
            bmp.Save(Path.Combine(sFolder, "ZipperLapped.png"), Imaging.ImageFormat.Png)
        End Using
        GenerateGlossaryHTML("zippers - lapped", False)
        Assert.Contains("width=""700"" height=""300""", File.ReadAllText(Path.Combine(SystemPath, "Contents", "HTML", "Glossary.htm")))
    End Sub

    ' Settings: Save on the Reminders tab writes the reminders added there.
    <Fact>
    Public Sub Settings_SaveOnRemindersTab_WritesTheReminders()
        Dim sSaved As String = ""
        Reset()
        RunOnUiThread(Sub()
                          Main.Show()
                          Dim frm As New DorriVan.frmSettings
                          frm.Show()
                          frm.tabAll.SelectedTabPage = frm.tabReminders
                          frm.txtReminder1.Text = "Buy thread"
                          frm.cmbReminder1.SelectedIndex = 0
                          frm.btnAdd1.PerformClick()
                          Click(frm.btnSave)
                          sSaved = Sql(ChartsDB, "SELECT RemText1 || '/' || RemShow1 FROM Config WHERE ID = 0;")
                          frm.Close()
                          Main.Close()
                      End Sub)
        Assert.Equal("Buy thread/0", sSaved)
    End Sub

End Class
