Option Explicit On

''' <summary>
''' Necklines that fold back or carry a collar cut in one with the front (lapels, reveres, shawl
''' collars, bands), the neck openings of the peplum bodices and vest linings, and the facings
''' cut from the neckline. A lapel or shawl turns back along the roll line, from the break point
''' on the front edge (FExtension out from centre front, at the centre front neck depth) to a point
''' one inch past the neck point on the line of the shoulder.
''' </summary>
Module modDrawNecklines

    Private Const RightAngle As Double = Math.PI / 2
    Private dpP0 As Point2d, dpP1 As Point2d
    Private BreakPt As Point2d, RollTop As Point2d, CfNeckPt As Point2d

    ''' <summary>
    ''' Break point, roll line top and centre front neck for the current chart and closure; the
    ''' roll line is drawn as a marking. A vest without a collar rolls from the neck point itself.
    ''' </summary>
    Private Sub GetRollLine(ByVal bCollar As Boolean)
        Dim FExtension As Double, BExtension As Double

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        BreakPt.X = FExtension
        BreakPt.Y = CfNeckPt.Y
        If bCollar Then
            Locate(gdpFNeckPt, gdpFShldPt, -1, RollTop)
        Else
            RollTop = gdpFNeckPt
        End If
        gdpRollLineTop = RollTop
        DrawMarkings(BreakPt, RollTop)

    End Sub

    ''' <summary>
    ''' Lapel (bNotch) or revere on the front: the gorge line from the neck point to the roll line,
    ''' the notch out to the lapel point LapelWidth from the roll line, and the lapel edge curved
    ''' (LapelShape 2) or straight down to the break point. gdFNeckLength is the neck to gorge
    ''' length the collar is sewn to.
    ''' </summary>
    Private Sub DrawLapel(ByVal bNotch As Boolean, ByVal bCollar As Boolean, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim Gorge As Point2d, Notch As Point2d, LapelPt As Point2d, EdgeMid As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetRollLine(bCollar)

        Locate(RollTop, BreakPt, 2 + udtSetting.NotchDepth, Gorge)
        AddLineBP(gdpFNeckPt, Gorge)
        gdFNeckLength = LINELENGTH(gdpFNeckPt, Gorge)

        Locate(Gorge, RollTop, udtSetting.NotchDepth, dpP0)
        LinePt(dpP0, RollTop, udtSetting.LapelWidth, -RightAngle, LapelPt)
        If bNotch Then
            LinePt(Gorge, RollTop, udtSetting.NotchWidth, -RightAngle, Notch)
            AddLineBP(Gorge, Notch)
            AddLineBP(Notch, LapelPt)
        Else
            AddLineBP(Gorge, LapelPt)
        End If

        LocateMid(LapelPt, BreakPt, EdgeMid)
        LinePt(EdgeMid, BreakPt, If(udtStyle.LapelShape = 2, 0.75, 0.125), -RightAngle, EdgeMid)
        AddArcBP(LapelPt, EdgeMid, BreakPt)
        FilledCircleMarking(BreakPt)

    End Sub

    Friend Sub LapelNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        DrawLapel(True, True, iLayerNum, LayerColor)
    End Sub

    Friend Sub RevereNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        DrawLapel(False, True, iLayerNum, LayerColor)
    End Sub

    ''' <summary>
    ''' A formal vest has no collar behind the neck, so its lapel rolls from the neck point.
    ''' </summary>
    Friend Sub LapelVestNeckline()
        DrawLapel(True, False, NLayer100, colUFront)
    End Sub

    Friend Sub RevereVestNeckline()
        DrawLapel(False, False, NLayer100, colUFront)
    End Sub

    ''' <summary>
    ''' Shawl collar cut in one with the front: the under-collar seam runs from the neck point along
    ''' the roll line extended by the back neck length to the collar's centre back, which is
    ''' CollarWidth wide; the outer edge curves from there down to the break point. A wing collar
    ''' puts a point on the outer edge, a notched one cuts a notch into it.
    ''' </summary>
    Private Sub DrawShawl(ByVal iShawl As Integer, ByVal dBackNeck As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim CbStand As Point2d, CbEdge As Point2d, EdgeMid As Point2d, dRoll As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetRollLine(dBackNeck > 0)

        dRoll = LINELENGTH(BreakPt, RollTop)
        Locate(BreakPt, RollTop, dRoll + dBackNeck, CbStand)
        AddLineBP(gdpFNeckPt, CbStand)
        gdFNeckLength = LINELENGTH(gdpFNeckPt, CbStand)
        LinePt(CbStand, BreakPt, udtSetting.CollarWidth, RightAngle, CbEdge)
        DrawCB(CbStand, CbEdge)

        Locate(BreakPt, RollTop, dRoll * 0.6, dpP0)
        Select Case iShawl
            Case eShawlType.WingCollar
                LinePt(dpP0, RollTop, udtSetting.CollarWidth + 1, -RightAngle, EdgeMid)
                AddLineBP(CbEdge, EdgeMid)
                AddLineBP(EdgeMid, BreakPt)
            Case eShawlType.NotchedCollar
                Dim NotchIn As Point2d, NotchTop As Point2d
                LinePt(dpP0, RollTop, udtSetting.CollarWidth, -RightAngle, EdgeMid)
                Locate(dpP0, RollTop, udtSetting.NotchWidth, dpP1)
                LinePt(dpP1, RollTop, udtSetting.CollarWidth, -RightAngle, NotchTop)
                Locate(EdgeMid, dpP0, udtSetting.NotchDepth, NotchIn)
                AddLineBP(CbEdge, NotchTop)
                AddLineBP(NotchTop, NotchIn)
                AddLineBP(NotchIn, EdgeMid)
                AddLineBP(EdgeMid, BreakPt)
            Case Else
                LinePt(dpP0, RollTop, udtSetting.CollarWidth, -RightAngle, EdgeMid)
                AddArcBP(CbEdge, EdgeMid, BreakPt)
        End Select
        FilledCircleMarking(BreakPt)

    End Sub

    Friend Sub ShawlCollar(ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        DrawShawl(eShawlType.OpenFront, BackNeckLength(), iLayerNum, LayerColor)
    End Sub

    Friend Sub WingShawlCollar(ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        DrawShawl(eShawlType.WingCollar, BackNeckLength(), iLayerNum, LayerColor)
    End Sub

    Friend Sub NotchedShawlCollar(ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        DrawShawl(eShawlType.NotchedCollar, BackNeckLength(), iLayerNum, LayerColor)
    End Sub

    ''' <summary>
    ''' The back neck length of the chart (the back is drafted after the front).
    ''' </summary>
    Private Function BackNeckLength() As Double
        Dim CbNeckPt As Point2d

        GetCbNeckPoint(CbNeckPt)
        dpP1.X = CbNeckPt.X + 0.5 : dpP1.Y = CbNeckPt.Y
        Return LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
    End Function

    ''' <summary>
    ''' The formal vest's shawl lies flat from the neck point and ends at the shoulder, so it has no
    ''' back neck part.
    ''' </summary>
    Friend Sub ShawlVestCollar()
        DrawShawl(eShawlType.OpenFront, 0, NLayer100, colUFront)
    End Sub

    ''' <summary>
    ''' Shelley neckline: a jewel neck whose front edge turns back above the top button, so the fold
    ''' line runs from the front edge four inches below the neck up to the neck point.
    ''' </summary>
    Friend Sub ShelleyNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim FExtension As Double, BExtension As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        DrawJewelNeckline(gdpFNeckPt)
        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y - 4
        DrawMarkings(dpP0, gdpFNeckPt)

    End Sub

    ''' <summary>
    ''' Band neckline: a jewel neck finished with a band CollarBandWidth wide that carries on down
    ''' the centre front to the hem; the band's seam line is marked on the front.
    ''' </summary>
    Friend Sub BandNeckline(ByVal FinLength As Double)
        Dim BandNeck As Point2d

        DrawJewelNeckline(gdpFNeckPt)
        GetCfNeckPoint(CfNeckPt)
        BandNeck.X = -udtSetting.CollarBandWidth
        BandNeck.Y = CfNeckPt.Y - udtSetting.CollarBandWidth
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.CollarBandWidth, dpP0)
        dpP1.X = BandNeck.X - 0.25
        dpP1.Y = BandNeck.Y
        DrawArcMarkings(dpP0, dpP1, BandNeck)
        dpP1.X = BandNeck.X
        dpP1.Y = FinLength
        DrawMarkings(BandNeck, dpP1)

    End Sub

    ''' <summary>
    ''' Neck and shoulder points of the chart, the centre front of the lining down to FinLength and
    ''' its front neckline on the current lining layer; the back lining takes gdpBNeckPt.
    ''' </summary>
    Friend Sub LiningNecklines(ByVal FinLength As Double, ByVal BackFinLength As Double, ByVal HemAllowance As Double)
        Dim CbNeckPt As Point2d

        CalcNeckline()
        CalcNeckShoulderPoints()
        GetCfNeckPoint(CfNeckPt)
        dpP1.X = 0
        dpP1.Y = FinLength - HemAllowance
        DrawCF(CfNeckPt, dpP1)
        gdFinCFLength = LINELENGTH(CfNeckPt, dpP1)
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)
        GetCbNeckPoint(CbNeckPt)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        gdFinCBLength = LINELENGTH(CbNeckPt, dpP1)

    End Sub

    ''' <summary>
    ''' The peplum bodices end at the (raised) waist: their necklines and centre lines run down to
    ''' FrontFinLength with a seam, not a hem, allowance.
    ''' </summary>
    Friend Sub PeplumFrontNeckline(ByVal FrontFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        DrawNecklineFront(FrontFinLength, udtSetting.SeamAll, iLayerNum, LayerColor)
    End Sub

    Friend Sub PeplumBackNeckline(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        DrawNecklineBack(BackFinLength, udtSetting.SeamAll, iLayerNum, LayerColor)
    End Sub

    ''' <summary>
    ''' Front facing (layer 129) and back neck facing (layer 130) of the current style: the facing
    ''' follows the neckline and front edge and is FacingWidth wide inside them, down to the hem.
    ''' </summary>
    Friend Sub DrawFacing()
        Dim FinLength As Double, HemAllowance As Double, FExtension As Double, BExtension As Double
        Dim ShldFacing As Point2d, InnerNeck As Point2d, InnerHem As Point2d

        gActiveCAD.ClearDrawing()
        GetShirtFinLength(FinLength, HemAllowance)
        CalcNeckline()
        CalcNeckShoulderPoints()
        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
        dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y
        If FExtension > 0 Then AddLineBP(CfNeckPt, dpP0)
        dpP1.X = FExtension : dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, ShldFacing)
        AddLineBP(gdpFNeckPt, ShldFacing)
        InnerNeck.X = -udtSetting.FacingWidth : InnerNeck.Y = CfNeckPt.Y - udtSetting.FacingWidth
        InnerHem.X = InnerNeck.X : InnerHem.Y = FinLength
        dpP0.X = InnerNeck.X - 0.25 : dpP0.Y = InnerNeck.Y + 0.25
        AddArcBP(ShldFacing, dpP0, InnerNeck)
        AddLineBP(InnerNeck, InnerHem)
        AddLineBP(InnerHem, dpP1)
        gdFacingLength = CfNeckPt.Y - FinLength
        gdFacingWidth = udtSetting.FacingWidth + FExtension
        dpP0.X = InnerNeck.X + 0.25 : dpP0.Y = InnerNeck.Y - 2
        gsPieceName = "Front Facing" : DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        DrawBackFacing(True)

    End Sub

    Private Sub DrawBackFacing(ByVal bSeparate As Boolean)
        Dim CbNeckPt As Point2d, ShldFacing As Point2d, InnerCb As Point2d

        gActiveCAD.SetLayer(-1, 130)
        gActiveCAD.SetColor(-1, colFacingBack)
        GetCbNeckPoint(CbNeckPt)
        dpP1.X = CbNeckPt.X + 0.5 : dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, gdpBNeckPt)
        Locate(gdpBNeckPt, gdpBShldPt, udtSetting.FacingWidth, ShldFacing)
        AddLineBP(gdpBNeckPt, ShldFacing)
        InnerCb.X = CbNeckPt.X : InnerCb.Y = CbNeckPt.Y - udtSetting.FacingWidth
        dpP1.X = InnerCb.X + 0.5 : dpP1.Y = InnerCb.Y
        AddArcBP(InnerCb, dpP1, ShldFacing)
        DrawCB(CbNeckPt, InnerCb)
        dpP0.X = CbNeckPt.X + 0.5 : dpP0.Y = InnerCb.Y + 0.25
        gsPieceName = "Back Facing" : DrawText(dpP0, 130)
        If udtSetting.SeamAll > 0 Then AddSeams(130, colFacingBack, True)
        If bSeparate Then
            dpP0.X = gdBodyWidth - 4 : dpP0.Y = 0
            SeparatePieces(130, dpP0)
        End If

    End Sub

    ''' <summary>
    ''' Facing of a shawl collar: the shawl's outline with the front edge down to the hem, and the
    ''' inner facing edge from the shoulder FacingWidth along it down to the hem; with the back neck
    ''' facing.
    ''' </summary>
    Friend Sub BandNeckFacing()
        Dim FinLength As Double, HemAllowance As Double
        Dim ShldFacing As Point2d, InnerHem As Point2d

        gActiveCAD.ClearDrawing()
        GetShirtFinLength(FinLength, HemAllowance)
        CalcNeckline()
        CalcNeckShoulderPoints()
        DrawShawl(udtStyle.ShawlType, BackNeckLength(), 129, colFacingFront)

        dpP1.X = BreakPt.X : dpP1.Y = FinLength
        AddLineBP(BreakPt, dpP1)
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, ShldFacing)
        AddLineBP(gdpFNeckPt, ShldFacing)
        InnerHem.X = -udtSetting.FacingWidth : InnerHem.Y = FinLength
        dpP0.X = InnerHem.X - 0.25 : dpP0.Y = (ShldFacing.Y + FinLength) / 2
        AddArcBP(ShldFacing, dpP0, InnerHem)
        AddLineBP(InnerHem, dpP1)
        gdFacingLength = LINELENGTH(BreakPt, dpP1)
        dpP0.X = InnerHem.X + 0.25 : dpP0.Y = CfNeckPt.Y - 2
        gsPieceName = "Front Facing" : DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        DrawBackFacing(True)

    End Sub

End Module
