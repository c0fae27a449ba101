Option Explicit On

''' <summary>
''' The pieces below the waist seam of the peplum and tail coat jackets (peplum front 132, peplum
''' back and tails 133), their belts (front 134, back 136), and the waist darts of the peplum
''' bodices. The peplum hangs from the bodice's waist line (Y = the raised waist) to the finished
''' length and widens to the hip.
''' </summary>
Module modDrawPeplums

    Private dpP0 As Point2d, dpP1 As Point2d

    ''' <summary>
    ''' Bodice waist dart of the peplum front: both legs from the waist up to the dart point, and
    ''' the dart centre.
    ''' </summary>
    Friend Sub PeplumFrontWaistDarts(ByVal DartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)

        DrawDartLeg(DartPoint, WaistRightDart)
        DrawDartLeg(DartPoint, WaistLeftDart)
        LocateMid(WaistRightDart, WaistLeftDart, dpP0)
        DrawDartCenter(DartPoint, dpP0)

    End Sub

    ''' <summary>
    ''' The back dart point is UBDartLength above the middle of the legs.
    ''' </summary>
    Friend Sub PeplumBackWaistDarts(ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)
        Dim DartPoint As Point2d

        LocateMid(WaistRightDart, WaistLeftDart, dpP0)
        DartPoint.X = dpP0.X
        DartPoint.Y = dpP0.Y + udtSetting.UBDartLength
        PeplumFrontWaistDarts(DartPoint, WaistRightDart, WaistLeftDart)

    End Sub

    ''' <summary>
    ''' Straight peplum front on layer 132: the waist seam from centre front to the side waist, the
    ''' side out to the hip width at the finished length, the hem and the centre front. A split
    ''' peplum rounds its centre front corner.
    ''' </summary>
    Friend Sub StraightPeplumFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Dim FinLength As Double, HemAllowance As Double
        Dim CfWaist As Point2d, SideHem As Point2d, CfHem As Point2d

        GetShirtFinLength(FinLength, HemAllowance)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colLFront)
        CfWaist.X = 0 : CfWaist.Y = FSideWaist.Y
        SideHem.X = -FHip : SideHem.Y = FinLength
        CfHem.X = 0 : CfHem.Y = FinLength
        AddLineBP(CfWaist, FSideWaist)
        AddLineBP(FSideWaist, SideHem)
        If udtStyleText.PeplumStyle = "Split" Then
            dpP0.X = -2 : dpP0.Y = FinLength
            dpP1.X = 0 : dpP1.Y = FinLength + 2
            AddArcBP(SideHem, dpP0, dpP1)
            DrawCF(CfWaist, dpP1)
        Else
            AddLineBP(SideHem, CfHem)
            DrawCF(CfWaist, CfHem)
        End If
        gdFHemline = FHip
        DrawPeplumLabel(132, colLFront, -FHip / 2, FSideWaist.Y, FinLength, "Peplum Front", 0)

    End Sub

    ''' <summary>
    ''' Straight peplum back on layer 133, from centre back to the side, as the front.
    ''' </summary>
    Friend Sub StraightPeplumBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)
        Dim FinLength As Double, HemAllowance As Double
        Dim CbWaist As Point2d, SideHem As Point2d, CbHem As Point2d

        GetShirtFinLength(FinLength, HemAllowance)
        gActiveCAD.SetLayer(-1, 133)
        gActiveCAD.SetColor(-1, colLBack)
        CbWaist.X = -gdBodyWidth : CbWaist.Y = BSideWaist.Y
        SideHem.X = -(gdBodyWidth - BHip) : SideHem.Y = FinLength
        CbHem.X = -gdBodyWidth : CbHem.Y = FinLength
        AddLineBP(CbWaist, BSideWaist)
        AddLineBP(BSideWaist, SideHem)
        AddLineBP(SideHem, CbHem)
        DrawCB(CbWaist, CbHem)
        gdBHemline = BHip
        DrawPeplumLabel(133, colLBack, -(gdBodyWidth - BHip / 2), BSideWaist.Y, FinLength, "Peplum Back", gdBackXOffset)

    End Sub

    ''' <summary>
    ''' The tails of a tail coat on layer 133: from the back waist seam they hang a hip depth below
    ''' the finished length, narrowing from the back waist width to two thirds of it, the outer
    ''' corner rounded.
    ''' </summary>
    Friend Sub TailCoatPeplum()
        Dim FinLength As Double, HemAllowance As Double, dTop As Double
        Dim CbWaist As Point2d, SideWaist As Point2d, SideHem As Point2d, CbHem As Point2d

        GetShirtFinLength(FinLength, HemAllowance)
        gActiveCAD.SetLayer(-1, 133)
        gActiveCAD.SetColor(-1, colLBack)
        dTop = udtSetting.RaiseWaist + If(udtStyle.BeltedBack, udtSetting.BeltWidth, 0)
        CbWaist.X = -gdBodyWidth : CbWaist.Y = dTop
        SideWaist.X = -gdBodyWidth + gdBWaistLength : SideWaist.Y = dTop
        CbHem.X = -gdBodyWidth : CbHem.Y = FinLength - udtSetting.HipDepth
        SideHem.X = -gdBodyWidth + gdBWaistLength * 2 / 3 : SideHem.Y = CbHem.Y + 1.5
        AddLineBP(CbWaist, SideWaist)
        AddLineBP(SideWaist, SideHem)
        dpP0.X = SideHem.X - 0.75 : dpP0.Y = CbHem.Y + 0.25
        AddArcBP(SideHem, dpP0, CbHem)
        DrawCB(CbWaist, CbHem)
        DrawPeplumLabel(133, colLBack, -gdBodyWidth + gdBWaistLength / 3, dTop, CbHem.Y, "Tails", gdBackXOffset)

    End Sub

    ''' <summary>
    ''' Grainline, name and seam allowance of a peplum piece, which is then moved 3 down from its
    ''' bodice and across by dShiftX (the offset the back bodice was moved by).
    ''' </summary>
    Private Sub DrawPeplumLabel(ByVal iLayerNum As Integer, ByVal LayerColor As Color, ByVal dX As Double, ByVal dTop As Double, ByVal dHem As Double,
                                ByVal sName As String, ByVal dShiftX As Double)

        dpP0.X = dX : dpP0.Y = dTop - 1
        dpP1.X = dX : dpP1.Y = dHem + 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = dX + 0.5 : dpP0.Y = dTop - 2
        gsPieceName = sName : DrawText(dpP0, iLayerNum)
        If udtSetting.SeamAll > 0 Then AddSeams(iLayerNum, LayerColor, True)
        dpP0.X = dShiftX : dpP0.Y = -3
        SeparatePieces(iLayerNum, dpP0)

    End Sub

    ''' <summary>
    ''' Front belt on layer 134: the front waist length long and twice BeltWidth deep, folded along
    ''' its middle, drawn below the pattern.
    ''' </summary>
    Friend Sub BeltFront()
        DrawBelt(134, colWaistband, 0, -gdFWaistLength, "Belt Front")
    End Sub

    Friend Sub BeltBack()
        DrawBelt(136, colBWaistband, -gdBodyWidth, -gdBodyWidth + gdBWaistLength, "Belt Back")
    End Sub

    Private Sub DrawBelt(ByVal iLayerNum As Integer, ByVal LayerColor As Color, ByVal dFromX As Double, ByVal dToX As Double, ByVal sName As String)
        Dim FinLength As Double, HemAllowance As Double, dTop As Double

        GetShirtFinLength(FinLength, HemAllowance)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        dTop = FinLength - udtSetting.HipDepth - 3
        dpP0.X = dFromX : dpP0.Y = dTop
        dpP1.X = dToX : dpP1.Y = dTop
        AddLineBP(dpP0, dpP1)
        dpP0.Y = dTop - udtSetting.BeltWidth * 2
        AddLineBP(dpP1, New Point2d With {.X = dToX, .Y = dpP0.Y})
        AddLineBP(New Point2d With {.X = dToX, .Y = dpP0.Y}, dpP0)
        AddLineBP(dpP0, New Point2d With {.X = dFromX, .Y = dTop})
        dpP0.Y = dTop - udtSetting.BeltWidth
        dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)
        gdBeltLength = Math.Abs(dToX - dFromX)
        dpP0.X = (dFromX + dToX) / 2 : dpP0.Y = dTop - udtSetting.BeltWidth / 2
        gsPieceName = sName : DrawText(dpP0, iLayerNum)
        If udtSetting.SeamAll > 0 Then AddSeams(iLayerNum, LayerColor, True)

    End Sub

End Module
