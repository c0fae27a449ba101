Imports System.IO
Imports ZendaTia

''' <summary>
''' One test a job, each run from the editor's start (TestApp) through its menus' command ids,
''' its CAD click handler and its tool windows, on drawings made here.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this runs before every test.
    ''' Reset starts the editor on the first call only, then posts the clean-up to the UI thread.
    ''' The assembly turns off parallel runs, so only one test at a time works on the editor's
    ''' shared globals.
    ''' </summary>
    Public Sub New()
        TestApp.Reset()
    End Sub

    <Fact>
    Public Sub Start_OpensTheEditorInEvaluationMode()
        ' Every test body runs through Ui.Run because the forms and gActiveCAD belong to the UI
        ' thread. A failed Assert inside is caught there and thrown again on the test thread.
        Ui.Run(Sub()
                   Assert.True(F.frmPatterns.Visible)
                   ' Assert.Same checks identity, not equality. The drawing calls in the other
                   ' tests go through gActiveCAD, so this proves they reach the main form's own
                   ' CAD control.
                   Assert.Same(F.frmPatterns.CAD1, gActiveCAD)
                   ' Reset sets gbRetailMode to False before each test, and the title suffix
                   ' checked next follows from that.
                   Assert.False(gbRetailMode)
                   Assert.EndsWith(" - Evaluation", F.frmPatterns.Text)
                   Assert.Equal("Metropolis", udtGlobal.SkinName)
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_OpensTheStyleHandedOverWhenLicensed()
        Ui.Run(Sub()
                   gbRetailMode = True
                   ' A line from (0, 0) to (3, 4) is 5 long (3-4-5 triangle). That length is how
                   ' the reloaded style is recognised after the form is rebuilt.
                   gActiveCAD.AddLine(0, 0, 3, 4)
                   gActiveCAD.SaveLAS(sDir & "\Patterns\Blouse.las")
                   udtGlobal.OpenPE = True
                   udtGlobal.OpenStyleName = "Blouse"
                   udtGlobal.LastSavePath = sDir & "\Patterns"
                   ' A new main form, loaded as the program loads it at its start.
                   F.frmPatterns.Dispose()
                   ' Dispose leaves the default instance unusable, so My.Forms creates a fresh
                   ' form on this access. Show then runs its load again, with OpenPE and the style
                   ' name already set.
                   F.frmPatterns.Show()
                   ' Cleared once the new form is up, so the flag is not still set in the tests
                   ' that follow.
                   udtGlobal.OpenPE = False
                   Assert.Same(F.frmPatterns.CAD1, gActiveCAD)
                   ' Single fails if the style file was not loaded (no line) or if the old drawing
                   ' was kept as well as the loaded one.
                   Assert.Equal(5.0, LineLength(Entities(1).Single()), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub New_ClearsAChangedDrawingWhenConfirmed()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gbDrawingHasChanged = True
                   ' PerformClick does not return while a modal box is open. The box's own message
                   ' loop keeps the harness timer ticking on this thread, and within about 100 ms
                   ' the timer presses the queued btn1 (Yes) for the question the changed flag
                   ' brings up.
                   Ui.AnswerNextDialog("btn1")
                   F.frmPatterns.btnNew.PerformClick()
                   ' Kind 0 lists every kind, so an empty list means nothing at all is left in the
                   ' drawing.
                   Assert.Empty(Entities(0))
                   Assert.Equal("Drawing 1", gsDrawingName)
               End Sub)
    End Sub

    <Fact>
    Public Sub Save_WritesTheDrawingWhenLicensed()
        Ui.Run(Sub()
                   gbRetailMode = True
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   ' The Patterns folder already exists because Start creates Patterns/Symbols
                   ' beneath it. With a name and path set, Save has what it needs to write without
                   ' asking.
                   udtGlobal.CurrPath = sDir & "\Patterns\"
                   gsDrawingName = "Skirt.las"
                   F.frmPatterns.btnSave.PerformClick()
                   Assert.True(File.Exists(Path.Combine(sDir, "Patterns", "Skirt.las")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAs_WritesUnderTheTypedNameWhenLicensed()
        Ui.Run(Sub()
                   gbRetailMode = True
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   udtGlobal.LastSavePath = sDir & "\Patterns"
                   ' The system's save dialog: type a name in its file-name box and press Save.
                   Ui.WhenShown("DialogForm", Sub(f)
                                                  ' Only combo boxes that are still empty are kept,
                                                  ' and the last of them is taken as the file-name
                                                  ' box; a filled box would not be picked.
                                                  Dim boxes = f.Controls.OfType(Of ComboBox)().Where(Function(c) c.Text = "").ToList()
                                                  boxes.Last().Text = "Coat's pattern"
                                                  f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                              End Sub)
                   ' While the save window is modal, the tick that finds it posts the action with
                   ' BeginInvoke, so the action runs inside that window's message loop.
                   F.frmPatterns.btnSaveAs.PerformClick()
                   ' Spaces and apostrophes in the name become underscores.
                   Assert.Equal("Coat_s_pattern.las", gsDrawingName)
                   ' The extension is added to the typed name, and the file lands in LastSavePath.
                   Assert.True(File.Exists(Path.Combine(sDir, "Patterns", "Coat_s_pattern.las")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Open_LoadsThePickedDrawingWhenLicensed()
        Ui.Run(Sub()
                   gbRetailMode = True
                   ' This saves a 5-long line as Collar.las. The drawing is then cleared, so any
                   ' line seen afterwards can only have come from the file.
                   gActiveCAD.AddLine(0, 0, 3, 4)
                   gActiveCAD.SaveLAS(sDir & "\Patterns\Collar.las")
                   gActiveCAD.ClearDrawing()
                   ' LastOpenPath decides which folder's files frmOpen lists.
                   udtGlobal.LastOpenPath = sDir & "\Patterns"
                   Ui.WhenShown("frmOpen", Sub(f)
                                               Dim lst As ListBox = CType(f.Controls("lstFiles"), ListBox)
                                               ' Setting SelectedItem by string selects only when
                                               ' the list holds that exact text, here the file name
                                               ' with its extension.
                                               lst.SelectedItem = "Collar.las"
                                               CType(f.Controls("btnOpen"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                                           End Sub)
                   F.frmPatterns.btnOpen.PerformClick()
                   Assert.Equal("Collar.las", gsDrawingName)
                   Dim lines = Entities(1)
                   Assert.Single(lines)
                   Assert.Equal(5.0, LineLength(lines(0)), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub Merge_AddsThePickedDrawingBesideTheCurrentOneWhenLicensed()
        Ui.Run(Sub()
                   gbRetailMode = True
                   gActiveCAD.AddLine(0, 0, 3, 4)
                   ' The file is written as DXF, so Merge reads a second file format as well as
                   ' LAS.
                   gActiveCAD.SaveDXF(sDir & "\Patterns\Pocket.dxf")
                   gActiveCAD.ClearDrawing()
                   ' This 1-long line stays in the drawing. After the merge there must be two
                   ' lines, and one of them must be the 5-long line from the file.
                   gActiveCAD.AddLine(0, 0, 1, 0)
                   udtGlobal.LastOpenPath = sDir & "\Patterns"
                   Ui.WhenShown("frmOpen", Sub(f)
                                               CType(f.Controls("lstFiles"), ListBox).SelectedItem = "Pocket.dxf"
                                               CType(f.Controls("btnOpen"), IButtonControl).PerformClick()
                                           End Sub)
                   F.frmPatterns.btnMerge.PerformClick()
                   Assert.Equal(2, Entities(1).Count)
                   Assert.Contains(Entities(1), Function(h) Math.Abs(LineLength(h) - 5) < 0.000001)
               End Sub)
    End Sub

    <Fact>
    Public Sub RecentFiles_ReopenTheLastOpenedDrawing()
        Ui.Run(Sub()
                   gbRetailMode = True
                   gActiveCAD.AddLine(0, 0, 6, 8)
                   ' A 6-by-8 line is 10 long, which tells Yoke.las apart from the 5-long lines
                   ' used in the other tests.
                   gActiveCAD.SaveLAS(sDir & "\Patterns\Yoke.las")
                   udtGlobal.LastOpenPath = sDir & "\Patterns"
                   Ui.WhenShown("frmOpen", Sub(f)
                                               CType(f.Controls("lstFiles"), ListBox).SelectedItem = "Yoke.las"
                                               CType(f.Controls("btnOpen"), IButtonControl).PerformClick()
                                           End Sub)
                   ' The first open goes through the file list, which is what puts Yoke.las into
                   ' the recent list.
                   F.frmPatterns.btnOpen.PerformClick()
                   gActiveCAD.ClearDrawing()
                   ' No shown code writes anything into Examples. A successful open can therefore
                   ' only come from the recent list.
                   udtGlobal.LastOpenPath = sDir & "\Examples"
                   Ui.WhenShown("frmOpen", Sub(f)
                                               Dim lst As ListBox = CType(f.Controls("lstRecent"), ListBox)
                                               ' The test takes the last entry of lstRecent as the
                                               ' drawing opened just before.
                                               lst.SelectedIndex = lst.Items.Count - 1
                                               CType(f.Controls("btnOpen"), IButtonControl).PerformClick()
                                           End Sub)
                   F.frmPatterns.btnOpen.PerformClick()
                   Assert.Equal("Yoke.las", gsDrawingName)
                   Assert.Equal(10.0, LineLength(Entities(1).Single()), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub Print_WritesItsHelpAndKeepsACopyForReprintWhenLicensed()
        ' This local is set by the WhenShown action on the UI thread and read on the test thread
        ' after Ui.Run returns.
        Dim bPrintShown As Boolean
        Ui.Run(Sub()
                   gbRetailMode = True
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gsDrawingName = "Cuff.las"
                   ' btn1 answers with Yes the box that shows before printing. The harness keeps
                   ' only one queued answer, and the tick clears it once used.
                   Ui.AnswerNextDialog("btn1")
                   Ui.WhenShown("PrintForm", Sub(f)
                                                 bPrintShown = True
                                                 f.Close()
                                             End Sub)
                   F.frmPatterns.btnPrint.PerformClick()
               End Sub)
        Assert.True(bPrintShown)
        ' The help page goes to gsPrintHelpHTML, which Start set to Contents\HTML\PMPrintHelp.htm.
        ' The reprint copy keeps the drawing name Cuff.las.
        Assert.True(File.Exists(Path.Combine(sDir, "Contents", "HTML", "PMPrintHelp.htm")))
        Assert.True(File.Exists(Path.Combine(sDir, "Contents", "Reprints", "PE", "Cuff.las")))
    End Sub

    <Fact>
    Public Sub Reprint_PrintsThePickedCopyAgainWhenLicensed()
        Dim bPrintShown As Boolean
        Ui.Run(Sub()
                   gbRetailMode = True
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   ' This puts a drawing straight into the reprint folder that Start set up
                   ' (gsReprintsPath), so frmReprint has something to list.
                   gActiveCAD.SaveLAS(sDir & "\Contents\Reprints\PE\Sleeve.las")
                   ' Marks are turned off here and asserted on at the end. The test therefore
                   ' checks that marks are on again after a reprint.
                   udtPrint.PrintMarks = False
                   Ui.AnswerNextDialog("btn1")
                   Ui.WhenShown("frmReprint", Sub(f)
                                                  CType(f.Controls("lstFiles"), ListBox).SelectedItem = "Sleeve.las"
                                                  ' The harness has a single WhenShown slot, and a
                                                  ' tick clears it when it matches. The print form's
                                                  ' action can only be queued once frmReprint's action
                                                  ' is running, just before its button opens the print
                                                  ' form.
                                                  Ui.WhenShown("PrintForm", Sub(p)
                                                                                bPrintShown = True
                                                                                p.Close()
                                                                            End Sub)
                                                  CType(f.Controls("btnReprint"), IButtonControl).PerformClick()
                                              End Sub)
                   F.frmPatterns.btnReprint.PerformClick()
               End Sub)
        Assert.True(bPrintShown)
        Assert.True(udtPrint.PrintMarks)
    End Sub

    <Fact>
    Public Sub Exit_CancelledKeepsTheChangedDrawingOpen()
        Ui.Run(Sub()
                   gbRetailMode = True
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gbDrawingHasChanged = True
                   ' btn3 is Cancel in the harness's table. Cancelling the question must leave
                   ' gbCancelExit set, the form visible and the line still there.
                   Ui.AnswerNextDialog("btn3")
                   F.frmPatterns.btnExit.PerformClick()
                   Assert.True(gbCancelExit)
                   Assert.True(F.frmPatterns.Visible)
                   Assert.Single(Entities(1))
                   ' Cleared by hand, so the second gbCancelExit assert can only pass if the
                   ' second exit sets it again.
                   gbCancelExit = False
                   ' "Drawing 1" is the name a new drawing gets (see the New test), so saving
                   ' needs the save window to get a file name.
                   gsDrawingName = "Drawing 1"
                   udtGlobal.LastSavePath = sDir & "\Patterns"
                   ' Save is answered, then the save dialog is cancelled.
                   Ui.AnswerNextDialog("btn1")
                   Ui.WhenShown("DialogForm", Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick())
                   F.frmPatterns.btnExit.PerformClick()
                   Assert.True(gbCancelExit)
                   Assert.True(F.frmPatterns.Visible)
                   Assert.Single(Entities(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub TapeMeasure_ShowsInchesAndCentimetres()
        Ui.Run(Sub()
                   F.frmPatterns.btnTapeMeasure.PerformClick()
                   ' The labels are read right after Text is set, with no button press, so they
                   ' must update from the text box's change. Worked numbers: 10 in × 2.54 = 25.40
                   ' cm, shown with two decimals; inches are shown with three.
                   F.frmTapeMeas.txtValue.Text = "10"
                   Assert.Equal("10.000 in", F.frmTapeMeas.lblInches.Text)
                   Assert.Equal("25.40 cm", F.frmTapeMeas.lblCentimetres.Text)
                   F.frmTapeMeas.btnClose.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Segment_SplitsTheSelectedLine()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 8, 0)
                   ' Segment works on the selection, so the line is selected before the button is
                   ' pressed.
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnSegment.PerformClick()
                   Assert.True(F.frmDocker.fraSG.Visible)
                   F.frmDocker.txtSG.Text = "4"
                   F.frmDocker.cmdSGApply.PerformClick()
                   Dim lines = Entities(1)
                   ' An 8-long line cut into 4 parts gives four lines of 8 / 4 = 2 each.
                   Assert.Equal(4, lines.Count)
                   Assert.All(lines, Sub(h) Assert.Equal(2.0, LineLength(h), 6))
               End Sub)
    End Sub

    <Fact>
    Public Sub SeamAllowance_TypedSLOpensItsPanelAndDrawsTheAllowance()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 8, 0)
                   gActiveCAD.AddLine(8, 0, 8, 6)
                   gActiveCAD.SelectAll()
                   ' SL typed in the drawing, as the command table names it (no menu item opens it).
                   Dim miKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   For Each c As Char In "sl"
                       miKeyPress.Invoke(gActiveCAD, {New KeyPressEventArgs(c)})
                   Next
                   Assert.True(F.frmDocker.fraSL.Visible)
                   F.frmDocker.txtSL.Text = "0.5"
                   F.frmDocker.cmdSLApply.PerformClick()
                   ' The assert only asks for more lines than the two drawn, so it holds however
                   ' many lines the allowance adds.
                   Assert.True(Entities(1).Count > 2)
               End Sub)
    End Sub

    <Fact>
    Public Sub SquareLine_DrawsAPerpendicularOfTheTypedLength()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 10, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnSquareLine.PerformClick()
                   ' CADMouseDown is called with drawing coordinates. Here it plays a click at (5,
                   ' 0), the middle of the line.
                   CADMouseDown(5, 0)
                   Assert.True(F.frmDocker.fraSQ.Visible)
                   F.frmDocker.txtSQ.Text = "3"
                   F.frmDocker.cmdSQApply.PerformClick()
                   Dim lines = Entities(1)
                   Assert.Equal(2, lines.Count)
                   Dim x0, y0, x1, y1 As Double
                   ' lines(1) is the second handle that First/Next return, which the test takes to
                   ' be the new perpendicular.
                   gActiveCAD.GetPoint(lines(1), 0, x0, y0)
                   gActiveCAD.GetPoint(lines(1), 1, x1, y1)
                   Assert.Equal(5.0, x1, 6)
                   ' Math.Abs lets the 3-long perpendicular go to either side of the line: its end
                   ' is (5, 3) or (5, -3).
                   Assert.Equal(3.0, Math.Abs(y1), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub Copy_MakesThePanelsNumberOfCopiesWithoutAskingAgain()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 4, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnCopy.PerformClick()
                   CADMouseDown(0, 0)
                   Assert.True(F.frmDocker.fraCO.Visible)
                   F.frmDocker.txtCO.Text = "2"
                   F.frmDocker.cmdCOApply.PerformClick()
                   ' After Apply, the two points are handed straight to the CAD control. One pair
                   ' of points gives both copies, with no second question: 1 original + 2 copies =
                   ' 3 lines.
                   gActiveCAD.SetXYPoint(0, 0)
                   gActiveCAD.SetXYPoint(0, 5)
                   Assert.Equal(3, Entities(1).Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub RotateByAngle_TurnsTheSelectionAboutTheClickedPoint()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 4, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnRotateAngle.PerformClick()
                   ' The click at (0, 0) is the fixed point the selection turns about.
                   CADMouseDown(0, 0)
                   Assert.True(F.frmDocker.fraRA.Visible)
                   F.frmDocker.cmdRA1.PerformClick()
                   Dim x1, y1 As Double
                   gActiveCAD.GetPoint(Entities(1)(0), 1, x1, y1)
                   Assert.Equal(0.0, x1, 6)
                   ' The end point (4, 0) lands on (0, 4) or (0, -4), a quarter turn in either
                   ' direction about the click.
                   Assert.Equal(4.0, Math.Abs(y1), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub RotateByUnits_MovesThePickedPointByTheTypedDistance()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnRotateUnits.PerformClick()
                   CADMouseDown(0, 0)
                   ' The first click gives the centre (0, 0) and the second picks the point (5, 0)
                   ' that is to move.
                   CADMouseDown(5, 0)
                   Assert.True(F.frmDocker.fraRU.Visible)
                   F.frmDocker.txtRU.Text = "5"
                   F.frmDocker.optRU0.Checked = True
                   F.frmDocker.cmdRUApply.PerformClick()
                   ' The end point moves 5 in a straight line on its circle of radius 5.
                   Dim x1, y1 As Double
                   gActiveCAD.GetPoint(Entities(1)(0), 1, x1, y1)
                   ' A move of 5 along a straight line (a chord) on a circle of radius 5 is a 60°
                   ' turn, since 2·5·sin(30°) = 5. The end goes from (5, 0) to about (2.5,
                   ' ±4.330). Both distances below are then 5.
                   Assert.Equal(5.0, Math.Sqrt((x1 - 5) ^ 2 + y1 ^ 2), 6)
                   Assert.Equal(5.0, Math.Sqrt(x1 ^ 2 + y1 ^ 2), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub Scale_GrowsTheSelectionByThePercentage()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 10, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnScale.PerformClick()
                   Assert.True(F.frmDocker.fraSZ.Visible)
                   F.frmDocker.txtSZ0.Text = "10"
                   F.frmDocker.txtSZ1.Text = "10"
                   F.frmDocker.cmdSZ2.PerformClick()
                   Assert.Equal(11.0, LineLength(Entities(1)(0)), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub LocatePoints_PutsAPointAtTheTypedDistance()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 10, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnLocatePt.PerformClick()
                   ' The click at the line's start (0, 0) is where the distance is measured from.
                   ' The point at 2.5 along the line is therefore (2.5, 0).
                   CADMouseDown(0, 0)
                   Assert.True(F.frmDocker.fraLP.Visible)
                   F.frmDocker.txtLP0.Text = "2.5"
                   F.frmDocker.cmdLP0Apply.PerformClick()
                   Dim x, y As Double
                   ' Kind 2 lists points. Single also proves that exactly one point was added.
                   gActiveCAD.GetPoint(Entities(2).Single(), 0, x, y)
                   Assert.Equal(2.5, x, 6)
                   Assert.Equal(0.0, y, 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub Grid_DrawsOnTheGridLayer()
        Ui.Run(Sub()
                   F.frmPatterns.btnSetGrid.PerformClick()
                   Assert.True(F.frmDocker.fraGR.Visible)
                   F.frmDocker.txtGR0.Text = "1"
                   F.frmDocker.txtGR1.Text = "1"
                   F.frmDocker.txtGR2.Text = "2"
                   F.frmDocker.txtGR3.Text = "3"
                   F.frmDocker.cmdGRApply.PerformClick()
                   ' The check is only that layer 18 holds data after Apply. The grid's spacing
                   ' values are not checked.
                   Assert.True(gActiveCAD.GetLayerHasData(18))
               End Sub)
    End Sub

    <Fact>
    Public Sub Undo_ReturnsTheDrawingBeforeTheLastCommand()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 8, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnSegment.PerformClick()
                   F.frmDocker.txtSG.Text = "2"
                   ' Cutting the 8-long line in 2 gives two lines. One Undo must bring back the
                   ' single uncut line.
                   F.frmDocker.cmdSGApply.PerformClick()
                   Assert.Equal(2, Entities(1).Count)
                   F.frmPatterns.btnUndo.PerformClick()
                   Assert.Single(Entities(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub Undo_WithTheOffsetPanelOpenTakesTheOffsetBackAtOnce()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 8, 0)
                   F.frmPatterns.btnOffset.PerformClick()
                   F.frmDocker.txtOF.Text = "0.75"
                   F.frmDocker.cmdOFApply.PerformClick()
                   ' The two points given straight to the control finish the offset and add the
                   ' second line, while the panel stays open.
                   gActiveCAD.SetXYPoint(4, 0)
                   gActiveCAD.SetXYPoint(4, 1)
                   Assert.Equal(2, Entities(1).Count)
                   ' This confirms the docker is still showing when Undo is pressed. That is the
                   ' case the test name is about.
                   Assert.True(gbShowDocker)
                   F.frmPatterns.btnUndo.PerformClick()
                   Assert.Single(Entities(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub SlashAndSpread_MovesThePickedObjects()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(5, 0, 5, 10)
                   gActiveCAD.AddLine(20, 0, 24, 0)
                   F.frmPatterns.btnSlashSpread.PerformClick()
                   ' The click at (5, 5) falls on the vertical line from (5, 0) to (5, 10).
                   CADMouseDown(5, 5)
                   Assert.True(F.frmDocker.fraSE.Visible)
                   F.frmDocker.cmdSE0.PerformClick()
                   F.frmDocker.cmdSEApply.PerformClick()
                   Assert.True(F.frmDocker.fraSS.Visible)
                   F.frmDocker.txtSS.Text = "2"
                   F.frmDocker.optSS1.Checked = True
                   F.frmDocker.cmdSSApply.PerformClick()
                   Dim x0, y0 As Double
                   ' Last takes the handle listed last. That is the line that started at (20, 0),
                   ' and a spread of 2 along x puts its start at 20 + 2 = 22.
                   gActiveCAD.GetPoint(Entities(1).Last(), 0, x0, y0)
                   Assert.Equal(22.0, x0, 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub DartTransfer_TurnsTheSelectionByTheDartAngle()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 0, 10)
                   gActiveCAD.AddLine(20, 0, 24, 0)
                   F.frmPatterns.btnDartTransfer.PerformClick()
                   ' Four clicks on the points of the first line and the origin set up the dart
                   ' before the selection panel shows.
                   CADMouseDown(0, 5)
                   CADMouseDown(0, 0)
                   CADMouseDown(10, 0)
                   CADMouseDown(0, 10)
                   Assert.True(F.frmDocker.fraSE.Visible)
                   F.frmDocker.cmdSE0.PerformClick()
                   F.frmDocker.cmdSEApply.PerformClick()
                   Assert.True(F.frmDocker.fraDT.Visible)
                   F.frmDocker.txtDT.Text = "100"
                   F.frmDocker.optDT0.Checked = True
                   F.frmDocker.cmdDTApply.PerformClick()
                   ' The far line turns a quarter turn about the dart point (0, 0).
                   Assert.Contains(Entities(1), Function(h)
                                                    Dim x0, y0 As Double
                                                    gActiveCAD.GetPoint(h, 0, x0, y0)
                                                    ' The start of the far line is 20 from (0, 0). After
                                                    ' a quarter turn it sits at (0, 20) or (0, -20), and
                                                    ' Math.Abs accepts either.
                                                    Return Math.Abs(x0) < 0.000001 AndAlso Math.Abs(Math.Abs(y0) - 20) < 0.000001
                                                End Function)
               End Sub)
    End Sub

    <Fact>
    Public Sub ObjectInformation_ListsTheSelectedLine()
        Dim sInfo As String = Nothing
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 3, 4)
                   gActiveCAD.SelectAll()
                   Ui.WhenShown("frmObjectInfo", Sub(f)
                                                     ' Find with True searches nested containers too, so
                                                     ' the text box is found even when it is not a direct
                                                     ' child of the form.
                                                     sInfo = f.Controls.Find("txtObjectInfo", True)(0).Text
                                                     f.Close()
                                                 End Sub)
                   F.frmPatterns.btnObjectInfo.PerformClick()
               End Sub)
        Assert.Contains("# 1", sInfo)
        ' The 3-4-5 line is 5 long, so its length shows as "5" in the listed information.
        Assert.Contains("5", sInfo)
    End Sub

    <Fact>
    Public Sub SelectByType_SelectsOnlyTheTickedKind()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gActiveCAD.AddCircle(10, 10, 11, 10)
                   F.frmPatterns.btnObjectSelect.PerformClick()
                   Dim dock = F.frmDockerOB
                   Assert.True(dock.fraBF.Visible)
                   ' Only the first box is ticked. The assert below expects it to select lines
                   ' (kind 1) and leave the circle out.
                   dock.chkBF0.Checked = True
                   dock.btnBFApply.PerformClick()
                   Assert.Equal(1, gActiveCAD.GetSelectionCount())
                   Dim h As Integer = -1
                   gActiveCAD.FirstSelected(h)
                   ' FirstSelected fills h with the handle of the one selected entity.
                   Assert.Equal(1, gActiveCAD.GetKind(h))
               End Sub)
    End Sub

    <Fact>
    Public Sub ObjectSettings_ApplySetsWidthAndStatusBar()
        Ui.Run(Sub()
                   F.frmPatterns.btnObjectSettings.PerformClick()
                   Assert.True(F.frmDockerOB.fraOP.Visible)
                   F.frmDockerOB.btnWidth2.Checked = True
                   F.frmDockerOB.btnOPApply.PerformClick()
                   Assert.Equal(2, udtObj.Width)
                   ' EditValue is an Object, so CInt turns it into a number before comparing it
                   ' with 2.
                   Assert.Equal(2, CInt(F.frmPatterns.sbcboWidth.EditValue))
                   ' Created being False shows that Apply also closed and disposed the docker.
                   Assert.False(F.frmDockerOB.Created)
                   ' Reset keeps that width for new lines.
                   F.frmPatterns.btnObjectSettings.PerformClick()
                   Ui.AnswerNextDialog("btn1")
                   ' btn1 answers Yes to the box that Reset shows.
                   F.frmDockerOB.btnOPReset.PerformClick()
                   gActiveCAD.AddLine(0, 0, 1, 1)
                   ' The filter's last argument carries the width being checked, 2 here. It is
                   ' only switched on around SelectAll, so a count of 1 means the new line has
                   ' that width.
                   gActiveCAD.SetSelectionFilter(1, -1, -1, -1, 2)
                   gActiveCAD.SetSelectionFilterActive(True)
                   gActiveCAD.SelectAll()
                   gActiveCAD.SetSelectionFilterActive(False)
                   Assert.Equal(1, gActiveCAD.GetSelectionCount())
               End Sub)
    End Sub

    <Fact>
    Public Sub TraceMode_TypedTurnsTheTraceSettingsOnAndGivesTheUsersBack()
        Ui.Run(Sub()
                   ' Width 1 is set first, so the final check can look for the user's width after
                   ' tracing.
                   F.frmPatterns.sbcboWidth.EditValue = 1
                   Dim colBefore As Color = udtObj.Color
                   Dim iLayer As Integer = udtObj.Layer
                   Dim miKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' TR typed in the drawing, the Trace Mode item's shortcut.
                   Dim TypeTR As Action = Sub()
                                              For Each c As Char In "tr"
                                                  miKeyPress.Invoke(gActiveCAD, {New KeyPressEventArgs(c)})
                                              Next
                                          End Sub
                   ' With no image to trace it says so and leaves the object settings as they were.
                   Ui.AnswerNextDialog("btn0")
                   ' With no image on the drawing, the box is answered with btn0 (OK), and chkTR
                   ' must stay unticked.
                   TypeTR()
                   Assert.False(F.frmPatterns.chkTR.Checked)
                   Assert.Equal(colBefore, CType(F.frmPatterns.sbColorEdit.EditValue, Color))
                   Assert.Equal(iLayer, udtObj.Layer)
                   ' With an image on layer 89 new lines are magenta while tracing.
                   Dim sPng As String = Path.Combine(sDir, "Trace.png")
                   ' A blank 10×10 PNG is enough. The test needs an image entity, not any picture.
                   Using bmp As New Bitmap(10, 10)
                       bmp.Save(sPng, Imaging.ImageFormat.Png)
                   End Using
                   gActiveCAD.SetLayer(-1, 89)
                   gActiveCAD.AddBitmapEntity(sPng)
                   ' The user's layer is set back, so only the image sits on layer 89.
                   gActiveCAD.SetLayer(-1, iLayer)
                   TypeTR()
                   Assert.True(F.frmPatterns.chkTR.Checked)
                   Assert.Equal(Color.Magenta, CType(F.frmPatterns.sbColorEdit.EditValue, Color))
                   gActiveCAD.AddLine(0, 0, 1, 1)
                   Dim r, g, b As Integer
                   gActiveCAD.GetColorRGB(Entities(1).Single(), r, g, b)
                   ' Both colours go through ToArgb with alpha 255, because FromArgb(r, g, b)
                   ' always makes an opaque colour.
                   Assert.Equal(Color.Magenta.ToArgb(), Color.FromArgb(r, g, b).ToArgb())
                   ' Off again (keeping the image), the user's colour and layer are back.
                   Ui.AnswerNextDialog("btn2")
                   TypeTR()
                   Assert.False(F.frmPatterns.chkTR.Checked)
                   Assert.Equal(colBefore, CType(F.frmPatterns.sbColorEdit.EditValue, Color))
                   Assert.Equal(iLayer, udtObj.Layer)
                   ' New lines take the user's width again.
                   gActiveCAD.AddLine(0, 1, 1, 2)
                   ' Width 1 here is the one set at the top of the test.
                   gActiveCAD.SetSelectionFilter(1, -1, -1, -1, 1)
                   gActiveCAD.SetSelectionFilterActive(True)
                   gActiveCAD.SelectAll()
                   gActiveCAD.SetSelectionFilterActive(False)
                   Assert.Equal(1, gActiveCAD.GetSelectionCount())
               End Sub)
    End Sub

    <Fact>
    Public Sub UserStyles_SaveAddsTheStyleToBothLists()
        Ui.Run(Sub()
                   F.frmPatterns.btnStyles.PerformClick()
                   Assert.True(F.frmDockerOB.fraStyleTool.Visible)
                   F.frmDockerOB.txtSTName.Text = "Seam Line"
                   F.frmDockerOB.btnSTApply.PerformClick()
                   ' CheckForPEStyleRecord takes no argument, so the name is put into udtStyle
                   ' before the check.
                   udtStyle.Name = "Seam Line"
                   Assert.True(CheckForPEStyleRecord())
                   Assert.Contains("Seam Line", F.frmPatterns.ricboUserStyles.Items.Cast(Of Object).Select(Function(o) o.ToString()))
               End Sub)
    End Sub

    <Fact>
    Public Sub DecimalChart_ShowsSixteenths()
        Ui.Run(Sub()
                   F.frmPatterns.btnDecimalChart.PerformClick()
                   Assert.True(F.frmDockerMS.fraDC.Visible)
                   ' 1/16 in = 0.0625, so both texts must appear on the same chart.
                   Assert.Contains("1/16 in", F.frmDockerMS.lblDC.Text)
                   Assert.Contains("0.0625", F.frmDockerMS.lblDC.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Calculator_WorksOutTheExpression()
        Ui.Run(Sub()
                   F.frmPatterns.btnCalculator.PerformClick()
                   F.frmCalc.txtCalc.Text = "2*3.5+1"
                   F.frmCalc.btnEquals.PerformClick()
                   ' 2 × 3.5 + 1 = 8, shown with no decimals.
                   Assert.Equal("8", F.frmCalc.lblResult.Text)
                   F.frmCalc.btnClose.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Text_AddsTheTypedTextAtTheClickedPoint()
        Ui.Run(Sub()
                   F.frmPatterns.btnText.PerformClick()
                   ' With nothing selected, the Text button plus a click at (2, 3) opens the
                   ' editor for a new text there.
                   CADMouseDown(2, 3)
                   Assert.True(F.frmTextEditor.Visible)
                   F.frmTextEditor.txtText.Text = "Front"
                   F.frmTextEditor.btnOK.PerformClick()
                   ' Kind 7 lists texts. Single proves that exactly one text was added.
                   Dim h As Integer = Entities(7).Single()
                   Assert.Equal("Front", gActiveCAD.GetTextString(h))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeText_SetsTheHeightOfEverySelectedText()
        Ui.Run(Sub()
                   gActiveCAD.AddText(0, 0, "Front")
                   gActiveCAD.AddText(0, 3, "Back")
                   gActiveCAD.SelectAll()
                   ' With texts selected, the same Text button opens the change panel instead of
                   ' adding a text.
                   F.frmPatterns.btnText.PerformClick()
                   Assert.True(F.frmDocker.fraTEChange.Visible)
                   F.frmDocker.cboTEChangeHeight.Text = "1"
                   F.frmDocker.cmdTEApply.PerformClick()
                   Assert.All(Entities(7), Sub(h) Assert.Equal(1.0, gActiveCAD.GetTextHeight(h), 6))
               End Sub)
    End Sub

    <Fact>
    Public Sub EraseInvalid_RemovesTinyLines()
        Ui.Run(Sub()
                   ' A 0.05-long line is the tiny line the command removes. The 5-long line must
                   ' survive.
                   gActiveCAD.AddLine(0, 0, 0.05, 0)
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   ' btn0 (OK) closes the box the command shows. A queued answer is used once, so
                   ' it is queued again before the second run.
                   Ui.AnswerNextDialog("btn0")
                   F.frmPatterns.btnEraseInvalid.PerformClick()
                   Assert.Single(Entities(1))
                   ' A symbol centred on the origin has a size: it is not erased as empty.
                   Dim h As Integer
                   gActiveCAD.AddLine(-2, -1, 2, 1)
                   ' Last fills h with the handle of the line just added, so only that line is
                   ' selected for the symbol.
                   gActiveCAD.Last(h)
                   gActiveCAD.SetSelected(h, True)
                   gActiveCAD.SymbolCreateAutoRefPoint("Centred")
                   Ui.AnswerNextDialog("btn0")
                   F.frmPatterns.btnEraseInvalid.PerformClick()
                   ' Kind 14 lists symbols. The symbol spans (-2, -1) to (2, 1) around the origin
                   ' and must still be there.
                   Assert.Single(Entities(14))
               End Sub)
    End Sub

    <Theory>
    <InlineData("Custom Paper Sizes")>
    <InlineData("Offset")>
    <InlineData("Introduction")>
    Public Sub HelpArticle_WritesThePage(ByVal sArticle As String)
        Ui.Run(Sub()
                   ' CreateArticle writes to gsArticleHTML, which Start set to
                   ' Contents\HTML\article.htm.
                   CreateArticle(sArticle, False)
                   Dim sPage As String = File.ReadAllText(Path.Combine(sDir, "Contents", "HTML", "article.htm"))
                   Assert.Contains(sArticle, sPage)
               End Sub)
    End Sub

    <Fact>
    Public Sub TimedDialog_ClosesByItself()
        Ui.Run(Sub()
                   ' This checks that the box is not showing once the call returns with 200.
                   TimedDialog("User style has been saved.", 200)
                   Assert.False(F.frmTimedDialog.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Print_IsRefusedInEvaluationMode()
        ' This runs on the test thread before Ui.Run. File.Delete does not throw when the file is
        ' missing, so any page found later was written by this test.
        File.Delete(Path.Combine(sDir, "Contents", "HTML", "PMPrintHelp.htm"))
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   Ui.AnswerNextDialog("btn0")
                   F.frmPatterns.btnPrint.PerformClick()
                   Assert.False(File.Exists(Path.Combine(sDir, "Contents", "HTML", "PMPrintHelp.htm")))
                   ' glCurrUserTool at 0 shows that no print tool was left active after the
                   ' refusal.
                   Assert.Equal(0, glCurrUserTool)
               End Sub)
    End Sub

    <Fact>
    Public Sub PlaceSymbol_DrawsACircleSymbolAtTheClick()
        Ui.Run(Sub()
                   F.frmPatterns.btnPlaceSymbol.PerformClick()
                   Dim dock = F.frmDockerOB
                   Assert.True(dock.fraPS.Visible)
                   dock.cboYP.Text = "Circle"
                   dock.txtYPDiam.Text = "1"
                   dock.txtYPCopies.Text = "1"
                   ' Click raises OnClick through reflection, because this option control has no
                   ' PerformClick.
                   Click(dock.optYPDirection0)
                   dock.cmdYPApply.PerformClick()
                   CADMouseDown(3, 3)
                   ' Kind 0 lists every kind, so any entity counts as the placed symbol.
                   Assert.NotEmpty(Entities(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeObjectSettings_RecoloursTheSelection()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnChange.PerformClick()
                   Dim dock = F.frmDockerOB
                   Assert.True(dock.fraCH.Visible)
                   dock.chkCHColor.Checked = True
                   dock.cboCHColorEdit.Color = Color.Red
                   dock.btnCHApply.PerformClick()
                   Dim r, g, b As Integer
                   gActiveCAD.GetColorRGB(Entities(1)(0), r, g, b)
                   ' xUnit compares the two arrays item by item, so all three channels must match.
                   Assert.Equal({255, 0, 0}, {r, g, b})
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeObjectSettings_RecoloursASymbolAndTheLinesAfterIt()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gActiveCAD.SelectAll()
                   ' The line is made into the "Notch" symbol, which takes it out of the drawing's
                   ' own kind-1 list. That is why Single below finds only the second line.
                   gActiveCAD.SymbolCreateAutoRefPoint("Notch")
                   gActiveCAD.AddLine(0, 5, 5, 5)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnChange.PerformClick()
                   Dim dock = F.frmDockerOB
                   dock.chkCHColor.Checked = True
                   dock.cboCHColorEdit.Color = Color.Red
                   dock.btnCHApply.PerformClick()
                   Dim r, g, b As Integer
                   gActiveCAD.GetColorRGB(Entities(1).Single(), r, g, b)
                   Assert.Equal({255, 0, 0}, {r, g, b})
                   ' SetDefSection makes the lookups read the symbol's definition, where the first
                   ' line lives. SetEntitySection is called before the assert so the control is
                   ' back on the drawing.
                   gActiveCAD.SetDefSection("Notch")
                   gActiveCAD.GetColorRGB(Entities(1).Single(), r, g, b)
                   gActiveCAD.SetEntitySection()
                   Assert.Equal({255, 0, 0}, {r, g, b})
               End Sub)
    End Sub

    <Fact>
    Public Sub FlipHorizontal_MirrorsTheSelection()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 4, 2)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnFlipH.PerformClick()
                   Dim x0, y0 As Double
                   ' The start (0, 0) of the line from (0, 0) to (4, 2) is the point checked.
                   gActiveCAD.GetPoint(Entities(1)(0), 0, x0, y0)
                   ' Mirrored about the horizontal line through the middle of the selection (y = 1).
                   Assert.Equal(0.0, x0, 6)
                   Assert.Equal(2.0, y0, 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub CalculateAndScale_ScalesToTheNewLength()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 10, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnCalcScale.PerformClick()
                   F.frmCalcScale.txtCurrent.Text = "10"
                   ' Current 10 and wanted 12 give a factor of 12 / 10 = 1.2, so the 10-long line
                   ' becomes 12.
                   F.frmCalcScale.txtWanted.Text = "12"
                   F.frmCalcScale.btnScale.PerformClick()
                   Assert.Equal(12.0, LineLength(Entities(1)(0)), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub TouchEscape_ClosesTheDocker()
        Ui.Run(Sub()
                   F.frmPatterns.btnSetGrid.PerformClick()
                   Assert.True(F.frmDocker.Visible)
                   F.frmPatterns.btnEscape.PerformClick()
                   ' Created being False means Escape disposed the docker rather than only hiding
                   ' it.
                   Assert.False(F.frmDocker.Created)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpIndex_WritesTheTopicPage()
        Ui.Run(Sub()
                   ' GeneratePEHelpHTML writes to gsHelpHTML, which Start set to
                   ' Contents\HTML\PMHelp.htm.
                   GeneratePEHelpHTML("Align (AL)")
                   Dim sPage As String = File.ReadAllText(Path.Combine(sDir, "Contents", "HTML", "PMHelp.htm"))
                   Assert.Contains("Align", sPage)
               End Sub)
    End Sub


End Class
