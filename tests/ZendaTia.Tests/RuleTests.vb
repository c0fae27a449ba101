Imports System.IO
Imports ZendaTia

''' <summary>
''' The rules the jobs rest on: the geometry of the design tools, message answers, the symbol list,
''' the stored settings, the evaluation gate and the tool-window bookkeeping.
''' </summary>
Public Class RuleTests

    Public Sub New()
        TestApp.Reset()
    End Sub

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
        Assert.Equal(-Math.PI / 2, CalcAngle(Pt(0, 0), Pt(0, 1), Pt(1, 0)), 9)
        ' Half a circle of radius 2 through its top point.
        Assert.Equal(2 * Math.PI, LENGTHOFARC(Pt(-2, 0), Pt(2, 0), Pt(0, 2)), 9)
        Dim dpInt As Point2d
        FindInt(Pt(0, 0), Pt(4, 4), Pt(0, 4), Pt(4, 0), dpInt)
        Assert.Equal(2.0, dpInt.X, 9)
        Assert.Equal(2.0, dpInt.Y, 9)
        Dim dpSquare As Point2d
        LinePt(Pt(1, 1), Pt(5, 1), 3, DEG2RAD(90), dpSquare)
        Assert.Equal(1.0, dpSquare.X, 9)
        Assert.Equal(4.0, dpSquare.Y, 9)
    End Sub

    <Fact>
    Public Sub MessageBox_ClosedWithItsXAnswersNothing()
        Ui.Run(Sub()
                   Ui.AnswerNextDialog("btn1")
                   Assert.Equal(2, CustomBox("Save the drawing?", 2))
                   Ui.AnswerNextDialog("X")
                   Assert.Equal(0, CustomBox("Save the drawing?", 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub SymbolList_HoldsTheFixedSymbolsAndTheSymFiles()
        File.WriteAllText(Path.Combine(sDir, "Patterns", "Symbols", "Star.sym"), "0" & vbLf & "EOF" & vbLf)
        File.WriteAllText(Path.Combine(sDir, "Patterns", "Symbols", "Notes.txt"), "")
        Ui.Run(Sub()
                   F.frmPatterns.btnPlaceSymbol.PerformClick()
                   Dim items = F.frmDockerOB.cboYP.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList()
                   ' The names DrawSymbols matches, then the two grain lines, then the files.
                   Assert.Equal({"Vertical Buttonhole", "Horizontal Buttonhole", "Circle", "Drill Hole", "One-way Grain", "Two-way Grain", "Place on Fold", "Star"}, items)
               End Sub)
    End Sub

    <Fact>
    Public Sub Settings_UnitsAndPrintMarksAreStored()
        Ui.Run(Sub()
                   udtGlobal.iUnits = 1
                   udtPrint.PrintMarks = False
                   UpdateSettings()
                   udtGlobal.iUnits = 0
                   udtPrint.PrintMarks = True
                   LoadSettings()
                   Assert.Equal(1, udtGlobal.iUnits)
                   Assert.Equal(2.54, udtGlobal.dUnits)
                   Assert.False(udtPrint.PrintMarks)
                   udtGlobal.iUnits = 0
                   udtPrint.PrintMarks = True
                   UpdateSettings()
                   LoadSettings()
               End Sub)
    End Sub

    <Fact>
    Public Sub Evaluation_SaveIsRefusedAndNothingIsWritten()
        Ui.Run(Sub()
                   gActiveCAD.AddLine(0, 0, 5, 0)
                   udtGlobal.CurrPath = sDir & "\Patterns\"
                   gsDrawingName = "Bodice.las"
                   Ui.AnswerNextDialog("btn0")
                   F.frmPatterns.btnSave.PerformClick()
                   Assert.False(File.Exists(Path.Combine(sDir, "Patterns", "Bodice.las")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Licence_AFileWithoutALicenceRowLeavesEvaluation()
        Dim sIni As String = Path.Combine(sDir, "pmt8.ini")
        Sql(sIni, "CREATE TABLE Settings (Program NVARCHAR(10), LicenseID INT, Password NVARCHAR(50));")
        Ui.Run(Sub()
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
                   F.frmPatterns.sbcboWidth.EditValue = 3
                   Assert.Equal(3, udtObj.Width)
                   F.frmPatterns.sbcboWidth.EditValue = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub Escape_ClosesTheUserStylesWindow()
        Ui.Run(Sub()
                   F.frmPatterns.btnStyles.PerformClick()
                   Assert.True(F.frmDockerOB.Visible)
                   F.frmPatterns.btnEscape.PerformClick()
                   Assert.False(F.frmDockerOB.Created)
               End Sub)
    End Sub

End Class
