''' <summary>
''' The shapes of drafted pieces: each piece's outline, seam allowance and markings keep to it, with
''' no spike, doubled-back curve or dart past its edges.
''' </summary>
Public Class PieceShapeTests

    ' The dress shirt's back yoke (132) takes the front's shoulder strip turned onto its shoulder
    ' seam, so it is no wider than the back (104), not a spike out past the shoulder.
    <Fact>
    Public Sub DressShirtYoke_KeepsToTheShoulder()
        DraftingRuleTests.DraftAndCheck("btnShirts", Sub(cad) Assert.True(DesignerJobTests.PieceWidth(cad, 132) < DesignerJobTests.PieceWidth(cad, 104),
                                                                          DesignerJobTests.PieceWidth(cad, 132) & " / " & DesignerJobTests.PieceWidth(cad, 104)),
                                        "Style", "Dress Shirt")
    End Sub

    ' The fitting shirt is drafted down to the fitting shell's length, so its front (100) and back
    ' (104) reach well below their waist darts' lower points.
    <Fact>
    Public Sub FittingShirt_ReachesPastItsWaistDarts()
        DraftingRuleTests.DraftAndCheck("btnSlopers", Sub(cad)
                                                          For Each iLayer In {100, 104}
                                                              Dim dLow As Double = DraftingRuleTests.Span(cad, iLayer, 1, 8)(0)
                                                              Assert.True(dLow < -udtSetting.LFDartLength - 1, iLayer & ": " & dLow)
                                                          Next
                                                      End Sub, "Style", "Fitting Shirt", "Number Front Waist Darts", "Two", "Number Back Waist Darts", "Two")
    End Sub

    ' The fitting dress front's seam allowance (kind 19) runs outside its side seam from the waist
    ' to the hip, not back across it.
    <Fact>
    Public Sub FittingDressFront_SeamAllowanceOutsideTheHip()
        DraftingRuleTests.DraftAndCheck("btnSlopers", Sub(cad)
                                                          Dim x, y As Double
                                                          For Each h In DesignerJobTests.Entities(cad, 100).Where(Function(e) cad.GetKind(e) = 19)
                                                              Dim i As Integer = 0
                                                              Do While cad.GetPoint(h, i, x, y)
                                                                  If y < -0.01 AndAlso y > -udtSetting.HipDepth Then Assert.True(x < gdpFSideWaist.X, x & ", " & y)
                                                                  i += 1
                                                              Loop
                                                          Next
                                                      End Sub, "Style", "Fitting Dress")
    End Sub

    ' The shipped wild style Banded_Tank opens with the neck and shoulder its designer style sets:
    ' its band pieces (102, 105) end at the shoulder no higher than the designer's (a quarter inch),
    ' not in long points above it.
    <Fact>
    Public Sub BandedTankWildStyle_BandsEndAtTheShoulder()
        Dim d As New List(Of Double)
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              DesignerJobTests.Home("btnWildStyles")
                              Forms.frmWildStyles.GetStyleName("Banded_Tank", 2)
                              Click(Forms.frmWildStyles.btnPatterns)
                              Application.DoEvents()
                              d.AddRange({102, 105}.Select(Function(l) DraftingRuleTests.Span(Forms.frmShirts.CAD1, l, 1, 8, 19)(1)))
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        DraftingRuleTests.DraftAndCheck("btnShirts", Sub(cad)
                                                         Dim dTop() As Double = {102, 105}.Select(Function(l) DraftingRuleTests.Span(cad, l, 1, 8, 19)(1)).ToArray()
                                                         Assert.True(d(0) < dTop(0) + 0.25 AndAlso d(1) < dTop(1) + 0.25, String.Join(" ", d) & " / " & String.Join(" ", dTop))
                                                     End Sub, "Style", "Banded Tank")
    End Sub

End Class
