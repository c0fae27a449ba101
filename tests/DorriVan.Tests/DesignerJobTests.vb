Imports System.Reflection

''' <summary>
''' The designer's and garment screens' jobs, one test each, from the home screen on the
''' evaluation edition's chart: the designer and the drafting onto the garment screens, the
''' garment screens' commands and full-screen editing, the wild styles gallery.
''' </summary>
Public Class DesignerJobTests

    ''' <summary>
    ''' A fresh install (its charts database holds the sample chart) with the designer's pictures (one blank picture in each
    ''' folder); the paths the program builds from its folder at start point into it.
    ''' </summary>
    Friend Shared Sub Install(Optional ByVal sMoreSQL As String = "")
        Reset(sMoreSQL)
        ' No chart of an earlier run is reopened on the chart screen.
        gsChartFirstName = String.Empty : gsChartLastName = String.Empty
        For Each sFolder In {"", "FitGarments", "Shirts", "Jackets", "Jumpsuits", "Pants", "Accessories", "Closures", "Collars",
                             "Components", "Darts", "Hemlines", "Lengths", "Necklines", "Pockets", "Sleeves", "Yokes"}
            Dim sDir As String = Path.Combine(SystemPath, "Drawings", "Designer", sFolder)
            Directory.CreateDirectory(sDir)
            Using bmp As New Bitmap(8, 8)
                bmp.Save(Path.Combine(sDir, "Blank.png"), Imaging.ImageFormat.Png)
            End Using
        Next
        gsDesignerImagesPath = gsSystemPath & "\Drawings\Designer\"
        gsSummaryRTF = gsSystemPath & "\Contents\Summary\summary.docx"
        gsDimensionsRTF = gsSystemPath & "\Contents\Summary\dimensions.docx"
        gsWildStylesHTML = gsSystemPath & "\Contents\HTML\wildstyles.htm"
    End Sub

    ''' <summary>
    ''' The main window, the chart screen and its Done (the sample chart), back on the home screen.
    ''' </summary>
    Friend Shared Sub StartOnChart()
        ' A chart screen an earlier test left open is closed, so it opens afresh on the sample chart.
        For Each f In Application.OpenForms.OfType(Of DorriVan.frmMeasure)().ToList()
            f.Dispose()
        Next
        Main.Show()
        Application.DoEvents()
        Forms.frmWelcome.btnMeasure.PerformClick()
        Application.DoEvents()
        Click(Forms.frmMeasure.btnDone)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A home screen button, as the user clicks it (the home screen is shown first if it is not).
    ''' </summary>
    Friend Shared Sub Home(ByVal sButton As String)
        If Not Forms.frmWelcome.Visible Then
            gsFormFlag = "frmWelcome"
            ShowForm()
        End If
        Forms.frmWelcome.Controls.Find(sButton, True).OfType(Of Button).First().PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A garment screen's option button, picked as the user clicks it on its page.
    ''' </summary>
    Friend Shared Sub PickOnScreen(ByVal opt As DevExpress.XtraEditors.CheckEdit)
        Dim page As Control = opt
        Do Until TypeOf page Is DevExpress.XtraTab.XtraTabPage
            page = page.Parent
        Loop
        CType(page.Parent, DevExpress.XtraTab.XtraTabControl).SelectedTabPage = CType(page, DevExpress.XtraTab.XtraTabPage)
        opt.Focus()
        Raise(opt, "OnClick", EventArgs.Empty)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The shirt drafted from the designer and shown on the full screen.
    ''' </summary>
    Friend Shared Function ShirtOnFullScreen() As DorriVan.frmFullScreen
        udtGlobal.InterfaceStyle = 0
        Home("btnShirts")
        Click(Forms.frmDesigner.btnDraft)
        Application.DoEvents()
        Click(Forms.frmShirts.tbFullScreen)
        Application.DoEvents()
        Return Forms.frmFullScreen
    End Function

    Friend Shared Function Entities(ByVal cad As CADEngine.NET.CADControl, Optional ByVal iLayer As Integer = -1) As List(Of Integer)
        Dim h As Integer
        Dim lst As New List(Of Integer)
        If cad.First(h) Then
            Do
                If iLayer < 0 OrElse cad.GetLayer(h) = iLayer Then lst.Add(h)
            Loop While cad.Next(h)
        End If
        Return lst
    End Function

    ''' <summary>
    ''' The width across a piece: the extents of the entities on its layer.
    ''' </summary>
    Friend Shared Function PieceWidth(ByVal cad As CADEngine.NET.CADControl, ByVal iLayer As Integer) As Double
        Dim x0, y0, x1, y1 As Double
        Dim dMin As Double = Double.MaxValue, dMax As Double = Double.MinValue
        For Each h In Entities(cad, iLayer)
            If cad.GetEntityExtents(h, x0, y0, x1, y1) Then
                dMin = Math.Min(dMin, Math.Min(x0, x1)) : dMax = Math.Max(dMax, Math.Max(x0, x1))
            End If
        Next
        Return dMax - dMin
    End Function

    ''' <summary>
    ''' The routine and error lines of the error messages the program showed.
    ''' </summary>
    Friend Shared Function Errors(ByVal drv As DialogAnswerer) As String
        Return String.Join(" | ", drv.Messages.SelectMany(Function(m) m.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)).Where(Function(l) l.StartsWith("Error")))
    End Function

    Friend Shared Sub ClickGalleryItem(ByVal gallery As DevExpress.XtraBars.Ribbon.GalleryControl, ByVal sCaption As String)
        Dim item = gallery.Gallery.Groups(0).Items.Cast(Of DevExpress.XtraBars.Ribbon.GalleryItem).First(Function(i) i.Caption = sCaption)
        gallery.Gallery.GetType().GetMethod("Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(gallery.Gallery, {item})
        Application.DoEvents()
    End Sub

    ' Each garment type's designer opens with its styles and a preview, a style and an option
    ' page can be picked, and Draft shows the garment screen with the pieces drafted into its CAD1.
    <Fact>
    Public Sub Designer_EachGarmentTypeDraftsOntoItsScreen()
        Install()
        Dim sDrafted As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              For Each sScreen In {"Slopers", "Shirts", "Jackets", "Jumpsuits", "Pants", "Accessories"}
                                  udtGlobal.InterfaceStyle = 0
                                  Home("btn" & sScreen)
                                  Dim designer As DorriVan.frmDesigner = Forms.frmDesigner
                                  Assert.True(designer.galleryStyle.Gallery.Groups(0).Items.Count > 1, sScreen)
                                  Assert.NotEmpty(Entities(designer.CAD1))
                                  If sScreen = "Shirts" Then
                                      ClickGalleryItem(designer.galleryStyle, "Raglan")
                                      Assert.Equal("Raglan", udtStyleText.UStyle)
                                      Click(designer.btnNext)
                                      Assert.NotEqual("Style", gsCurrentNav)
                                  End If
                                  Click(designer.btnDraft)
                                  Application.DoEvents()
                                  Dim screen As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.Name = "frm" & sScreen)
                                  Dim cad As CADEngine.NET.CADControl = CType(screen.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
                                  If Entities(cad).Count > 0 Then sDrafted.Add(sScreen)
                                  screen.Dispose()
                              Next
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
        Assert.Equal({"Slopers", "Shirts", "Jackets", "Jumpsuits", "Pants", "Accessories"}, sDrafted)
    End Sub

    ' Each fitting garment the designer offers is drafted on the sloper screen with the pieces
    ' of its preview.
    <Fact>
    Public Sub Designer_EachFittingGarmentDraftsItsPreviewOntoTheScreen()
        Install()
        Dim sDrafted As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              Home("btnSlopers")
                              Dim sFitting As String() = Forms.frmDesigner.galleryStyle.Gallery.Groups(0).Items.Cast(Of DevExpress.XtraBars.Ribbon.GalleryItem).Select(Function(i) i.Caption).ToArray()
                              For Each sStyle In sFitting
                                  udtGlobal.InterfaceStyle = 0
                                  Home("btnSlopers")
                                  ClickGalleryItem(Forms.frmDesigner.galleryStyle, sStyle)
                                  Dim cad As CADEngine.NET.CADControl = Forms.frmDesigner.CAD1
                                  Dim iLayers As Integer() = Entities(cad).Select(Function(h) cad.GetLayer(h)).Distinct().OrderBy(Function(l) l).ToArray()
                                  Click(Forms.frmDesigner.btnDraft)
                                  Application.DoEvents()
                                  Dim screen As CADEngine.NET.CADControl = Forms.frmSlopers.CAD1
                                  If iLayers.Length > 0 AndAlso iLayers.SequenceEqual(Entities(screen).Select(Function(h) screen.GetLayer(h)).Distinct().OrderBy(Function(l) l)) Then sDrafted.Add(sStyle)
                                  Forms.frmSlopers.Dispose()
                              Next
                              Assert.Equal({"Fitting Dress", "Fitting Skirt"}, sFitting.Intersect({"Fitting Dress", "Fitting Skirt"}))
                              Assert.Equal(sFitting, sDrafted)
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' On the garment screen the overlay toggles, the full screen shows the drafted pieces for
    ' editing (select all, delete), and Done goes back to the garment screen.
    <Fact>
    Public Sub GarmentScreen_OverlayFullScreenAndEditing()
        Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              Home("btnShirts")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                              Dim bOverlay As Boolean = udtGlobal.ShowSloper
                              Click(shirts.tbSloper)
                              Assert.Equal(Not bOverlay, udtGlobal.ShowSloper)
                              Assert.Equal(If(udtGlobal.ShowSloper, "Hide Overlay", "Show Overlay"), shirts.tbSloper.Caption)
                              Click(shirts.tbSloper)
                              Dim iPieces As Integer = Entities(shirts.CAD1).Count
                              Assert.True(iPieces > 0)
                              Click(shirts.tbFullScreen)
                              Application.DoEvents()
                              Dim full As DorriVan.frmFullScreen = Forms.frmFullScreen
                              Assert.Equal(iPieces, Entities(full.CADAll).Count)
                              full.btnSelectAll.PerformClick()
                              full.btnDelete.PerformClick()
                              Assert.Empty(Entities(full.CADAll))
                              full.btnDone.PerformClick()
                              Application.DoEvents()
                              Assert.False(gbFullScreenFlag)
                              Assert.True(Forms.frmShirts.Visible)
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' The wild styles gallery lists the saved wild styles by garment type; a style shows its
    ' record and sketches; Patterns opens it on its garment screen drafted.
    <Fact>
    Public Sub WildStyles_ListShowAndOpenAStyle()
        Install("")
        Dim sStyles As String = Path.Combine(SystemPath, "Databases", "PM8Styles.sdf")
        Sql(sStyles, "INSERT INTO StyleOptions (StyleName, GarmentType, Active, WildStyle, Description, UStyle) VALUES ('Wild_Raglan', 2, 1, 1, 'A raglan shirt', 7);" &
                     "INSERT INTO StyleText (StyleName, GarmentType, UStyle) VALUES ('Wild_Raglan', 2, 'Raglan');")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              Home("btnWildStyles")
                              Dim wild As DorriVan.frmWildStyles = Forms.frmWildStyles
                              Dim shirts = wild.navbarGarments.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).First(Function(g) g.Caption = "Shirts")
                              Assert.True(shirts.Visible)
                              ' Each group's caption gives its garment type, as a click on the group reads it.
                              For Each g As DevExpress.XtraNavBar.NavBarGroup In wild.navbarGarments.Groups
                                  Assert.Equal(CInt(g.Tag), GetGarmentTypeForWildStyles(g.Caption))
                              Next
                              Assert.Contains("Wild_Raglan", shirts.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Select(Function(l) CStr(l.Item.Tag)))
                              Assert.Contains("Wild_Raglan", File.ReadAllText(gsWildStylesHTML))
                              wild.GetStyleName("Wild_Raglan", 2)
                              Assert.Equal("Raglan", udtStyleText.UStyle)
                              Assert.Equal("A raglan shirt", wild.txtStyleDescription.Text)
                              Click(wild.btnPatterns)
                              Application.DoEvents()
                              Assert.NotEmpty(Entities(Forms.frmShirts.CAD1))
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' The wild styles shipped with the program are listed by garment type, and each one picked and
    ' opened with Patterns is drafted on its garment screen.
    <Fact>
    Public Sub WildStyles_ShippedStylesOpenDrafted()
        Install()
        Dim sDrafted As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              Home("btnWildStyles")
                              Dim styles = Forms.frmWildStyles.navbarGarments.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).SelectMany(
                                  Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Select(Function(l) Tuple.Create(CStr(l.Item.Tag), CInt(g.Tag)))).ToList()
                              Assert.True(styles.Select(Function(s) s.Item2).Distinct().Count() >= 2)
                              For Each s In styles
                                  Home("btnWildStyles")
                                  Forms.frmWildStyles.GetStyleName(s.Item1, s.Item2)
                                  Click(Forms.frmWildStyles.btnPatterns)
                                  Application.DoEvents()
                                  Dim screen As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.Visible AndAlso f.Name = GetFormNameForCreateStyle())
                                  If Entities(CType(screen.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)).Count > 0 Then sDrafted.Add(s.Item1)
                                  screen.Dispose()
                              Next
                              Assert.Equal(styles.Select(Function(s) s.Item1), sDrafted)
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' Next steps through each option page the style offers, loading that page's choices, up to
    ' the last one; Back returns along the same pages.
    <Fact>
    Public Sub Designer_NextAndBackStepThroughTheOptionPages()
        Install()
        Dim sPages As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              Home("btnPants")
                              Dim designer As DorriVan.frmDesigner = Forms.frmDesigner
                              Do While designer.btnNext.Enabled AndAlso sPages.Count < 20
                                  Click(designer.btnNext)
                                  sPages.Add(gsCurrentNav)
                                  Assert.Equal(gsCurrentNav, designer.galleryStyle.Gallery.Groups(0).Caption)
                              Loop
                              Click(designer.btnBack)
                              Assert.Equal(sPages(sPages.Count - 2), gsCurrentNav)
                              Click(designer.tbHome)
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
        Assert.Equal({"Waistline", "Dart Style", "Pant Leg Style", "Pant Length", "Number Front Waist Darts", "Number Back Waist Darts", "Closure", "Hemline", "Integrated Pocket"}, sPages)
    End Sub

    ' The accessory the designer preselects (the first tile) is drafted from its factory sizes, as
    ' a click on its tile drafts it.
    <Fact>
    Public Sub Designer_PreselectedAccessoryHasItsFactorySizes()
        Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              Home("btnAccessories")
                              Dim designer As DorriVan.frmDesigner = Forms.frmDesigner
                              Dim sTile As String = designer.galleryStyle.Gallery.GetCheckedItems()(0).Caption
                              Dim dPreselected As Double = PieceWidth(designer.CAD1, designer.CAD1.GetLayer(Entities(designer.CAD1)(0)))
                              ClickGalleryItem(designer.galleryStyle, sTile)
                              Assert.True(dPreselected > 1)
                              Assert.Equal(PieceWidth(designer.CAD1, designer.CAD1.GetLayer(Entities(designer.CAD1)(0))), dPreselected, 6)
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' An option button picked on a garment screen is kept in the style and drafts it again.
    <Fact>
    Public Sub GarmentScreen_OptionButtonRedrafts()
        Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              Home("btnShirts")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                              Dim dWidth As Double = PieceWidth(shirts.CAD1, 100)
                              PickOnScreen(shirts.optClosure5)
                              Assert.Equal(5, udtStyle.UClosure)
                              Assert.NotEqual(dWidth, PieceWidth(shirts.CAD1, 100))
                              shirts.Dispose()
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' Once the designer's Draft has set InterfaceStyle 1, a garment screen opens from the home screen
    ' without the designer: it lists its garment type's styles, drafts the first and fills its lists (the
    ' defaults screen's too); a style picked in the list is drafted.
    <Fact>
    Public Sub GarmentScreen_OpenedDirectly_ListsAndDraftsItsStyles()
        Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              udtGlobal.InterfaceStyle = 1
                              udtReminders.SaveFiles = False
                              Home("btnPants")
                              Dim pants As DorriVan.frmPants = Forms.frmPants
                              Assert.Contains("Culottes", pants.lstMainStyles.Items.Cast(Of Object).Select(Function(i) i.ToString))
                              Assert.NotEmpty(Entities(pants.CAD1))
                              Assert.NotEqual(0, pants.cmbSeams.Items.Count)
                              Click(pants.tbDefaults)
                              Application.DoEvents()
                              Assert.NotEqual(0, Forms.frmDefaults.cmbSeams.Items.Count)
                              Forms.frmDefaults.Dispose()
                              Home("btnShirts")
                              Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                              Assert.Equal("Classic", shirts.lstMainStyles.SelectedItem.ToString)
                              shirts.lstMainStyles.SelectedIndex = shirts.lstMainStyles.FindStringExact("Hooded Wrap")
                              Assert.NotEmpty(Entities(shirts.CAD1, 116))
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' The full screen's Measure Lengths gives the length of a drafted seam outline (a polyline) picked
    ' on the drawing, not 0.
    <Fact>
    Public Sub FullScreen_MeasureLengthsOfASeamOutline()
        Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              Dim full As DorriVan.frmFullScreen = ShirtOnFullScreen()
                              Dim cad As CADEngine.NET.CADControl = full.CADAll
                              Dim h As Integer = Entities(cad).First(Function(e) cad.GetKind(e) = 19)
                              Dim x, y, dLength As Double
                              cad.GetPoint(h, 0, x, y)
                              cad.SelectObject(x, y)
                              Assert.Equal(1, cad.GetSelectionCount())
                              cad.EntityLength(h, dLength)
                              Assert.True(dLength > 0)
                              full.btnMeasureLengths.PerformClick()
                              Assert.Equal(Math.Round(dLength * udtGlobal.dUnits, 3) & " " & udtGlobal.sUnitsAbr, Main.sbShowMeas.Caption)
                              full.btnDone.PerformClick()
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' The full screen's Measure Distance shows the total of the segments measured one after the
    ' other, and Measure Angle the angle in degrees, where Measure Lengths shows its total.
    <Fact>
    Public Sub FullScreen_MeasureDistanceAndAngle()
        Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              StartOnChart()
                              Dim full As DorriVan.frmFullScreen = ShirtOnFullScreen()
                              full.btnMeasureDistance.PerformClick()
                              full.CADAll.SetXYPoint(0, 0)
                              full.CADAll.SetXYPoint(3, 0)
                              full.CADAll.SetXYPoint(3, 4)
                              Assert.Equal("7 in", Main.sbShowMeas.Caption)
                              full.btnMeasureAngle.PerformClick()
                              full.CADAll.SetXYPoint(0, 0)
                              full.CADAll.SetXYPoint(3, 0)
                              full.CADAll.SetXYPoint(3, 3)
                              Assert.Equal("45.00 deg", Main.sbShowMeas.Caption)
                              full.btnDone.PerformClick()
                              Assert.Equal("", Errors(drv))
                          End Using
                      End Sub)
    End Sub

End Class