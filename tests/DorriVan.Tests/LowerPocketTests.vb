''' <summary>
''' The rule for the garment screens' lower pocket buttons.
''' </summary>
Public Class LowerPocketTests

    ' The pants screen's lower pocket buttons are captioned as the designer's Integrated Pocket data names
    ' their tags; Welt picked is stored with its name, and the printed patterns get the pocket bag (layer 159).
    ' The lower pocket height list, filled as the screen opens, holds each height once.
    <Fact>
    Public Sub LowerPocketButtons_AreCaptionedAndAPickIsDrafted()
        DesignerJobTests.Install()
        ' The designer database path is fixed here, outside the UI thread, because the caption
        ' query at the end reads it only after the screen work has finished.
        Dim sDesigner As String = Path.Combine(SystemPath, "Databases", "PM8Designer.sdf")
        Dim captions As New List(Of String)
        ' All form work runs on the UI thread; the captions are gathered there and compared
        ' afterwards, so a mismatch is reported only once the screens are closed.
        RunOnUiThread(Sub()
                          ' drv gathers the dialogs raised during the run; Errors(drv) must come
                          ' back empty before the block ends.
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              ' Both globals are set before Home and Draft, so the pants screen
                              ' opens under them.
                              udtGlobal.InterfaceStyle = 0 : udtReminders.SetFitDefaults = False
                              DesignerJobTests.Home("btnPants")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim pants As DorriVan.frmPants = Forms.frmPants
                              ' These eight indices are read in this order and paired one for one
                              ' with the query rows in tag order. The query must return exactly
                              ' eight rows, and the nth row must be the caption of the nth index
                              ' (row 1 for index 0, row 5 for index 6).
                              captions.AddRange({0, 1, 2, 3, 6, 7, 9, 10}.Select(Function(i) LPockets(i).Text))
                              Dim heights As List(Of Object) = pants.cmbLPocketHeight.Properties.Items.Cast(Of Object)().ToList()
                              ' Distinct equals Count only when no height repeats. For example,
                              ' items 1, 2, 2 give 2 against 3 and fail.
                              Assert.Equal(heights.Distinct().Count(), heights.Count)
                              ' Button 2 must store index 2 and the caption Welt as the style's
                              ' text.
                              DesignerJobTests.PickOnScreen(pants.optLPocket2)
                              Assert.Equal(2, udtStyle.LPocket)
                              Assert.Equal("Welt", udtStyleText.LPocket)
                              ' Print first asks for a style name. The name is filled in and OK
                              ' pressed, and DoEvents lets the print screen fill before CADAll is
                              ' read.
                              Click(pants.tbPrint)
                              Application.DoEvents()
                              Forms.frmStyleName.txtStyleName.Text = "PocketPants"
                              Forms.frmStyleName.btnOk.PerformClick()
                              Application.DoEvents()
                              Assert.NotEmpty(DesignerJobTests.Entities(Forms.frmPrint.CADAll, 159))
                              Forms.frmPrint.btnDone.PerformClick()
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        ' Sql joins rows with line feeds. Splitting with None keeps empty entries, so a blank
        ' caption still counts as a row and shifts nothing.
        Assert.Equal(Sql(sDesigner, "SELECT IntegratedPocket FROM PantsOptions WHERE IntegratedPocketTag IS NOT NULL ORDER BY IntegratedPocketTag;").Split({vbLf}, StringSplitOptions.None), captions)
    End Sub

    ' On the print screen the pocket bag (layer 159) of Classic pants with the Patch lower
    ' pocket, drafted from an own chart, lies clear of every other piece of the layout.
    <Fact>
    Public Sub PocketBag_LiesClearOfThePiecesOnThePrintLayout()
        ' The inserted chart row is active, and the test opens it by last name then first name.
        DesignerJobTests.Install("INSERT INTO Charts (FirstName, LastName, ChestCir, Cb, BWidth, NeckCir, WaistCir, HipCir, " &
            "CrotchLength, Bicep, Height, Weight, ChartActive) VALUES ('Al', 'Ross', 40, 16, 16, 15, 44, 52, 26, 12, 64, 200, 1);")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              ChartsJobTests.OpenSavedChart("Ross Al")
                              Click(ChartsJobTests.Measure.btnDone)
                              udtGlobal.InterfaceStyle = 0 : udtReminders.SetFitDefaults = False
                              DesignerJobTests.Home("btnPants")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              ' Button 1 is the Patch lower pocket named in the test's comment.
                              DesignerJobTests.PickOnScreen(Forms.frmPants.optLPocket1)
                              Click(Forms.frmPants.tbPrint)
                              Application.DoEvents()
                              Forms.frmStyleName.txtStyleName.Text = "PatchPants"
                              Forms.frmStyleName.btnOk.PerformClick()
                              Application.DoEvents()
                              Dim cad As CADEngine.NET.CADControl = Forms.frmPrint.CADAll
                              ' Box turns an entity handle into its extents rectangle, so the bag
                              ' and every other entity can be compared by bounding box.
                              Dim Box = Function(h As Integer)
                                            Dim x0, y0, x1, y1 As Double
                                            cad.GetEntityExtents(h, x0, y0, x1, y1)
                                            Return RectangleF.FromLTRB(x0, y0, x1, y1)
                                        End Function
                              ' Union folds all bag entities into one covering box. Aggregate
                              ' without a seed throws on an empty sequence, so the test also fails
                              ' when no bag is drawn.
                              Dim bag As RectangleF = DesignerJobTests.Entities(cad, 159).Select(Box).Aggregate(AddressOf RectangleF.Union)
                              ' The layers of overlapping entities are selected so a failure names
                              ' them. IntersectsWith is strict: a bag spanning 0 to 5 and a piece
                              ' starting at 5 pass, while a piece starting at 4.9 fails.
                              Assert.Empty(DesignerJobTests.Entities(cad).Where(Function(h) cad.GetLayer(h) <> 159 AndAlso bag.IntersectsWith(Box(h))).Select(Function(h) cad.GetLayer(h)))
                              Forms.frmPrint.btnDone.PerformClick()
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

    ' On the Classic shirt's screen Pocket 1 Patch with Pocket Width 1 6.5 and Pocket 5 a Round flap are stored
    ' with their list index and text, and the print layout gets Pocket 1 (layer 151) 6.5 wide inside its seam
    ' allowance and the flap (155) with rounded corners (arcs in the pocket drawing, Contents\Pocket.las).
    <Fact>
    Public Sub PocketLists_StoreThePickAndPrintThePieces()
        DraftingRuleTests.DraftAndCheck("btnShirts", Sub(cad)
                                                         Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                                                         udtReminders.SetFitDefaults = False
                                                         shirts.tabAll.SelectedTabPage = shirts.tabPockets
                                                         ' Each list is focused before its value is set, and
                                                         ' DoEvents lets the screen store that pick before
                                                         ' the next list changes.
                                                         For Each pick In {Tuple.Create(shirts.cmbPocket1, "Patch"), Tuple.Create(shirts.cmbPktWidth1, "6.5"), Tuple.Create(shirts.cmbPocket5, "Round")}
                                                             pick.Item1.Focus()
                                                             pick.Item1.EditValue = pick.Item2
                                                             Application.DoEvents()
                                                         Next
                                                         ' The index and text are joined, so Patch must be
                                                         ' stored as index 14 and Round as index 5.
                                                         Assert.Equal({"14 Patch", "5 Round"}, {udtStyle.Pocket1 & " " & udtStyleText.Pocket1, udtStyle.Pocket5 & " " & udtStyleText.Pocket5})
                                                         Click(shirts.tbPrint)
                                                         Application.DoEvents()
                                                         Forms.frmStyleName.txtStyleName.Text = "PocketShirt"
                                                         Forms.frmStyleName.btnOk.PerformClick()
                                                         Application.DoEvents()
                                                         Dim cadAll As CADEngine.NET.CADControl = Forms.frmPrint.CADAll
                                                         ' The seam allowance is added on both sides of
                                                         ' Pocket 1. With a SeamAll of 0.625, a width of 7.75
                                                         ' gives 7.75 − 1.25 = 6.5; rounding to two places
                                                         ' absorbs floating error.
                                                         Assert.Equal(6.5, Math.Round(DesignerJobTests.PieceWidth(cadAll, 151) - 2 * udtSetting.SeamAll, 2))
                                                         ' A rounded flap shows up as a line starting with A,
                                                         ' a tab and 155 in the pocket drawing file.
                                                         Assert.Contains(File.ReadAllLines(Path.Combine(SystemPath, "Contents", "Pocket.las")), Function(l) l.StartsWith("A" & vbTab & "155"))
                                                         Forms.frmPrint.btnDone.PerformClick()
                                                     End Sub, "Style", "Classic", "Sleeve Style", "Set-In")
    End Sub

End Class
