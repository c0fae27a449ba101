Option Explicit On

''' <summary>
''' The hem allowance of flared hems. A flared hem is turned up along a curve, so its allowance
''' is the hem curve moved down by the allowance, and its side edge is the side seam reflected
''' across the hem line (it slopes back in, so the turned-up allowance lies flat against the flare).
''' </summary>
Module modPantLengths

    ''' <summary>
    ''' Draws the allowance below the hem from HemStart to HemEnd (a curve through a point 3 in from
    ''' the side, as the hems are drawn) with the side edge at SideHem, below the side seam from ArmDepth.
    ''' </summary>
    Private Sub DrawFlaredHemAllowance(ByVal ArmDepth As Point2d, ByVal SideHem As Point2d, ByVal OtherHem As Point2d)
        Dim HemAllowance As Double
        Dim dpSide, dpMid, dpOther, dpEdge As Point2d

        GetHemAllowance(HemAllowance)
        If HemAllowance = 0 Then Exit Sub

        'the hem curve lowered by the allowance
        dpSide.X = SideHem.X : dpSide.Y = SideHem.Y - HemAllowance
        dpOther.X = OtherHem.X : dpOther.Y = OtherHem.Y - HemAllowance
        dpMid.X = OtherHem.X + Math.Sign(SideHem.X - OtherHem.X) * 3
        dpMid.Y = OtherHem.Y - HemAllowance

        'the side seam reflected across the hem line
        Dim dRise As Double = ArmDepth.Y - SideHem.Y
        dpEdge.Y = SideHem.Y - HemAllowance
        dpEdge.X = If(dRise = 0, SideHem.X, SideHem.X + (ArmDepth.X - SideHem.X) * HemAllowance / dRise)

        gActiveCAD.SetColor(-1, colSeams)
        AddArcBP(dpEdge, dpMid, dpOther)
        AddLineBP(SideHem, dpEdge)
        AddLineBP(OtherHem, dpOther)
    End Sub

    Friend Sub DrawFlaredFrontHemline(ByVal FArmDepth As Point2d, ByVal FSideHem As Point2d, ByVal CenterHem As Point2d)
        DrawFlaredHemAllowance(FArmDepth, FSideHem, CenterHem)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    Friend Sub DrawFlaredBackHemline(ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d, ByVal CenterHem As Point2d)
        DrawFlaredHemAllowance(BArmDepth, BSideHem, CenterHem)
        gActiveCAD.SetColor(-1, colUBack)
    End Sub

    Friend Sub DrawFlaredGoredFrontHemline(ByVal FArmDepth As Point2d, ByVal DartHem As Point2d, ByVal FSideHem As Point2d)
        DrawFlaredHemAllowance(FArmDepth, FSideHem, DartHem)
        gActiveCAD.SetColor(-1, colUSFront)
    End Sub

    Friend Sub DrawFlaredGoredBackHemline(ByVal BArmDepth As Point2d, ByVal DartHem As Point2d, ByVal BSideHem As Point2d)
        DrawFlaredHemAllowance(BArmDepth, BSideHem, DartHem)
        gActiveCAD.SetColor(-1, colUSBack)
    End Sub

End Module
