Imports System.IO
Imports ZendaTia

''' <summary>
''' The rules the jobs rest on: the geometry of the design tools, message answers, the symbol list,
''' the stored settings, the evaluation gate and the tool-window bookkeeping.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a reset application
    ''' state, whatever an earlier test left behind.
    ''' </summary>
    Public Sub New()
        TestApp.Reset()
    End Sub

    ''' <summary>
    ''' Fills X and Y on a Point2d declared without New, so the geometry calls below can take points
    ''' inline.
    ''' </summary>
    Private Shared Function Pt(ByVal x As Double, ByVal y As Double) As Point2d
        Dim p As Point2d
        p.X = x
        p.Y = y
        Return p
    End Function

    <Fact>
    Public Sub Geometry_AnglesArcsAndIntersections()
        ' Counter-clockwise from the first ray to the second is positive.
        Assert.Equal(Math.PI / 2, CalcAngle(Pt(0, 0), Pt(1, 0), Pt(0, 1)), 9)
        ' With the two rays swapped, the same quarter turn comes back negative, so the sign
        ' carries the direction.
        Assert.Equal(-Math.PI / 2, CalcAngle(Pt(0, 0), Pt(0, 1), Pt(1, 0)), 9)
        ' Half a circle of radius 2 through its top point.
        Assert.Equal(2 * Math.PI, LENGTHOFARC(Pt(-2, 0), Pt(2, 0), Pt(0, 2)), 9)
        ' FindInt hands its result back through the last argument. The two diagonals of the 4 by 4
        ' square cross at their midpoint, (2, 2).
        Dim dpInt As Point2d
        FindInt(Pt(0, 0), Pt(4, 4), Pt(0, 4), Pt(4, 0), dpInt)
        Assert.Equal(2.0, dpInt.X, 9)
        Assert.Equal(2.0, dpInt.Y, 9)
        Dim dpSquare As Point2d
        ' Starting at (1, 1), a distance of 3 is taken at 90 degrees to the line towards (5, 1).
        ' The line runs along +x, so the quarter turn points along +y and the point is (1, 4).
        LinePt(Pt(1, 1), Pt(5, 1), 3, DEG2RAD(90), dpSquare)
        Assert.Equal(1.0, dpSquare.X, 9)
        Assert.Equal(4.0, dpSquare.Y, 9)
    End Sub

    <Fact>
    Public Sub MessageBox_ClosedWithItsXAnswersNothing()
        Ui.Run(Sub()
                   ' The answer is queued before CustomBox opens its dialog. It meets the dialog
                   ' that call shows, so the test never waits on a person.
                   Ui.AnswerNextDialog("btn1")
                   Assert.Equal(2, CustomBox("Save the drawing?", 2))
                   Ui.AnswerNextDialog("X")
                   ' Closing with the X gives 0, which is distinct from the 2 that the button
                   ' answer gave above.
                   Assert.Equal(0, CustomBox("Save the drawing?", 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub SymbolList_HoldsTheFixedSymbolsAndTheSymFiles()
        ' Star.sym holds only a "0" line and an "EOF" line. Notes.txt has another extension, so
        ' the expected list ending at "Star" shows that only .sym files are added.
        File.WriteAllText(Path.Combine(sDir, "Patterns", "Symbols", "Star.sym"), "0" & vbLf & "EOF" & vbLf)
        File.WriteAllText(Path.Combine(sDir, "Patterns", "Symbols", "Notes.txt"), "")
        Ui.Run(Sub()
                   ' Placing a symbol fills the cboYP list on frmDockerOB. The test reads that
                   ' list back as strings.
                   F.frmPatterns.btnPlaceSymbol.PerformClick()
                   Dim items = F.frmDockerOB.cboYP.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList()
                   ' The names DrawSymbols matches, then the two grain lines, then the files.
                   Assert.Equal({"Vertical Buttonhole", "Horizontal Buttonhole", "Circle", "Drill Hole", "One-way Grain", "Two-way Grain", "Place on Fold", "Star"}, items)
               End Sub)
    End Sub

    <Fact>
    Public Sub Settings_UnitsAndPrintMarksAreStored()
        Ui.Run(Sub()
                   ' The values are stored as non-defaults and then overwritten in memory. Only
                   ' what LoadSettings reads back can then make the assertions pass.
                   udtGlobal.iUnits = 1
                   udtPrint.PrintMarks = False
                   UpdateSettings()
                   udtGlobal.iUnits = 0
                   udtPrint.PrintMarks = True
                   LoadSettings()
                   Assert.Equal(1, udtGlobal.iUnits)
                   ' dUnits is never set by the test. It comes out of the load as 2.54 for iUnits
                   ' 1.
                   Assert.Equal(2.54, udtGlobal.dUnits)
                   Assert.False(udtPrint.PrintMarks)
                   ' The defaults are stored again, so the changed settings do not stay behind in
                   ' storage.
                   udtGlobal.iUnits = 0
                   udtPrint.PrintMarks = True
                   UpdateSettings()
                   LoadSettings()
               End Sub)
    End Sub

    <Fact>
    Public Sub Evaluation_SaveIsRefusedAndNothingIsWritten()
        Ui.Run(Sub()
                   ' The drawing is given one line, so the save has content. Only the refusal can
                   ' stop the file from being written.
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   udtGlobal.CurrPath = sDir & "\Patterns\"
                   gsDrawingName = "Bodice.las"
                   ' The evaluation dialog that the save raises is answered with its first button.
                   Ui.AnswerNextDialog("btn0")
                   F.frmPatterns.btnSave.PerformClick()
                   Assert.False(File.Exists(Path.Combine(sDir, "Patterns", "Bodice.las")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Licence_AFileWithoutALicenceRowLeavesEvaluation()
        Dim sIni As String = Path.Combine(sDir, "pmt8.ini")
        ' The settings table is created with the right columns but no rows, so no licence record
        ' can be found.
        Sql(sIni, "CREATE TABLE Settings (Program NVARCHAR(10), LicenseID INT, Password NVARCHAR(50));")
        Ui.Run(Sub()
                   ' Program is switched to PMT8 only for this call. The Finally restores it even
                   ' when the assertion fails.
                   Dim sProgram As String = udtGlobal.Program
                   udtGlobal.Program = "PMT8"
                   Try
                       Assert.False(LoadLicenseRecord())
                   Finally
                       udtGlobal.Program = sProgram
                   End Try
               End Sub)
        File.Delete(sIni)
    End Sub

    <Fact>
    Public Sub StatusBarWidth_KeepsTheWidthIndex()
        Ui.Run(Sub()
                   ' The width combo's value 3 arrives in udtObj.Width as the index itself.
                   F.frmPatterns.sbcboWidth.EditValue = 3
                   Assert.Equal(3, udtObj.Width)
                   F.frmPatterns.sbcboWidth.EditValue = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenWindow_ListsThePatternsFolderOnAFreshInstall()
        Dim sFresh As String = Path.Combine(sDir, "Databases", "Fresh.sdf")
        ' A fresh database is built from the shipped charts script. It holds the shipped settings
        ' row, as on a first install.
        Sql(sFresh, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Databases", "PMT8Charts.sql")))
        Ui.Run(Sub()
                   ' The settings as a first start reads them: none in memory, the shipped row stored.
                   Dim sCharts As String = gsChartsData
                   Try
                       gsChartsData = "Data Source=" & sFresh & ";Password=;"
                       ' The last open path is emptied, so LoadSettings must take the folder from
                       ' the stored row.
                       udtGlobal.LastOpenPath = String.Empty
                       LoadSettings()
                   Finally
                       ' The real connection string returns even if loading throws, so later tests
                       ' keep their own data.
                       gsChartsData = sCharts
                   End Try
                   gActiveCAD.AddLine(0, 0, 1, 0)
                   ' Cuff.las is saved into the Patterns folder and the drawing is cleared. The
                   ' open window then has a known file to list.
                   gActiveCAD.SaveLAS(sDir & "\Patterns\Cuff.las")
                   gActiveCAD.ClearDrawing()
                   gbRetailMode = True
                   Dim lstShown As New List(Of String)
                   ' The handler is registered before the click. It copies the listed files and
                   ' presses Cancel, so the window closes and btnOpen's click returns.
                   Ui.WhenShown("frmOpen", Sub(f)
                                               lstShown.AddRange(CType(f.Controls("lstFiles"), ListBox).Items.Cast(Of String)())
                                               CType(f.Controls("btnCancel"), IButtonControl).PerformClick()
                                           End Sub)
                   F.frmPatterns.btnOpen.PerformClick()
                   Assert.Contains("Cuff.las", lstShown)
               End Sub)
        File.Delete(sFresh)
    End Sub

    <Fact>
    Public Sub DirectionOptions_TurnTheWayTheirCaptionsSay()
        ' A dart transfer with each option: the far line's start (20, 0) turns a quarter turn about
        ' the dart point (0, 0), below the x axis clockwise, above it counter-clockwise.
        For Each sCaption As String In {"Clockwise", "Counter-clockwise"}
            ' Each option needs its own fresh drawing, so the state is reset inside the loop.
            TestApp.Reset()
            Ui.Run(Sub()
                       gActiveCAD.AddLine(0, 0, 0, 10)
                       gActiveCAD.AddLine(20, 0, 24, 0)
                       F.frmPatterns.btnDartTransfer.PerformClick()
                       CADMouseDown(0, 5)
                       CADMouseDown(0, 0)
                       CADMouseDown(10, 0)
                       CADMouseDown(0, 10)
                       F.frmDocker.cmdSE0.PerformClick()
                       F.frmDocker.cmdSEApply.PerformClick()
                       F.frmDocker.txtDT.Text = "100"
                       ' Single requires exactly one check box with that caption in the frame. It
                       ' throws on none or on duplicates.
                       F.frmDocker.fraDT.Controls.OfType(Of DevExpress.XtraEditors.CheckEdit)().Single(Function(o) o.Properties.Caption = sCaption).Checked = True
                       F.frmDocker.cmdDTApply.PerformClick()
                       ' A quarter turn of (20, 0) about the origin lands at (0, -20) clockwise
                       ' and at (0, 20) counter-clockwise.
                       Dim dY As Double = If(sCaption = "Clockwise", -20.0, 20.0)
                       ' Some entity in Entities(1) must start at the expected point, within 1e-6
                       ' on each coordinate.
                       Assert.Contains(Entities(1), Function(h)
                                                        Dim x0, y0 As Double
                                                        gActiveCAD.GetPoint(h, 0, x0, y0)
                                                        Return Math.Abs(x0) < 0.000001 AndAlso Math.Abs(y0 - dY) < 0.000001
                                                    End Function)
                   End Sub)
        Next
        ' Rotate by Units has the same options: clockwise the end (5, 0) goes below the x axis.
        TestApp.Reset()
        Ui.Run(Sub()
                   ' The line is selected before the tool starts, so the rotation has something to
                   ' act on.
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   gActiveCAD.SelectAll()
                   F.frmPatterns.btnRotateUnits.PerformClick()
                   CADMouseDown(0, 0)
                   CADMouseDown(5, 0)
                   F.frmDocker.txtRU.Text = "5"
                   F.frmDocker.fraRU.Controls.OfType(Of DevExpress.XtraEditors.CheckEdit)().Single(Function(o) o.Properties.Caption = "Clockwise").Checked = True
                   F.frmDocker.cmdRUApply.PerformClick()
                   Dim x1, y1 As Double
                   ' Point 1 is the line's end, which starts at (5, 0). Only the sign of its new y
                   ' is checked.
                   gActiveCAD.GetPoint(Entities(1)(0), 1, x1, y1)
                   Assert.True(y1 < 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub TouchPad_EnterEntersTheKeyedPointAndEndsTheContinuousLine()
        Ui.Run(Sub()
                   ' The continuous line tool, as its typed command CL starts it.
                   glCurrUserTool = 2040
                   ' An undo step is recorded and the start point is set to (0, 0) before keying,
                   ' as the tool's own start would do.
                   TrackUndo()
                   gActiveCAD.SetXYPoint(0, 0)
                   F.frmPatterns.btn2.PerformClick()
                   F.frmPatterns.btnComma.PerformClick()
                   F.frmPatterns.btn5.PerformClick()
                   F.frmPatterns.btnEnter.PerformClick()
                   Dim x1, y1 As Double
                   ' Single fails unless "2,5" and Enter made exactly one entity. Its end point
                   ' must be (2, 5).
                   gActiveCAD.GetPoint(Entities(1).Single(), 1, x1, y1)
                   Assert.Equal(2.0, x1, 6)
                   Assert.Equal(5.0, y1, 6)
                   ' Enter with nothing keyed ends the tool, as the Enter key does.
                   F.frmPatterns.btnEnter.PerformClick()
                   ' Both the CAD tool id and glCurrUserTool must drop to 0 for the tool to count
                   ' as ended.
                   Assert.Equal(0, gActiveCAD.GetCurrentToolId())
                   Assert.Equal(0, glCurrUserTool)
               End Sub)
    End Sub

    <Fact>
    Public Sub Escape_ClosesTheUserStylesWindow()
        Ui.Run(Sub()
                   F.frmPatterns.btnStyles.PerformClick()
                   Assert.True(F.frmDockerOB.Visible)
                   F.frmPatterns.btnEscape.PerformClick()
                   ' Created rather than Visible is checked, so the window has to be closed, not
                   ' merely hidden.
                   Assert.False(F.frmDockerOB.Created)
               End Sub)
    End Sub

End Class
