''' <summary>
''' The drafting rules the designer and garment screens rest on: the pieces' sizes follow the
''' chart and the ease, the options the designer offers change the pieces as their names say, and
''' the pieces are drawn whole.
''' </summary>
Public Class DraftingRuleTests

    ''' <summary>
    ''' The widths of the classic shirt's front (layer 100) and back (104) as the shirt designer
    ''' drafts them from the sample chart (loaded as the chart screen loads it) with this chest, then on the shirt screen once the chest
    ''' ease is raised by dMoreEase there.
    ''' </summary>
    Private Shared Function Widths(ByVal dChest As Double, ByVal dMoreEase As Double) As Double()
        Dim d(3) As Double
        DesignerJobTests.Install()
        Sql(ChartsDB, "UPDATE Charts SET ChestCir = " & dChest & ";")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Main.Show()
                              gsFirstName = "Sample" : gsLastName = "Measurements"
                              LoadMeasurementChart()
                              gsFormFlag = "frmWelcome"
                              SetInitialMeasurements()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home("btnShirts")
                              Dim cad As CADEngine.NET.CADControl = Forms.frmDesigner.CAD1
                              d(0) = DesignerJobTests.PieceWidth(cad, 100)
                              d(1) = DesignerJobTests.PieceWidth(cad, 104)
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                              Dim page As Control = shirts.cmbChestEase
                              Do Until TypeOf page Is DevExpress.XtraTab.XtraTabPage
                                  page = page.Parent
                              Loop
                              shirts.tabAll.SelectedTabPage = CType(page, DevExpress.XtraTab.XtraTabPage)
                              shirts.cmbChestEase.Focus()
                              shirts.cmbChestEase.EditValue = (udtSetting.ChestEase + dMoreEase).ToString
                              Application.DoEvents()
                              d(2) = DesignerJobTests.PieceWidth(shirts.CAD1, 100)
                              d(3) = DesignerJobTests.PieceWidth(shirts.CAD1, 104)
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        Return d
    End Function

    ' A larger chest gives a wider front and back, each by a quarter of the extra chest; more chest
    ' ease on the garment screen widens them the same way.
    <Fact>
    Public Sub PieceWidths_FollowChestAndEase()
        Dim d40() As Double = Widths(40, 4)
        Dim d48() As Double = Widths(48, 4)
        ' Front and back widths: with chest 48 against 40, and with four more inches of ease.
        Assert.Equal({2.0, 2.0, 1.0, 1.0}, {d48(0) - d40(0), d48(1) - d40(1), d40(2) - d40(0), d40(3) - d40(1)}.Select(Function(d) Math.Round(d, 2)))
    End Sub

    ' The designer's style names are the drafting engine's: the hooded wrap drafts its own front
    ' and its hood (layer 116), not the classic shirt.
    <Fact>
    Public Sub HoodedWrap_DraftsItsHood()
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home("btnShirts")
                              DesignerJobTests.ClickGalleryItem(Forms.frmDesigner.galleryStyle, "Hooded Wrap")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Assert.NotEmpty(DesignerJobTests.Entities(Forms.frmShirts.CAD1, 116))
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' The pants waistline drafts by the waist treatment the designer shows: Contoured (6) drafts the
    ' curved band on the waistband layer (135), not none. A Panel style, which hides the waistband,
    ' moves a waistline it hides to the full elastic waist (3) that it shows.
    <Fact>
    Public Sub PantsWaistline_DraftsByItsConstant()
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home("btnPants")
                              Click(Forms.frmDesigner.btnNext)
                              DesignerJobTests.ClickGalleryItem(Forms.frmDesigner.galleryStyle, "Contoured")
                              Assert.Equal(WaistContoured, udtStyle.LWaist)
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim cad As CADEngine.NET.CADControl = Forms.frmPants.CAD1
                              Assert.Contains(DesignerJobTests.Entities(cad, 135), Function(h) cad.GetKind(h) = 8)
                              Forms.frmPants.Dispose()
                              DesignerJobTests.Home("btnPants")
                              Click(Forms.frmDesigner.btnNext)
                              udtStyleText.LStyle = "Panel"
                              SetPantStylesVisible("Waistline")
                              Assert.Equal(WaistCasing, udtStyle.LWaist)
                              Assert.True(galleryStyle.Gallery.Groups(0).Items.Cast(Of DevExpress.XtraBars.Ribbon.GalleryItem).First(Function(i) CInt(i.Tag) = WaistCasing).Visible)
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ''' <summary>
    ''' The designer's option page sPage, reached with Next, and its item sItem picked.
    ''' </summary>
    Friend Shared Sub Pick(ByVal sPage As String, ByVal sItem As String)
        Do While gsCurrentNav <> sPage AndAlso Forms.frmDesigner.btnNext.Enabled
            Click(Forms.frmDesigner.btnNext)
        Loop
        DesignerJobTests.ClickGalleryItem(Forms.frmDesigner.galleryStyle, sItem)
    End Sub

    ''' <summary>
    ''' The number of entities on each layer of the pieces that the designer drafts for the home
    ''' screen button sButton with the options picked (page, item, ...): the garment screen's after
    ''' Draft; with bPreview, under -1, the lines of the sleeve drawing (Contents\Sleeve.las) that
    ''' the designer's pattern preview drafts.
    ''' </summary>
    Private Shared Function Drafted(ByVal sButton As String, ByVal bPreview As Boolean, ByVal ParamArray picks() As String) As Dictionary(Of Integer, Integer)
        Dim layers As New Dictionary(Of Integer, Integer)
        Dim Count = Sub(cad As CADEngine.NET.CADControl)
                        For Each h In DesignerJobTests.Entities(cad)
                            layers(cad.GetLayer(h)) = If(layers.ContainsKey(cad.GetLayer(h)), layers(cad.GetLayer(h)), 0) + 1
                        Next
                    End Sub
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer, tmr As New Windows.Forms.Timer With {.Interval = 50}
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home(sButton)
                              For i = 0 To picks.Length - 1 Step 2
                                  Pick(picks(i), picks(i + 1))
                              Next
                              If bPreview Then
                                  AddHandler tmr.Tick, Sub()
                                                           If Not Forms.frmPatternPreview.Visible Then Exit Sub
                                                           tmr.Stop()
                                                           layers(-1) = File.ReadAllLines(Path.Combine(SystemPath, "Contents", "Sleeve.las")).Length
                                                           Forms.frmPatternPreview.Close()
                                                       End Sub
                                  tmr.Start()
                                  Click(Forms.frmDesigner.btnPreview)
                              Else
                                  Click(Forms.frmDesigner.btnDraft)
                                  Application.DoEvents()
                                  Dim screen As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.Name = "frm" & sButton.Substring(3))
                                  Count(CType(screen.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl))
                              End If
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        Return layers
    End Function

    ' The front and back yokes the designer switches on, or the Yoked style, are drafted: the yoke
    ' pieces (131, 132) come with them and not without.
    <Fact>
    Public Sub Yokes_DraftTheirPieces()
        Dim plain = Drafted("btnShirts", False)
        Dim yoked = Drafted("btnShirts", False, "Yokes", "Front Yoke OFF", "Yokes", "Back Yoke OFF")
        Dim style = Drafted("btnShirts", False, "Style", "Yoked")
        Assert.Equal({False, False, True, True, True, True}, {plain.ContainsKey(131), plain.ContainsKey(132), yoked.ContainsKey(131), yoked.ContainsKey(132), style.ContainsKey(131), style.ContainsKey(132)})
    End Sub

    ' A sleeve style changes the sleeve that the pattern preview drafts: the mock two piece sleeve
    ' has its seam line marked where the set-in sleeve has none; a raglan sleeve on the classic
    ' shirt is cut with the body, as the raglan style's (120).
    <Fact>
    Public Sub SleeveStyle_ChangesTheSleeve()
        Dim setIn = Drafted("btnShirts", True, "Sleeve Style", "Set-In")
        Dim mock = Drafted("btnShirts", True, "Sleeve Style", "Mock Two Piece")
        Assert.True(mock(-1) > setIn(-1), setIn(-1) & " / " & mock(-1))
        Assert.True(Drafted("btnShirts", False, "Sleeve Style", "Raglan").ContainsKey(120))
    End Sub

    ' The sleeve length the designer offers sets the sleeve that the pattern preview drafts (its
    ' overarm length, as the dimensions table shows it), also with no fit defaults saved: a short
    ' sleeve is shorter than an elbow one, and that than a wrist one.
    <Fact>
    Public Sub SleeveLength_SetsTheSleeve()
        Dim d As New List(Of Double)
        For Each sLength In {"Short", "Elbow", "Wrist"}
            Drafted("btnShirts", True, "Sleeve Style", "Set-In", "Sleeve Length", sLength)
            d.Add(gdSleeveOverarmLength)
        Next
        Assert.True(d(0) < d(1) AndAlso d(1) < d(2), String.Join(" ", d))
    End Sub

    ' A short sleeve ends below the bicep line (Y 0 of the sleeve that the pattern preview drafts, as
    ' Sleeve.las holds it), its underarm seams running down from it, also with no fit defaults saved.
    <Fact>
    Public Sub ShortSleeve_EndsBelowTheBicep()
        Drafted("btnShirts", True, "Sleeve Style", "Set-In", "Sleeve Length", "Short")
        Dim dHem As Double = File.ReadAllLines(Path.Combine(SystemPath, "Contents", "Sleeve.las")).Where(Function(l) l.StartsWith("L" & vbTab & "110")).
            Min(Function(l) Math.Min(Val(l.Split(vbTab)(9)), Val(l.Split(vbTab)(11))))
        Assert.True(dHem < 0, dHem.ToString)
    End Sub

    ' A length picked on a garment screen sets the length as the designer's pick does, and the length box
    ' shows it: Short on the shirt screen gives a sleeve shorter than an elbow one; Capri on the pants
    ' screen raises the pants front's (108) hem by as much as the length box drops from full length.
    <Fact>
    Public Sub GarmentScreenLengthPicks_SetTheLength()
        Dim d As New List(Of Double)
        DraftAndCheck("btnShirts", Sub(cad)
                                       DesignerJobTests.PickOnScreen(Forms.frmShirts.optSlvLength1)
                                       d.Add(Val(Forms.frmShirts.cmbSleeveLength.Text))
                                   End Sub)
        DraftAndCheck("btnPants", Sub(cad)
                                      Dim dLow As Double = Span(cad, 108, 1, 8)(0)
                                      DesignerJobTests.PickOnScreen(Forms.frmPants.optPantLength4)
                                      d.Add(Span(cad, 108, 1, 8)(0) - dLow)
                                      d.Add(gdSideseam - Val(Forms.frmPants.cmbLength.Text))
                                  End Sub)
        Assert.True(d(0) > 0 AndAlso d(0) < gdShWrist / 2 AndAlso d(2) > 0 AndAlso Math.Abs(d(1) - d(2)) < 0.5, String.Join(" ", d))
    End Sub

    ' A new design takes its lengths from its own options: new Classic pants (length Pant) drafted after
    ' Knee pants hang lower (front 108) than those, and a Fitting Shirt's sleeve (110) drafted after Elbow
    ' was picked on the shirt screen is as long as before.
    <Fact>
    Public Sub NewDesign_TakesItsOwnLengths()
        Dim d As New List(Of Double)
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              For Each sLength In {"Knee", ""}
                                  DesignerJobTests.Home("btnPants")
                                  If sLength <> "" Then Pick("Pant Length", sLength)
                                  Click(Forms.frmDesigner.btnDraft)
                                  Application.DoEvents()
                                  d.Add(Span(Forms.frmPants.CAD1, 108, 1, 8)(0))
                                  Click(Forms.frmPants.tbHome)
                              Next
                              For Each sButton In {"btnSlopers", "btnShirts", "btnSlopers"}
                                  DesignerJobTests.Home(sButton)
                                  Click(Forms.frmDesigner.btnDraft)
                                  Application.DoEvents()
                                  If sButton = "btnShirts" Then DesignerJobTests.PickOnScreen(Forms.frmShirts.optSlvLength2) Else d.Add(Span(Forms.frmSlopers.CAD1, 110, 1, 8)(0))
                                  Click(If(sButton = "btnShirts", Forms.frmShirts.tbHome, Forms.frmSlopers.tbHome))
                              Next
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        Assert.True(d(1) < d(0) - 5 AndAlso Math.Abs(d(3) - d(2)) < 0.01, String.Join(" ", d))
    End Sub

    ' The fitting shirt's number of waist darts, as the fitting designer sets it, gives the front
    ' (100) and back (104) their darts.
    <Fact>
    Public Sub FittingShirt_WaistDartsFollowTheDesigner()
        Dim none = Drafted("btnSlopers", False, "Number Front Waist Darts", "None", "Number Back Waist Darts", "None")
        Dim two = Drafted("btnSlopers", False, "Number Front Waist Darts", "Two", "Number Back Waist Darts", "Two")
        Assert.Equal({True, True}, {two(100) > none(100), two(104) > none(104)})
    End Sub

    ' The fitting skirt's front (108) and back (112) and the fitting dress's front (100) hang from
    ' the waist past the hip, down to the fitting shell's length, and the skirt's seam allowance
    ' (kind 19) keeps within a mitred corner of its outline.
    <Fact>
    Public Sub FittingSkirtAndDress_HangPastTheHip()
        DraftAndCheck("btnSlopers", Sub(cad)
                                        For Each iLayer In {108, 112}
                                            Dim dLow As Double = Span(cad, iLayer, 1, 8)(0)
                                            Assert.True(dLow < -udtSetting.HipDepth - 1, iLayer & ": " & dLow)
                                            Assert.True(Span(cad, iLayer, 19)(0) > dLow - udtSetting.SeamAll * 5)
                                        Next
                                    End Sub, "Style", "Fitting Skirt")
        DraftAndCheck("btnSlopers", Sub(cad) Assert.True(Span(cad, 100, 1, 8)(0) < -udtSetting.HipDepth - 1), "Style", "Fitting Dress")
    End Sub

    ''' <summary>
    ''' The lowest and highest Y of the entities of the given kinds on a layer.
    ''' </summary>
    Friend Shared Function Span(ByVal cad As CADEngine.NET.CADControl, ByVal iLayer As Integer, ByVal ParamArray kinds() As Integer) As Double()
        Dim x0, y0, x1, y1 As Double
        Dim d() As Double = {Double.MaxValue, Double.MinValue}
        For Each h In DesignerJobTests.Entities(cad, iLayer).Where(Function(e) kinds.Contains(cad.GetKind(e)))
            If cad.GetEntityExtents(h, x0, y0, x1, y1) Then d = {Math.Min(d(0), Math.Min(y0, y1)), Math.Max(d(1), Math.Max(y0, y1))}
        Next
        Return d
    End Function

    ''' <summary>
    ''' The designer's pieces for the home screen button sButton after the styles picked (a style
    ''' name, or a page and its item), drafted onto the garment screen; check reads its drawing.
    ''' </summary>
    Friend Shared Sub DraftAndCheck(ByVal sButton As String, ByVal check As Action(Of CADEngine.NET.CADControl), ByVal ParamArray picks() As String)
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home(sButton)
                              For i = 0 To picks.Length - 1 Step 2
                                  If picks(i) = "Style" Then DesignerJobTests.ClickGalleryItem(Forms.frmDesigner.galleryStyle, picks(i + 1)) Else Pick(picks(i), picks(i + 1))
                              Next
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim screen As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.Name = "frm" & sButton.Substring(3))
                              check(CType(screen.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl))
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' The Seams list on the shirt screen drafts the pieces again with the allowance picked: 1 puts the
    ' back's (104) cutting line (kind 19) an inch out past its side seam, 0 leaves it none.
    <Fact>
    Public Sub SeamsList_DraftsThePiecesWithThePickedAllowance()
        Dim d As New List(Of Double)
        DraftAndCheck("btnShirts", Sub(cad)
                                       Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                                       shirts.tabAll.SelectedTabPage = CType(shirts.cmbSeams.Parent.Parent.Parent, DevExpress.XtraTab.XtraTabPage)
                                       For Each sSeams In {"1", "0"}
                                           shirts.cmbSeams.Focus()
                                           shirts.cmbSeams.EditValue = sSeams
                                           Application.DoEvents()
                                           d.Add(DesignerJobTests.PieceWidth(cad, 104))
                                           d.Add(DesignerJobTests.Entities(cad, 104).Where(Function(e) cad.GetKind(e) = 19).Count)
                                       Next
                                   End Sub, "Style", "Classic")
        Assert.Equal({1.0, 0.0}, {Math.Round(d(0) - d(2), 2), d(3)})
    End Sub

    ' The armscye princess side front (102) meets its armhole at an angle: its seam allowance
    ' (kind 19) rises no more than a mitred corner (five allowances) above the piece, not in a spike
    ' past the armhole. It starts its seam halfway down the armhole: an armhole an inch lower
    ' (Armhole list 1, not 0) lowers the seam's top half an inch, as it does the back's.
    <Fact>
    Public Sub ArmscyeGoredSideFront_SeamStaysAtTheArmhole()
        Dim d As New List(Of Double)
        DraftAndCheck("btnShirts", Sub(cad)
                                       Dim dRise As Double = Span(cad, 102, 19)(1) - Span(cad, 102, 1, 8)(1)
                                       Assert.True(dRise < udtSetting.SeamAll * 5, dRise.ToString)
                                       Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                                       shirts.tabAll.SelectedTabPage = CType(shirts.cmbArmhole.Parent.Parent.Parent, DevExpress.XtraTab.XtraTabPage)
                                       For Each sDrop In {"0", "1"}
                                           shirts.cmbArmhole.Focus()
                                           shirts.cmbArmhole.EditValue = sDrop
                                           Application.DoEvents()
                                           d.Add(Span(cad, 102, 1, 8)(1))
                                       Next
                                   End Sub, "Front Darts", "Armscye Gored")
        Assert.Equal(0.5, Math.Round(d(0) - d(1), 2))
    End Sub

    ' The action pleat back's armhole, which the sleeve cap is fitted to, sums its own upper and
    ' lower parts, not the upper part of the back drafted before it.
    <Fact>
    Public Sub ActionPleatBack_SumsItsOwnArmhole()
        DraftAndCheck("btnShirts", Sub(cad)
                                       gdBArmTop = 0
                                       ShirtActionPleatBack()
                                       Assert.Equal(gdBArmTop + gdBArmBot, gdBArmLength, 6)
                                   End Sub, "Back Darts", "Action Pleat")
    End Sub

    ' The princess jacket styles draft the princess seams their names give, front and back: the
    ' armscye princess has its side front (102) and side back (105), each within a mitred corner of
    ' its armhole, and its back (104) is shouldered from the back neck, narrower than half the body.
    <Fact>
    Public Sub ArmscyePrincessJacket_DraftsItsPanels()
        DraftAndCheck("btnJackets", Sub(cad)
                                        For Each iLayer In {102, 105}
                                            Assert.NotEmpty(DesignerJobTests.Entities(cad, iLayer))
                                            Dim dRise As Double = Span(cad, iLayer, 19)(1) - Span(cad, iLayer, 1, 8)(1)
                                            Assert.True(dRise < udtSetting.SeamAll * 5, iLayer & ": " & dRise)
                                        Next
                                        Assert.True(DesignerJobTests.PieceWidth(cad, 104) < gdBodyWidth / 2)
                                    End Sub, "Style", "Armscye Princess")
    End Sub

    ' The jumpsuit top (100) ends at the waist seam to the pants, also after a shirt style set a hip
    ' length.
    <Fact>
    Public Sub JumpsuitTop_EndsAtTheWaist()
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home("btnShirts")
                              DesignerJobTests.ClickGalleryItem(Forms.frmDesigner.galleryStyle, "Classic")
                              Assert.True(udtSetting.FinLength > 0)
                              Click(Forms.frmDesigner.tbHome)
                              DesignerJobTests.Home("btnJumpsuits")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Assert.Equal(0.0, Math.Round(Span(Forms.frmJumpsuits.CAD1, 100, 1, 8)(0), 2))
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' Shorts end below the crotch: the hem of the front (108) and back (112) lies below the back's
    ' crotch point (half an inch below the front's), so both legs run down from the crotch.
    <Fact>
    Public Sub Shorts_EndBelowTheCrotch()
        DraftAndCheck("btnPants", Sub(cad)
                                      For Each iLayer In {108, 112}
                                          Dim dHem As Double = Span(cad, iLayer, 1, 8)(0)
                                          Assert.True(dHem < -(gdCrotchDepth + udtSetting.CrotchEase + 0.5), iLayer & ": " & dHem)
                                      Next
                                  End Sub, "Pant Length", "Shorts")
    End Sub

    ''' <summary>
    ''' The front leg (108) on the pants screen: its hem's Y and width, the width across its knee (the
    ''' side and inseam lines that end at the hem) and its number of lines.
    ''' </summary>
    Private Shared Function Leg(ByVal cad As CADEngine.NET.CADControl) As Double()
        Dim x0, y0, x1, y1 As Double
        Dim lines = DesignerJobTests.Entities(cad, 108).Where(Function(h) cad.GetKind(h) = 1).Select(Function(h)
                                                                                                      cad.GetPoint(h, 0, x0, y0) : cad.GetPoint(h, 1, x1, y1)
                                                                                                      Return {x0, y0, x1, y1}
                                                                                                  End Function).ToList()
        Dim dHemY As Double = lines.Min(Function(p) Math.Min(p(1), p(3)))
        Dim hem = lines.First(Function(p) p(1) = dHemY AndAlso p(3) = dHemY)
        Dim knees = lines.Where(Function(p) (p(1) = dHemY) <> (p(3) = dHemY)).Select(Function(p) If(p(1) = dHemY, p(2), p(0))).ToList()
        Return {Math.Round(dHemY, 2), Math.Round(Math.Abs(hem(2) - hem(0)), 2), Math.Round(knees.Max() - knees.Min(), 2), lines.Count}
    End Function

    ' The leg cut picked on the pants screen shapes the leg from the knee down as its name says: the
    ' slim cut narrows to its hem, the straight leg keeps the knee's width, the chevron is seamed across
    ' below the knee, pedal pushers end higher than the full length pants, shorts higher still, below
    ' the crotch.
    <Fact>
    Public Sub LegCut_ShapesTheLeg()
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home("btnPants")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim pants As DorriVan.frmPants = Forms.frmPants
                              Dim legs As New List(Of Double())
                              For Each btn In {pants.optLegCut1, pants.optLegCut2, pants.optLegCut3, pants.optLegCut4, pants.optLegCut5}
                                  DesignerJobTests.PickOnScreen(btn)
                                  legs.Add(Leg(pants.CAD1))
                              Next
                              Dim sLegs As String = String.Join(" / ", legs.Select(Function(l) String.Join(" ", l)))
                              Assert.True(legs(0)(1) < legs(0)(2) AndAlso legs(1)(1) = legs(1)(2) AndAlso legs(2)(3) > legs(0)(3), sLegs)
                              Assert.True(legs(0)(0) < legs(3)(0) AndAlso legs(3)(0) < legs(4)(0) AndAlso legs(4)(0) < -(gdCrotchDepth + udtSetting.CrotchEase), sLegs)
                              pants.Dispose()
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' A gored flared back hangs by the centre back extension, not the centre front's: two more
    ' at the centre back lowers the back hem (104) by two.
    <Fact>
    Public Sub GoredFlaredBack_HangsByTheBackExtension()
        Reset()
        Dim dLow(1) As Double
        RunOnUiThread(Sub()
                          For i As Integer = 0 To 1
                              Using cad As New CADEngine.NET.CADControl
                                  gActiveCAD = cad
                                  gdBodyWidth = 10
                                  udtMeas.Cf = 16
                                  udtStyle = New NewStyle With {.HemShape = 1}
                                  udtSetting = New NewStyleSetting With {.FinLength = 20, .BTorsoDartPosition = 4, .CbExtension = 2 * i}
                                  GoredFlaredHemlineBack(New Point2d With {.X = -2, .Y = -8})
                                  dLow(i) = Span(cad, 104, 1, 3, 8, 19)(0)
                              End Using
                          Next
                      End Sub)
        Assert.Equal(2, dLow(0) - dLow(1), 3)
    End Sub

    ' The raglan sleeve (120), cut with the body, has a hem of its own and does not fold onto
    ' itself (no line of it shrinks to a point) when no sleeve length option has set its length and hem.
    <Fact>
    Public Sub RaglanSleeve_HasItsHem()
        DraftAndCheck("btnShirts", Sub(cad)
                                       Dim x0, y0, x1, y1 As Double
                                       For Each h In DesignerJobTests.Entities(cad, 120).Where(Function(e) cad.GetKind(e) = 1)
                                           cad.GetPoint(h, 0, x0, y0) : cad.GetPoint(h, 1, x1, y1)
                                           Assert.True(Math.Abs(x1 - x0) + Math.Abs(y1 - y0) > 0.01)
                                       Next
                                   End Sub, "Style", "Raglan")
    End Sub

End Class
