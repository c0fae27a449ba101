''' <summary>
''' The rules the jobs rest on: the licence gates, what is kept in the charts database, the checks
''' before layout setup and stripes, and the questions the program asks.
''' </summary>
Public Class RuleTests

    ' Evaluation mode blocks Merge, Save, Save As and Print with a message and opens nothing.
    <Fact>
    Public Sub EvaluationMode_FileCommands_AreRefused()
        ' Reset rebuilds the install folder with an empty licence database, so the program starts
        ' in evaluation mode and the Layouts folder starts with no files.
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The piece is a 20 by 8 outline with its top left corner at (0,
                              ' 10), so its corners span x 0 to 20 and y 2 to 10, giving each
                              ' command a drawing to work on.
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              Main.btnMerge.PerformClick()
                              Main.btnSave.PerformClick()
                              Main.btnSaveAs.PerformClick()
                              Main.btnPrint.PerformClick()
                              ' Each of the four commands is expected to show exactly one
                              ' frmDialog and no other window, such as a file dialog.
                              Assert.Equal({"frmDialog", "frmDialog", "frmDialog", "frmDialog"}, drv.Shown)
                              ' Messages(3) is the fourth message, the one raised by Print, taken
                              ' as the sample of the shared refusal text.
                              Assert.Equal("This program is running in evaluation mode.  This feature has been disabled.", drv.Messages(3))
                          End Using
                      End Sub)
        ' This runs after the UI thread has finished; Directory.GetFiles without a search option
        ' reads only the top level of Layouts, so files in BackUp or Images are not counted.
        Assert.Empty(Directory.GetFiles(Path.Combine(SystemPath, "Layouts")))
    End Sub

    ' Evaluation mode closes on Exit without asking to save.
    <Fact>
    Public Sub EvaluationMode_Exit_ClosesWithoutAsking()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              ' Marking the drawing as changed gives the program a reason to ask
                              ' about saving, so an empty message list shows that evaluation mode
                              ' skips the question.
                              gbDrawingHasChanged = True
                              Main.btnExit.PerformClick()
                              ' DoEvents lets the queued close run before the window's visibility
                              ' is checked.
                              Application.DoEvents()
                              Assert.Empty(drv.Messages)
                              Assert.False(Main.Visible)
                          End Using
                      End Sub)
    End Sub

    ' The settings and window positions are written back to their rows (ID 0).
    <Fact>
    Public Sub UpdateSettings_WritesTheSettingsAndConfigRows()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              udtGlobal.OpenYC = True
                              udtGlobal.OpenStyleName = "Vest"
                              udtGlobal.iUnits = 1
                              udtText.TextHeight = 1.5
                              ' UpdateSettings writes the Settings row; the window position is set
                              ' only afterwards and written by UpdateConfigSettings, so each call
                              ' is checked against its own table.
                              UpdateSettings()
                              udtGlobal.formTextPt = New Point(321, 123)
                              UpdateConfigSettings()
                              Assert.Empty(drv.Messages)
                          End Using
                      End Sub)
        ' The rows are read after RunOnUiThread returns, so the assertions see what reached the
        ' database rather than the values held in memory.
        Assert.Equal("True|Vest|1|1.5", Sql(ChartsDB, "SELECT OpenYC, OpenStyleName, Units, YCTextHeight FROM Settings WHERE ID = 0;"))
        Assert.Equal("321|123", Sql(ChartsDB, "SELECT formTextX, formTextY FROM Config WHERE ID = 0;"))
    End Sub

    ' Layout setup needs a drawing whose pieces are all grouped.
    <Theory>
    <InlineData(False, "Please open a file before proceeding to layout setup")>
    <InlineData(True, "This file contains patterns that have not been grouped. Please group pattern pieces before proceeding.  See Group Patterns in the help file.")>
    Public Sub Setup_EmptyOrUngroupedDrawing_IsRefused(ByVal bLines As Boolean, ByVal sMessage As String)
        ' With bLines False the drawing is blank; with True it holds one loose line that is never
        ' grouped into a symbol, unlike the pieces AddPiece makes.
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              If bLines Then Main.CAD1.AddLine(0, 0, 10, 0)
                              Main.btnSetup.PerformClick()
                              Assert.Equal({sMessage}, drv.Messages)
                              Assert.DoesNotContain("frmSetup", drv.Shown)
                              ' gbLayoutSet, cleared by Reset, must stay False when setup is
                              ' refused.
                              Assert.False(gbLayoutSet)
                          End Using
                      End Sub)
    End Sub

    ' Layout setup refuses a goal length of 0 and keeps the window open.
    <Fact>
    Public Sub Setup_NoGoalLength_IsRefused()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              ' The handler is registered before the Setup click because that
                              ' click opens frmSetup; Apply with a goal of 0 raises the message,
                              ' and Cancel then closes the window the refusal left open.
                              drv.OnForm(Of ZalleTia.frmSetup)(Sub(f)
                                                                   f.txtFabricWidth.Text = "60"
                                                                   f.txtGoalLength.Text = "0"
                                                                   f.btnApply.PerformClick()
                                                                   f.btnCancel.PerformClick()
                                                               End Sub)
                              Main.btnSetup.PerformClick()
                              Assert.Equal({"A goal length greater than 0 must be entered."}, drv.Messages)
                              Assert.False(gbLayoutSet)
                              ' Layer 48 holds the fabric walls of a layout, so an empty layer
                              ' means no rectangle was drawn.
                              Assert.False(Main.CAD1.GetLayerHasData(48))
                          End Using
                      End Sub)
    End Sub

    ' A stripe colour left white is refused before anything is saved.
    <Fact>
    Public Sub Stripes_WhiteColour_IsRefused()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' The form is filled with one vertical stripe of width 1 and no
                              ' horizontal stripes, but its colour is never chosen, so Save meets
                              ' the white-colour check.
                              drv.OnForm(Of ZalleTia.frmStripes)(Sub(f)
                                                                     f.txtStripeName.Text = "Snow"
                                                                     f.txtRepeatWidth.Text = "4"
                                                                     f.txtRepeatLength.Text = "4"
                                                                     f.txtNumVStripes.Text = "1"
                                                                     f.txtNumHStripes.Text = "0"
                                                                     f.txtWidth0.Text = "1"
                                                                     f.btnSave.PerformClick()
                                                                     f.btnDone.PerformClick()
                                                                 End Sub)
                              Main.btnStripes.PerformClick()
                              Assert.Equal({"Please complete color selections for vertical stripes.  White cannot be selected as a color."}, drv.Messages)
                          End Using
                      End Sub)
        ' A count of 0 in the Stripes table shows the refusal came before any row was written.
        Assert.Equal("0", Sql(ChartsDB, "SELECT COUNT(*) FROM Stripes;"))
    End Sub

    ' Show Stripe/Plaid turns and moves only the stripes: a piece left selected stays where it is.
    <Fact>
    Public Sub ShowStripes_SelectedPiece_StaysInPlace()
        Reset()
        ' The seeded stripe has a 10 by 10 repeat with one horizontal and one vertical stripe,
        ' each 5 wide, and its colours stored as integers, so Select Stripe/Plaid has one entry to
        ' pick.
        Sql(ChartsDB, "INSERT INTO Stripes (StripeName, RepeatWidth, RepeatLength, NumHorzStripes, NumVertStripes, Width0, WidthColor0, Length0, LengthColor0) VALUES ('Plaid', 10, 10, 1, 1, 5, -65536, 5, -16776961);")
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              ' Reset does not call LoadControlArrays, so the stripe tests call it
                              ' before the program starts.
                              LoadControlArrays()
                              StartProgram()
                              ' This piece spans x 1 to 21 and y -2 down to -10 (top -2 minus
                              ' height 8), which sets the extents checked below.
                              AddPiece(Main.CAD1, 1, -2, 20, 8)
                              ' The layout is set up with fabric 40 wide and a goal length of 50,
                              ' as Show Stripe/Plaid works on a set layout.
                              SetUpLayout(drv, 40, 50)
                              ' The first entity of kind 14 is taken as the grouped piece and
                              ' selected, so the stripe command runs with it still selected.
                              Dim hPiece As Integer = Entities(Main.CAD1).First(Function(x) x.Kind = 14).Handle
                              Main.CAD1.SetSelected(hPiece, True)
                              drv.OnForm(Of ZalleTia.frmSelectStripe)(Sub(f)
                                                                          f.lstStripes.SelectedIndex = 0
                                                                          f.btnOK.PerformClick()
                                                                      End Sub)
                              Main.btnShowStripes.PerformClick()
                              ' After the command, layer 41 is expected to hold the drawn stripes.
                              Assert.True(Main.CAD1.GetLayerHasData(41))
                              Dim x0, y0, x1, y1 As Double
                              ' There must still be exactly one kind-14 entity with the same
                              ' handle, so the piece was neither copied nor replaced.
                              Assert.Equal({hPiece}, Entities(Main.CAD1).Where(Function(x) x.Kind = 14).Select(Function(x) x.Handle))
                              Main.CAD1.GetEntityExtents(hPiece, x0, y0, x1, y1)
                              ' The extents must still match the values from AddPiece: 1, -10, 21
                              ' and -2.
                              Assert.Equal({1.0, -10.0, 21.0, -2.0}, {x0, y0, x1, y1})
                              ' A symbol angle of 0 shows the piece was not turned along with the
                              ' stripes.
                              Assert.Equal(0, Main.CAD1.GetSymAngle(hPiece))
                          End Using
                      End Sub)
    End Sub

    ' Cancel in Select Stripe/Plaid leaves the layout as it was: nothing drawn, no error logged.
    <Fact>
    Public Sub ShowStripes_Cancel_LeavesTheLayoutAlone()
        Reset()
        Sql(ChartsDB, "INSERT INTO Stripes (StripeName, RepeatWidth, RepeatLength, NumHorzStripes, NumVertStripes, Width0, WidthColor0, Length0, LengthColor0) VALUES ('Plaid', 10, 10, 1, 1, 5, -65536, 5, -16776961);")
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              LoadControlArrays()
                              StartProgram()
                              AddPiece(Main.CAD1, 1, -2, 20, 8)
                              SetUpLayout(drv, 40, 50)
                              ' The list of handle, kind and layer tuples is compared by value
                              ' later, so any entity added, removed or moved to another layer
                              ' makes the test fail.
                              Dim oBefore = Entities(Main.CAD1)
                              drv.OnForm(Of ZalleTia.frmSelectStripe)(Sub(f) f.btnCancel.PerformClick())
                              Main.btnShowStripes.PerformClick()
                              Assert.Equal(oBefore, Entities(Main.CAD1))
                              Assert.False(gbShowStripePlaid)
                              Assert.Empty(drv.Messages)
                          End Using
                      End Sub)
        ' The error log is checked only after the UI thread has ended and its forms are disposed.
        Assert.False(File.Exists(Path.Combine(SystemPath, "error.txt")))
    End Sub

    ' The build makes the folders the program reads and writes beside the exe: the open window's
    ' backup list, the thumbnails Save As writes, undo snapshots, print copies and help pages.
    <Fact>
    Public Sub Build_MakesTheFoldersTheProgramUses()
        ' This test reads the build output four levels above the test binaries, not the temp
        ' install, so it does not call Reset.
        Dim sOut As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "out")
        For Each sFolder In {"Layouts\BackUp", "Layouts\Images", "Contents\Undo", "Contents\Reprints\YC", "Contents\HTML"}
            ' Backslashes become the platform separator, and the folder name is passed as the
            ' assertion message so a failure names the missing folder.
            Assert.True(Directory.Exists(Path.Combine(sOut, sFolder.Replace("\"c, Path.DirectorySeparatorChar))), sFolder)
        Next
    End Sub

    ' The recent list of the open window shows only the recent files that still exist.
    <Fact>
    Public Sub RecentFiles_MissingFile_IsNotListed()
        Reset()
        ' An empty file is enough, since only its existence decides whether it is listed.
        Dim sFile As String = Path.Combine(SystemPath, "Patterns", "Jacket.las")
        File.WriteAllText(sFile, "")
        ' Recent1 names a file that is never created, and Recent2 names the one that is, so the
        ' list should hold only the second.
        Sql(ChartsDB, "UPDATE YCRecentFiles SET Recent1 = '" & Path.Combine(SystemPath, "Patterns", "Gone.las") & "', Recent2 = '" & sFile & "';")
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              ' Reset leaves gbRetailMode False; it is set after start-up and
                              ' before Open is clicked, as in the other tests that use the Open
                              ' window.
                              gbRetailMode = True
                              Dim oItems As New List(Of String)
                              drv.OnForm(Of ZalleTia.frmOpen)(Sub(f)
                                                                  ' The items are copied into a list inside the
                                                                  ' handler, before Cancel closes the window they
                                                                  ' belong to.
                                                                  oItems.AddRange(f.lstRecentFiles.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
                                                                  f.btnCancel.PerformClick()
                                                              End Sub)
                              Main.btnOpen.PerformClick()
                              Assert.Equal({sFile}, oItems)
                          End Using
                      End Sub)
    End Sub

    ' Opening a saved layout (walls on layer 48) asks to edit it; Yes removes the rectangle.
    <Fact>
    Public Sub OpenSavedLayout_EditYes_RemovesTheFabricRectangle()
        Reset()
        Dim sFile As String = Path.Combine(SystemPath, "Layouts", "Tunic.lyt")
        RunOnUiThread(Sub()
                          ' The saved layout is built in a separate control: one piece on layer 0
                          ' and a line on layer 48 standing for the fabric walls.
                          Using cad As New CADEngine.NET.CADControl
                              AddPiece(cad, 0, -2, 20, 8)
                              cad.SetLayer(-1, 48)
                              cad.AddLine(0, 0, 40, 0)
                              cad.SaveLAS(sFile)
                          End Using
                          ' Making the layout the first recent file lets the Open window select it
                          ' at index 0.
                          Sql(ChartsDB, "UPDATE YCRecentFiles SET Recent1 = '" & sFile & "';")
                          Using drv As New FormDriver
                              StartProgram()
                              gbRetailMode = True
                              drv.OnForm(Of ZalleTia.frmOpen)(Sub(f)
                                                                  f.lstRecentFiles.SelectedIndex = 0
                                                                  f.btnOpen.PerformClick()
                                                              End Sub)
                              Main.btnOpen.PerformClick()
                              ' The edit question is the only message, and the checks below expect
                              ' the answer Yes: the walls are removed, the layout is no longer
                              ' set, and the drawing is renamed.
                              Assert.Equal({"You have a selected a saved layout. To edit a saved layout, the fabric rectangle and layout text will be deleted.  Do you wish to edit the saved layout?"}, drv.Messages)
                              Assert.False(Main.CAD1.GetLayerHasData(48))
                              Assert.False(gbLayoutSet)
                              Assert.Equal("Drawing 1", gsDrawingName)
                          End Using
                      End Sub)
    End Sub

    ' A saved layout asked for at start (IsLayout) comes from Layouts\; keeping it keeps the
    ' fabric rectangle and the layout set.
    <Fact>
    Public Sub Start_SavedLayoutRequested_KeepsTheLayout()
        Reset()
        RunOnUiThread(Sub()
                          Using cad As New CADEngine.NET.CADControl
                              AddPiece(cad, 0, -2, 20, 8)
                              cad.SetLayer(-1, 48)
                              cad.AddLine(0, 0, 40, 0)
                              ' The file name matches OpenStyleName 'Tunic' in the Settings update
                              ' below, and it is saved in Layouts.
                              cad.SaveLAS(Path.Combine(SystemPath, "Layouts", "Tunic.lyt"))
                          End Using
                          Sql(ChartsDB, "UPDATE Settings SET OpenYC = 1, IsLayout = 1, OpenStyleName = 'Tunic';")
                          ' Reset already ran LoadSettings before this row was changed, so it runs
                          ' again to pick up OpenYC, IsLayout and the name.
                          LoadSettings()
                          gbRetailMode = True
                          Using drv As New FormDriver
                              ' The queued No answers the edit question, so the fabric rectangle
                              ' and the layout are kept.
                              drv.Answers.Enqueue(MsgNo)
                              ' Showing the form, rather than calling StartProgram, lets the
                              ' request made at start-up drive the opening.
                              Main.Show()
                              Application.DoEvents()
                              ' One message is expected: the single edit question that the queued
                              ' No answers.
                              Assert.Equal(1, drv.Messages.Count)
                              Assert.True(gbLayoutSet)
                              Assert.True(Main.CAD1.GetLayerHasData(48))
                          End Using
                      End Sub)
    End Sub

End Class
