<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job, each through the program's own default forms and modules as a user meets them,
''' from the start-up that My.MyApplication runs.
''' </summary>
Public Class JobTests

    ' Start: no licence row, so the window opens in evaluation mode, and Open is refused there.
    <Fact>
    Public Sub Start_WithoutLicence_ShowsTheMainWindowInEvaluationMode()
        ' Every test starts with Reset and does its window work inside RunOnUiThread. The
        ' FormDriver is created inside that lambda because its timer raises Tick on the message
        ' loop of the thread that created it, which is the same loop that shows the program's
        ' modal windows.
        Reset()
        RunOnUiThread(Sub()
                          ' Disposing the driver at the end of the Using stops its timer, so a
                          ' later test never has its windows answered by this driver's leftover
                          ' steps or answers.
                          Using drv As New FormDriver
                              StartProgram()
                              Assert.True(Main.Visible)
                              Assert.False(gbRetailMode)
                              Assert.EndsWith(" - Evaluation", Main.Text)
                              ' The click returns only after any modal window it opens has been
                              ' answered, because the driver's timer keeps ticking inside that
                              ' window's own ShowDialog loop. Here the only window is a message
                              ' box.
                              Main.btnOpen.PerformClick()
                              ' Messages holds the text of every message box the driver answered,
                              ' in order, so an exact one-item array also shows that no other box
                              ' appeared.
                              Assert.Equal({"This program is running in evaluation mode.  A sample file has been provided."}, drv.Messages)
                              Assert.False(Application.OpenForms.OfType(Of ZalleTia.frmOpen)().Any())
                          End Using
                      End Sub)
    End Sub

    ' Start: 003/004 ask for a style through Settings (OpenYC, OpenStyleName, LastSavePath); the
    ' licensed program opens it at start and clears the request.
    <Fact>
    Public Sub Start_StyleRequested_OpensItAndClearsTheRequest()
        Reset()
        ' The style file goes under SystemPath\Patterns. That folder, not the file, is written as
        ' LastSavePath, and OpenStyleName carries the bare name, which the status bar later shows
        ' as "Blouse.las".
        Dim sFolder As String = Path.Combine(SystemPath, "Patterns")
        RunOnUiThread(Sub()
                          ' A separate CADControl builds and saves the file before the program
                          ' starts, so the main drawing is empty until start-up opens the style.
                          Using cad As New CADEngine.NET.CADControl
                              AddPiece(cad, 0, 10, 20, 8)
                              cad.SaveLAS(Path.Combine(sFolder, "Blouse.las"))
                          End Using
                          Sql(ChartsDB, "UPDATE Settings SET OpenYC = 1, OpenStyleName = 'Blouse', LastSavePath = '" & sFolder & "';")
                          ' LoadSettings runs after the UPDATE and before Main.Show, so the
                          ' settings in memory include the request written straight into the
                          ' database.
                          LoadSettings()
                          ' Retail mode is set by hand after LoadSettings and before the window is
                          ' shown; the evaluation-mode test shows the behaviour without it.
                          gbRetailMode = True
                          Using drv As New FormDriver
                              Main.Show()
                              ' A single entity is expected, of the same kind the grouping test
                              ' gets from joining lines, so the saved piece arrives whole.
                              Assert.Equal({14}, Entities(Main.CAD1).Select(Function(x) x.Kind))
                              Assert.Equal("Drawing Name: Blouse.las", Main.sbDrawingName.Caption)
                              ' An empty Messages list shows that the style opened at start with
                              ' no message box on the way.
                              Assert.Empty(drv.Messages)
                          End Using
                      End Sub)
        ' Sql returns the one row with its two columns joined by '|' and trimmed. Both flags must
        ' read False after start-up.
        Assert.Equal("False|False", Sql(ChartsDB, "SELECT OpenYC, IsLayout FROM Settings;"))
    End Sub

    ' New: after Yes the drawing and the layout are cleared.
    <Fact>
    Public Sub New_Confirmed_ClearsTheDrawingAndTheLayout()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The piece and gbLayoutSet are set directly, which gives New a
                              ' non-empty drawing and a set layout to clear.
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              gbLayoutSet = True
                              ' Nothing is queued, so the driver answers the confirmation box with
                              ' its default Yes.
                              Main.btnNew.PerformClick()
                              ' The expected text is read from the program's own resources rather
                              ' than written out here.
                              Assert.Equal({Global.ZalleTia.My.Resources.str1000}, drv.Messages)
                              Assert.True(Main.CAD1.IsDrawingEmpty)
                              Assert.False(gbLayoutSet)
                              Assert.Equal("", gsDrawingName)
                              Assert.Equal("Drawing Name: Drawing 1", Main.sbDrawingName.Caption)
                          End Using
                      End Sub)
    End Sub

    ' Open: a recent file is previewed in the open window and opened into the drawing; the recent
    ' list keeps its full path.
    <Fact>
    Public Sub Open_RecentFile_PreviewsAndOpensIt()
        Reset()
        ' This full path is put in the recent list, and the same value must still be in Recent1
        ' after opening, as the check at the end asserts.
        Dim sFile As String = Path.Combine(SystemPath, "Patterns", "Skirt.las")
        Dim iPreview As Integer = -1
        RunOnUiThread(Sub()
                          Using cad As New CADEngine.NET.CADControl
                              AddPiece(cad, 0, 10, 20, 8)
                              AddPiece(cad, 30, 10, 10, 8)
                              cad.SaveLAS(sFile)
                          End Using
                          ' Only the first recent slot is written, so index 0 in the open window's
                          ' list is expected to be this file.
                          Sql(ChartsDB, "UPDATE YCRecentFiles SET Recent1 = '" & sFile & "';")
                          Using drv As New FormDriver
                              StartProgram()
                              ' Retail mode is set after StartProgram, overriding whatever
                              ' start-up chose. Without it, Open is refused, as the
                              ' evaluation-mode test shows.
                              gbRetailMode = True
                              ' The step is queued before the click because the driver takes a
                              ' frmOpen step only when such a window is answered. It runs inside
                              ' that window's loop, so iPreview is already set when the main
                              ' window's click returns.
                              drv.OnForm(Of ZalleTia.frmOpen)(Sub(f)
                                                                  f.lstRecentFiles.SelectedIndex = 0
                                                                  ' The count is read from f.CAD1, the preview inside
                                                                  ' the open window, separate from the main drawing
                                                                  ' checked below. Both must hold the two saved
                                                                  ' pieces.
                                                                  iPreview = Entities(f.CAD1).Count
                                                                  f.btnOpen.PerformClick()
                                                              End Sub)
                              Main.btnOpen.PerformClick()
                              Assert.Equal(2, iPreview)
                              Assert.Equal(2, Entities(Main.CAD1).Count)
                              ' The drawing name is kept without its folder or its .las extension.
                              Assert.Equal("Skirt", gsDrawingName)
                          End Using
                      End Sub)
        ' These checks run after RunOnUiThread and read what the program stored. LastOpenPath must
        ' become the file's folder, SystemPath\Patterns.
        Assert.Equal(sFile, Sql(ChartsDB, "SELECT Recent1 FROM YCRecentFiles;"))
        Assert.Equal(Path.Combine(SystemPath, "Patterns"), Sql(ChartsDB, "SELECT LastOpenPath FROM Settings;"))
    End Sub

    ' Merge: the file picked is added beside the drawing.
    <Fact>
    Public Sub Merge_File_AddsItBesideTheDrawing()
        Reset()
        Dim sFile As String = Path.Combine(SystemPath, "Patterns", "Collar.las")
        RunOnUiThread(Sub()
                          Using cad As New CADEngine.NET.CADControl
                              AddPiece(cad, 0, 10, 10, 5)
                              cad.SaveLAS(sFile)
                          End Using
                          ' The file to merge goes into the recent list so that the frmOpen
                          ' window, reached here from Merge, can pick it at index 0.
                          Sql(ChartsDB, "UPDATE YCRecentFiles SET Recent1 = '" & sFile & "';")
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              ' One piece is already in the drawing, so a count of 2 after the
                              ' merge means the file's piece was added rather than replacing it.
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              Dim sCaption As String = ""
                              drv.OnForm(Of ZalleTia.frmOpen)(Sub(f)
                                                                  ' The caption is read inside the step while the
                                                                  ' window is open. "Merge" shows that the same open
                                                                  ' window is used, with its button relabelled.
                                                                  sCaption = f.btnOpen.Caption
                                                                  f.lstRecentFiles.SelectedIndex = 0
                                                                  f.btnOpen.PerformClick()
                                                              End Sub)
                              Main.btnMerge.PerformClick()
                              Assert.Equal("Merge", sCaption)
                              Assert.Equal(2, Entities(Main.CAD1).Count)
                          End Using
                      End Sub)
    End Sub

    ' Save As: the layout is written as Layouts\<name>.lyt with its thumbnail, and the name is kept.
    <Fact>
    Public Sub SaveAs_Name_WritesTheLayoutAndItsThumbnail()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              drv.OnForm(Of ZalleTia.frmSaveLayout)(Sub(f)
                                                                        f.txtLayoutName.Text = "Dress"
                                                                        f.btnSave.PerformClick()
                                                                    End Sub)
                              Main.btnSaveAs.PerformClick()
                              ' The status bar shows the typed name without the .lyt extension.
                              Assert.Equal("Drawing Name: Dress", Main.sbDrawingName.Caption)
                              ' The dialog hides itself before its work: its ShowDialog has ended and the main window takes input again.
                              Assert.True(Main.Enabled)
                          End Using
                      End Sub)
        ' One Save As must give three results: the .lyt file under Layouts, a PNG thumbnail of the
        ' same name under Layouts\Images, and the Config row's last-saved path, which is kept
        ' without an extension.
        Assert.True(File.Exists(Path.Combine(SystemPath, "Layouts", "Dress.lyt")))
        Assert.True(File.Exists(Path.Combine(SystemPath, "Layouts", "Images", "Dress.png")))
        Assert.Equal(SystemPath & "\Layouts\Dress", Sql(ChartsDB, "SELECT YCLastSavedFile1 FROM Config;"))
    End Sub

    ' Save: a layout opened from its .lyt file is written back over it.
    <Fact>
    Public Sub Save_OpenedLayout_OverwritesItsFile()
        Reset()
        Dim sFile As String = Path.Combine(SystemPath, "Layouts", "Coat.lyt")
        ' An empty file is created first, so a later LoadLAS success with exactly one entity can
        ' only come from the program writing over it.
        File.WriteAllText(sFile, "")
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              ' The name and folder are set as an opened layout would leave them:
                              ' the name keeps its .lyt extension and CurrPath ends in a
                              ' backslash.
                              gsDrawingName = "Coat.lyt"
                              udtGlobal.CurrPath = SystemPath & "\Layouts\"
                              Main.btnSave.PerformClick()
                              ' Save raises no message box on the way.
                              Assert.Empty(drv.Messages)
                          End Using
                          ' A fresh CADControl reads the file back, independent of the main
                          ' window's drawing.
                          Using cad As New CADEngine.NET.CADControl
                              Assert.True(cad.LoadLAS(sFile))
                              Assert.Single(Entities(cad))
                          End Using
                      End Sub)
    End Sub

    ' Exit: a changed drawing asks once whether to save; No closes the program.
    <Fact>
    Public Sub Exit_ChangedDrawing_AsksOnceAndCloses()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              ' The changed flag is set directly, and it is this flag that the
                              ' exit question depends on.
                              gbDrawingHasChanged = True
                              ' The single queued No answers the save question. A second box would
                              ' get the default Yes and would appear as a second entry in
                              ' Messages.
                              drv.Answers.Enqueue(MsgNo)
                              Main.btnExit.PerformClick()
                              ' DoEvents lets the window messages still pending after the click
                              ' run before Visible is read.
                              Application.DoEvents()
                              Assert.Equal({"Save drawing before closing?"}, drv.Messages)
                              Assert.False(Main.Visible)
                          End Using
                      End Sub)
    End Sub

    ' Layout setup: Apply draws the fabric rectangle (layer 48) and turns on the layout tools.
    <Fact>
    Public Sub Setup_Apply_DrawsTheFabricRectangleAndEnablesTheTools()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, 20, 20, 8)
                              ' The fourth argument, True, is passed only in this test. With it
                              ' the spread label reads Folded, while the layout-details test,
                              ' which omits it, stores Flat.
                              SetUpLayout(drv, 60, 72, True)
                              Assert.Empty(drv.Messages)
                              Assert.True(gbLayoutSet)
                              ' FWidth takes the 60 passed to SetUpLayout. Layer 48 must hold data
                              ' once Apply has drawn the fabric rectangle.
                              Assert.Equal(60, udtLayout.FWidth)
                              Assert.True(Main.CAD1.GetLayerHasData(48))
                              Assert.True(Main.btnCalculate.Enabled AndAlso Main.btnText.Enabled AndAlso Main.btnRotate.Enabled)
                              Assert.Equal("Spread Type: Folded", Main.lblSpreadType.Caption)
                          End Using
                      End Sub)
    End Sub

    ' Calculate: the fabric length becomes the right edge of the pieces placed on the fabric.
    <Fact>
    Public Sub Calculate_PlacedPieces_ShowsTheCurrentLength()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The first piece gives a right edge of 2 + 52 = 54 from its first
                              ' and third arguments, and the second gives 0 + 10 = 10. So the
                              ' length is 54 in, and 54 / 36 = 1.5 yds.
                              AddPiece(Main.CAD1, 2, -2, 52, 20)
                              AddPiece(Main.CAD1, 0, 40, 10, 10)
                              ' The fabric is 100 long, but the length shown is the 54 worked out
                              ' from the pieces.
                              SetUpLayout(drv, 60, 100)
                              Main.btnCalculate.PerformClick()
                              Assert.Equal(54, udtLayout.FLength)
                              Assert.Equal("Current Length: 54 in / 1.5 yds", Main.lblCurrLengthIns.Caption)
                          End Using
                      End Sub)
    End Sub

    ' Stripe/plaid setup: a stripe typed in is previewed on the setup's own drawing and saved.
    <Fact>
    Public Sub Stripes_Save_KeepsTheRecordAndLeavesTheLayoutAlone()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, 20, 20, 8)
                              Dim iPreview As Integer
                              ' This step types one vertical and one horizontal stripe, saves,
                              ' counts the preview and leaves. Each box it raises gets Ok or, with
                              ' the queue empty, Yes.
                              drv.OnForm(Of ZalleTia.frmStripes)(Sub(f)
                                                                     f.txtStripeName.Text = "Gingham"
                                                                     f.txtRepeatWidth.Text = "4"
                                                                     f.txtRepeatLength.Text = "4"
                                                                     f.txtNumVStripes.Text = "1"
                                                                     f.txtNumHStripes.Text = "1"
                                                                     f.txtWidth0.Text = "1"
                                                                     ' The colours are picked here and stored as ARGB
                                                                     ' integers, which the final SQL check compares with
                                                                     ' Color.Red.ToArgb() and Color.Blue.ToArgb().
                                                                     f.cboWidth0.Color = Color.Red
                                                                     f.txtLength0.Text = "2"
                                                                     f.cboLength0.Color = Color.Blue
                                                                     f.btnSave.PerformClick()
                                                                     ' The count is taken after Save on the window's own
                                                                     ' CAD1 and must be two, while the main drawing keeps
                                                                     ' its single piece.
                                                                     iPreview = Entities(f.CAD1).Count
                                                                     f.btnDone.PerformClick()
                                                                 End Sub)
                              Main.btnStripes.PerformClick()
                              Assert.Equal({"Save stripe/plaid record?", "Stripe/plaid record has been saved."}, drv.Messages)
                              Assert.Equal(2, iPreview)
                              Assert.Single(Entities(Main.CAD1))
                              ' After the stripes window closes, gActiveCAD must point back at the
                              ' main window's drawing.
                              Assert.Same(Main.CAD1, gActiveCAD)
                              ' In centimetres the record is loaded, saved again and loaded again;
                              ' a stripe at 5 cm is previewed inside the 4 in (10.16 cm) repeat.
                              Main.btnUnits.PerformClick()
                              Dim sRepeat As String = ""
                              Dim x0, y0, x1, y1 As Double
                              ' This second frmStripes step is queued after the first was used, so
                              ' the second btnStripes click takes it.
                              drv.OnForm(Of ZalleTia.frmStripes)(Sub(f)
                                                                     f.lstStripes.SelectedIndex = 0
                                                                     f.btnSave.PerformClick()
                                                                     ' The answers are queued between the two saves, so
                                                                     ' the first save still meets an empty queue and gets
                                                                     ' default answers. The second save's boxes take Yes
                                                                     ' and then No, in that order.
                                                                     drv.Answers.Enqueue(MsgYes) : drv.Answers.Enqueue(MsgNo)
                                                                     f.btnSave.PerformClick()
                                                                     f.lstStripes.SelectedIndex = 0
                                                                     ' The repeat is read after the record is selected
                                                                     ' again, so it shows the stored 4 in repeat loaded
                                                                     ' in centimetres: 4 × 2.54 = 10.16.
                                                                     sRepeat = f.txtRepeatWidth.Text
                                                                     f.txtWidth0.Text = "5"
                                                                     f.btnPreview.PerformClick()
                                                                     ' LastOrDefault picks the last entity drawn by the
                                                                     ' preview, and x1 receives its right edge.
                                                                     f.CAD1.GetEntityExtents(Entities(f.CAD1).LastOrDefault().Handle, x0, y0, x1, y1)
                                                                     f.btnDone.PerformClick()
                                                                 End Sub)
                              Main.btnStripes.PerformClick()
                              Assert.Equal("10.16", sRepeat)
                              Assert.Equal("Stripe/Plaid record already exists.  Save changes to record?", drv.Messages.Last())
                              ' The stripe was typed as 5 cm, yet its right edge equals 4.0 to six
                              ' places, which is the repeat width in inches.
                              Assert.Equal(4.0, x1, 6)
                          End Using
                      End Sub)
        ' The stored row is still in inches after the saves made in centimetres: RepeatWidth 4.0,
        ' Width0 1.0 and Length0 2.0.
        Assert.Equal("4.0|1|1|1.0|" & Color.Red.ToArgb() & "|2.0|" & Color.Blue.ToArgb(),
                     Sql(ChartsDB, "SELECT RepeatWidth, NumVertStripes, NumHorzStripes, Width0, WidthColor0, Length0, LengthColor0 FROM Stripes WHERE StripeName = 'Gingham';"))
    End Sub

    ' Show stripe/plaid: the pattern picked is drawn over the fabric on layer 41; again hides it.
    <Fact>
    Public Sub ShowStripes_PatternPicked_DrawsItOnTheLayout()
        Reset()
        ' -65536 and -16776961 are the values of Color.Red.ToArgb() and Color.Blue.ToArgb(), the
        ' same form the stripes test reads back.
        Sql(ChartsDB, "INSERT INTO Stripes (StripeName, RepeatWidth, RepeatLength, NumHorzStripes, NumVertStripes, Width0, WidthColor0, Length0, LengthColor0) VALUES ('Plaid', 10, 10, 1, 1, 5, -65536, 5, -16776961);")
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              LoadControlArrays()
                              StartProgram()
                              AddPiece(Main.CAD1, 0, 20, 20, 8)
                              SetUpLayout(drv, 40, 50)
                              ' The picker is expected to list the inserted Plaid record at index
                              ' 0.
                              drv.OnForm(Of ZalleTia.frmSelectStripe)(Sub(f)
                                                                          f.lstStripes.SelectedIndex = 0
                                                                          f.btnOK.PerformClick()
                                                                      End Sub)
                              Main.btnShowStripes.PerformClick()
                              Assert.True(Main.CAD1.GetLayerHasData(41))
                              Assert.Equal(9, Entities(Main.CAD1).Where(Function(x) x.Layer = 41).Count())
                              ' A second click on the same button removes the stripes and leaves
                              ' layer 41 empty.
                              Main.btnShowStripes.PerformClick()
                              Assert.False(Main.CAD1.GetLayerHasData(41))
                          End Using
                      End Sub)
    End Sub

    ' Group and ungroup: the selected lines become one piece, and back after Yes.
    <Fact>
    Public Sub GroupThenUngroup_SelectedLines_MakesOnePieceAndBack()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The two lines meet at (10, 0). After grouping, one entity of kind
                              ' 14 must stand in their place.
                              Main.CAD1.AddLine(0, 0, 10, 0)
                              Main.CAD1.AddLine(10, 0, 10, -5)
                              Main.CAD1.SelectAll()
                              Main.btnGroup.PerformClick()
                              Assert.Equal({14}, Entities(Main.CAD1).Select(Function(x) x.Kind))
                              Main.CAD1.SelectAll()
                              ' Ungroup asks first, and the default Yes confirms it. The kinds
                              ' must return to two entities of kind 1, one for each original line.
                              Main.btnUngroup.PerformClick()
                              Assert.Equal({"This command cannot be undone. Ungroup selected pattern(s)?"}, drv.Messages)
                              Assert.Equal({1, 1}, Entities(Main.CAD1).Select(Function(x) x.Kind))
                          End Using
                      End Sub)
    End Sub

    ' Copy, flip and rotate act on the selected pieces once a layout is set.
    <Fact>
    Public Sub CopyFlipRotate_SelectedPiece_TransformsIt()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, -2, 20, 8)
                              SetUpLayout(drv, 60, 72)
                              ' The handle is taken from the first entity of kind 14, so every
                              ' transform and every read below applies to that same piece.
                              Dim hPiece As Integer = Entities(Main.CAD1).First(Function(x) x.Kind = 14).Handle
                              Main.CAD1.SetSelected(hPiece, True)
                              Main.btnFlipH.PerformClick()
                              Dim sx, sy As Double
                              Main.CAD1.GetSymScale(hPiece, sx, sy)
                              ' The horizontal flip must show as an x scale of -1.
                              Assert.Equal(-1, sx)
                              Main.btnRotate.PerformClick()
                              ' Rotate must leave an angle of π/4 radians (45°), compared to six
                              ' decimal places.
                              Assert.Equal(Math.PI / 4, Main.CAD1.GetSymAngle(hPiece), 6)
                              Main.btnCopy.PerformClick()
                              ' Copy must raise the count of that kind to 2, and none of the three
                              ' commands may raise a box.
                              Assert.Equal(2, Entities(Main.CAD1).Where(Function(x) x.Kind = 14).Count())
                              Assert.Empty(drv.Messages)
                          End Using
                      End Sub)
    End Sub

    ' Select all, select multiple, colour select, delete and undo on the drawing.
    <Fact>
    Public Sub SelectDeleteUndo_OnTheDrawing_WorkAsTheirButtonsSay()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' Two lines are added after red is set and one after blue, so the
                              ' drawing holds two red lines and one blue.
                              Main.CAD1.SetColor(-1, Color.Red)
                              Main.CAD1.AddLine(0, 0, 10, 0)
                              Main.CAD1.AddLine(0, 5, 10, 5)
                              Main.CAD1.SetColor(-1, Color.Blue)
                              Main.CAD1.AddLine(0, 10, 10, 10)
                              Main.btnSelectAll.PerformClick()
                              Assert.Equal(3, Main.CAD1.GetSelectionCount())
                              ' Colour select: from one red line to both red lines
                              Main.CAD1.DeSelectAll()
                              ' Entities(...)(0) is the first line added, at y = 0, which is one
                              ' of the two red lines.
                              Main.CAD1.SetSelected(Entities(Main.CAD1)(0).Handle, True)
                              Main.btnColorSelect.PerformClick()
                              Assert.Equal(2, Main.CAD1.GetSelectionCount())
                              ' Select multiple: a second pick adds to the selection
                              Main.CAD1.DeSelectAll()
                              Main.btnSelectMult.Checked = True
                              ' The points (5, 0) and (5, 10) lie on the middles of the first and
                              ' third lines. With btnSelectMult checked, the second pick keeps the
                              ' first.
                              Main.CAD1.SelectObject(5, 0)
                              Main.CAD1.SelectObject(5, 10)
                              Assert.Equal(2, Main.CAD1.GetSelectionCount())
                              Main.btnDel.PerformClick()
                              ' Deleting those two lines leaves only the line at y = 5, and Undo
                              ' must bring both back for a count of 3.
                              Assert.Single(Entities(Main.CAD1))
                              Main.btnUndo.PerformClick()
                              Assert.Equal(3, Entities(Main.CAD1).Count)
                          End Using
                      End Sub)
    End Sub

    ' Text: after the prompt, a click places the text typed in the text window.
    <Fact>
    Public Sub Text_ClickAndType_PlacesTheText()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, -2, 20, 8)
                              SetUpLayout(drv, 60, 72)
                              ' This click only shows the prompt. The text window opens later, on
                              ' the mouse-down, so its step is queued after this click but before
                              ' CADMouseDown.
                              Main.btnText.PerformClick()
                              Assert.Equal({"Click to place the text insertion point"}, drv.Messages)
                              drv.OnForm(Of ZalleTia.frmTextEditor)(Sub(f)
                                                                        f.txtText.Text = "Cut 2"
                                                                        f.txtHeight.Text = "2"
                                                                        f.btnOK.PerformClick()
                                                                    End Sub)
                              CADMouseDown(5, -30)
                              ' Last with Kind = 7 picks the newest entity of that kind, which is
                              ' the text just placed.
                              Dim hText As Integer = Entities(Main.CAD1).Last(Function(x) x.Kind = 7).Handle
                              Assert.Equal("Cut 2", Main.CAD1.GetTextString(hText))
                              ' The typed height of 2 must end up in udtText.TextHeight.
                              Assert.Equal(2, udtText.TextHeight)
                          End Using
                      End Sub)
    End Sub

    ' Print: after its questions (yardage text added, rectangle kept) the layout is printed from a
    ' copy, which the print window keeps for reprints; the print help page is written where the
    ' print window looks for it.
    <Fact>
    Public Sub Print_Layout_PrintsACopyAndKeepsItForReprint()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              AddPiece(Main.CAD1, 0, -2, 20, 8)
                              SetUpLayout(drv, 60, 72)
                              gsDrawingName = "Skirt.las"
                              ' The three answers follow the order in which the boxes appear: No
                              ' to turning on registration marks, Yes to yardage, and Yes to the
                              ' fabric rectangle.
                              drv.Answers.Enqueue(MsgNo)
                              drv.Answers.Enqueue(MsgYes)
                              drv.Answers.Enqueue(MsgYes)
                              Main.btnPrint.PerformClick()
                              Assert.Equal({"Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?",
                                            "Print yardage requirements on layout?", "Print fabric rectangle on layout?"}, drv.Messages)
                              ' No step is queued for PrintForm, so the driver closes it once it
                              ' appears; Shown proves that it was opened.
                              Assert.Contains("PrintForm", drv.Shown)
                              ' After printing, the main drawing must still hold data on layers 48
                              ' and 15.
                              Assert.True(Main.CAD1.GetLayerHasData(48))
                              Assert.True(Main.CAD1.GetLayerHasData(15))
                          End Using
                      End Sub)
        ' The copy is named after gsDrawingName and must be kept under Contents\Reprints\YC, not
        ' left in Contents itself.
        Assert.True(File.Exists(Path.Combine(SystemPath, "Contents", "HTML", "PMPrintHelp.htm")))
        Assert.True(File.Exists(Path.Combine(SystemPath, "Contents", "Reprints", "YC", "Skirt.las")))
        Assert.False(File.Exists(Path.Combine(SystemPath, "Contents", "Skirt.las")))
    End Sub

    ' Reprint: a print kept in Contents\Reprints\YC is picked and printed again.
    <Fact>
    Public Sub Reprint_KeptPrint_PrintsItAgain()
        Reset()
        RunOnUiThread(Sub()
                          Using cad As New CADEngine.NET.CADControl
                              AddPiece(cad, 0, 10, 20, 8)
                              ' The kept print is written straight into Reprints\YC beforehand, so
                              ' the reprint list shows it at index 0.
                              cad.SaveLAS(Path.Combine(SystemPath, "Contents", "Reprints", "YC", "Vest.las"))
                          End Using
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              Dim sPicked As String = ""
                              drv.OnForm(Of ZalleTia.frmReprint)(Sub(f)
                                                                     f.lstFiles.SelectedIndex = 0
                                                                     sPicked = f.lstFiles.Text
                                                                     f.btnPrint.PerformClick()
                                                                 End Sub)
                              ' The one message box that appears after the pick is answered No.
                              drv.Answers.Enqueue(MsgNo)
                              Main.btnReprint.PerformClick()
                              Assert.Equal("Vest.las", sPicked)
                              ' Shown lists every window the driver handled, in order: the reprint
                              ' window, one message box, and the print window, which the driver
                              ' closed because no step was queued for it.
                              Assert.Equal({"frmReprint", "frmDialog", "PrintForm"}, drv.Shown)
                          End Using
                      End Sub)
    End Sub

    ' Registration marks: the button turns them on, says so, and the choice is kept at exit.
    <Fact>
    Public Sub PrintMarks_Toggle_TurnsThemOnAndKeepsIt()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              ' One click must turn the marks on, show one message and change the
                              ' caption to ON.
                              Main.btnPrintMarks.PerformClick()
                              Assert.Equal({"Printing registration marks has been turned on"}, drv.Messages)
                              Assert.Equal("Print Registration Marks - ON", Main.btnPrintMarks.Caption)
                              Main.Close()
                          End Using
                      End Sub)
        ' Closing the main window is the exit at which the choice must be kept. Settings are
        ' loaded again afterwards, and udtPrint is read from them.
        LoadSettings()
        Assert.True(udtPrint.PrintMarks)
    End Sub

    ' View/save layout details: the figures of the current layout and the fabric go into the
    ' style's layout record.
    <Fact>
    Public Sub LayoutDetails_Save_StoresTheLayoutFigures()
        Reset()
        ' One style, Blouse of garment type 2 with a saved layout, and its layout record Blouse1
        ' are inserted. This gives the details window a node to pick and a row to update.
        Sql(ChartsDB, "INSERT INTO StyleOptions (StyleName, GarmentType, LayoutSaved) VALUES ('Blouse', 2, 'True'); INSERT INTO Layouts (StyleName, GarmentType, LayoutName) VALUES ('Blouse', 2, 'Blouse1');")
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, -2, 20, 8)
                              SetUpLayout(drv, 45, 90)
                              Dim sWidth As String = ""
                              drv.OnForm(Of ZalleTia.frmLayoutDetails)(Sub(f)
                                                                           ' The step picks the first child of the first tree
                                                                           ' node. The messages that follow name the style in
                                                                           ' upper case, BLOUSE.
                                                                           f.tvStyles.SelectedNode = f.tvStyles.Nodes(0).Nodes(0)
                                                                           f.txtFabrics.Text = "Cotton lawn"
                                                                           f.btnSave.PerformClick()
                                                                           ' lblWidth must show "45", the width passed to
                                                                           ' SetUpLayout.
                                                                           sWidth = f.lblWidth.Text
                                                                           f.btnDone.PerformClick()
                                                                       End Sub)
                              Main.btnView.PerformClick()
                              Assert.Equal("45", sWidth)
                              Assert.Equal({"Save yardage details for BLOUSE?", "Yardage details for BLOUSE have been saved."}, drv.Messages)
                          End Using
                      End Sub)
        ' Width and Length come from SetUpLayout(45, 90). Spread 0/Flat matches calling it without
        ' the True used in the setup test, and Fabric holds the typed text.
        Assert.Equal("45.0|90.0|0|Flat|Cotton lawn", Sql(ChartsDB, "SELECT Width, Length, iSpreadType, sSpreadType, Fabric FROM Layouts WHERE LayoutName = 'Blouse1';"))
    End Sub

    ' Layout information: the selected piece is listed in the information window.
    <Fact>
    Public Sub LayoutInformation_SelectedPiece_IsListed()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The piece is selected so that the information window lists it. The
                              ' window's text is captured inside the step, before it is closed.
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              Main.CAD1.SelectAll()
                              Dim sInfo As String = ""
                              drv.OnForm(Of ZalleTia.frmObjectInfo)(Sub(f)
                                                                        sInfo = f.txtObjectInfo.Text
                                                                        f.cmdClose.PerformClick()
                                                                    End Sub)
                              Main.btnObjectInfo.PerformClick()
                              Assert.Contains("Symbol", sInfo)
                              ' In centimetres a circle of radius 5 in is listed with radius 12.7 cm (to the
                              ' nearest eighth), converted once.
                              Main.btnUnits.PerformClick()
                              ' The point (3, 4) lies 5 from the centre (0, 0). In centimetres
                              ' that is 5 × 2.54 = 12.7, and to the nearest eighth 12.7 × 8 =
                              ' 101.6 → 102 / 8 = 12.75. Converting twice would give 12.7 × 2.54 ≈
                              ' 32.26 and list 32.25 instead.
                              Main.CAD1.AddCircle(0, 0, 3, 4)
                              Main.CAD1.SelectAll()
                              drv.OnForm(Of ZalleTia.frmObjectInfo)(Sub(f)
                                                                        sInfo = f.txtObjectInfo.Text
                                                                        f.cmdClose.PerformClick()
                                                                    End Sub)
                              Main.btnObjectInfo.PerformClick()
                              ' The line must read exactly a tab, 12.75 and CRLF, so any longer
                              ' decimal would fail the check.
                              Assert.Contains("Radius: " & vbTab & "12.75" & vbCrLf, sInfo)
                          End Using
                      End Sub)
    End Sub

    ' Help: a topic picked in the index is written as the help page and shown.
    <Fact>
    Public Sub Help_TopicPicked_WritesItsPage()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The click returns with the help window still open. It is not
                              ' modal, so the driver leaves it alone and the test drives its index
                              ' directly.
                              Main.btnHelp.PerformClick()
                              Dim oHelp = Application.OpenForms.OfType(Of ZalleTia.frmHelp)().Single()
                              ' The test picks the first-level node titled "Layout Setup".
                              ' Selecting it must write PMHelp.htm under Contents\HTML, which is
                              ' read straight after.
                              Dim oNode As TreeNode = oHelp.tvIndex.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Layout Setup")
                              oHelp.tvIndex.SelectedNode = oNode
                              Assert.Contains("Enter the fabric width in either decimal inches or centimeters.", File.ReadAllText(Path.Combine(SystemPath, "Contents", "HTML", "PMHelp.htm")))
                          End Using
                      End Sub)
    End Sub

    ' Units: the unit button switches the layout figures to centimetres (to the nearest eighth).
    <Fact>
    Public Sub Units_Toggle_ShowsTheLayoutInCentimetres()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The right edge is 0 + 36 = 36 in. In centimetres 36 × 2.54 =
                              ' 91.44, which to the nearest eighth is 91.5, and 0.9144 m to the
                              ' nearest eighth is 0.875.
                              AddPiece(Main.CAD1, 0, -2, 36, 8)
                              SetUpLayout(drv, 60, 72)
                              Main.btnCalculate.PerformClick()
                              Main.btnUnits.PerformClick()
                              Assert.Equal("Units: CM", Main.btnUnits.Caption)
                              Assert.Equal("Current Length: 91.5 cm / 0.875 m", Main.lblCurrLengthIns.Caption)
                              ' The 60 in width is 152.4 cm, and 152.4 × 8 = 1219.2, which rounds
                              ' to 1219; 1219 / 8 = 152.375.
                              Assert.Equal("Current Width: 152.375 cm", Main.lblCurrWidth.Caption)
                          End Using
                      End Sub)
    End Sub

    ' Zoom: Zoom All fits the view to the drawing.
    <Fact>
    Public Sub ZoomAll_FitsTheDrawing()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The piece is placed far from the origin, so Zoom All has to move
                              ' the view. The checks need x 100 and y 296 inside the view and a
                              ' width under 100.
                              AddPiece(Main.CAD1, 100, 300, 20, 8)
                              Main.btnZoomAll.PerformClick()
                              Dim x1, y1, x2, y2 As Double
                              Main.CAD1.GetCurrentZoom(x1, y1, x2, y2)
                              Assert.InRange(100.0, x1, x2)
                              Assert.InRange(296.0, y1, y2)
                              Assert.True(x2 - x1 < 100)
                          End Using
                      End Sub)
    End Sub

    ' CAD keys and commands: a two-letter command typed on the drawing runs through NewCommand,
    ' Delete erases the selection, Escape clears the tool.
    <Fact>
    Public Sub CadKeys_TypedCommandDeleteEscape_RunThroughTheProgram()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              Main.CAD1.AddLine(0, 0, 10, 0)
                              Main.CAD1.AddLine(0, 5, 10, 5)
                              ' OnKeyPress and OnKeyDown are Protected on Control, so they are
                              ' reached through reflection. Invoking the base MethodInfo on CAD1
                              ' runs any override and raises its key events, as typed keys would.
                              Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                              Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                              ' Each letter is sent as its own KeyPress, and the two together form
                              ' the command. Afterwards both lines must be selected and
                              ' glPrevUserTool must hold 2210.
                              For Each c As Char In "sa"
                                  onKeyPress.Invoke(Main.CAD1, {New KeyPressEventArgs(c)})
                              Next
                              Assert.Equal(2, Main.CAD1.GetSelectionCount())
                              Assert.Equal(2210, glPrevUserTool)
                              ' Delete erases the two selected lines and leaves the drawing empty.
                              onKeyDown.Invoke(Main.CAD1, {New KeyEventArgs(Keys.Delete)})
                              Assert.True(Main.CAD1.IsDrawingEmpty)
                              ' A tool number is set directly so that Escape has a tool to clear,
                              ' and it must read 0 afterwards.
                              glCurrUserTool = 2241
                              onKeyDown.Invoke(Main.CAD1, {New KeyEventArgs(Keys.Escape)})
                              Assert.Equal(0, glCurrUserTool)
                          End Using
                      End Sub)
    End Sub

End Class
