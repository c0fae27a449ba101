Option Explicit On

''' <summary>
''' The drafting steps that every upper-body style module shares: neckline and centre lines,
''' shoulder seams, armholes, side seams with their waist shaping, torso darts, casings and the
''' hemline of the body. Coordinates as in the style modules: centre front at X = 0, the waist at
''' Y = 0, the front side toward negative X, and the back drafted from centre back at X =
''' -gdBodyWidth toward the side.
''' </summary>
Module modDrawTorso

    Private dpP0 As Point2d, dpP1 As Point2d

    ''' <summary>
    ''' Works out the neck and shoulder points of the chart, then draws the centre front with its
    ''' closure and the front neckline shape on the given layer. Leaves gdpFNeckPt and gdpFShldPt
    ''' (and the back ones) for the shoulder and armhole steps.
    ''' </summary>
    Friend Sub DrawNecklineFront(ByVal FinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim FExtension As Double, BExtension As Double

        CalcNeckline()
        CalcNeckShoulderPoints()
        GetExtensions(FExtension, BExtension)
        DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)
        DrawFrontNeckline(FinLength, iLayerNum, LayerColor)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

    End Sub

    ''' <summary>
    ''' Draws the centre back with its closure and the back neck curve from the centre back neck to
    ''' gdpBNeckPt (worked out by the front neckline, so the front is drafted first); the length
    ''' goes to gdBNeckLength for collars and facings.
    ''' </summary>
    Friend Sub DrawNecklineBack(ByVal FinLength As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim FExtension As Double, BExtension As Double
        Dim CbNeckPt As Point2d

        GetExtensions(FExtension, BExtension)
        DrawCenterBack(FinLength - udtSetting.CbExtension, HemAllowance, BExtension, iLayerNum, LayerColor)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CbNeckPt)
        gdpCbNeck = CbNeckPt
        Select Case udtStyle.BNeckline
            Case enuBackNeckline.VCurved
                ' A vee back: straight from the side neck to the lowered centre back.
                AddLineBP(gdpBNeckPt, CbNeckPt)
                gdBNeckLength = LINELENGTH(gdpBNeckPt, CbNeckPt)
            Case Else
                ' Square to centre back for the first half inch, then up to the side neck.
                dpP1.X = CbNeckPt.X + 0.5
                dpP1.Y = CbNeckPt.Y
                AddArcBP(CbNeckPt, dpP1, gdpBNeckPt)
                gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' The casual and oversized styles: a neck opened to NeckWidth + 2.5 from centre front, the
    ''' centre front with its closure and the neck curve on layer 100. The casual styles then set
    ''' their shoulders level with this neck point.
    ''' </summary>
    Friend Sub OversizedShirtFrontNeckline(ByVal FinLength As Double, ByVal HemAllowance As Double)
        Dim FExtension As Double, BExtension As Double
        Dim CfNeckPt As Point2d

        CalcNeckline()
        CalcNeckShoulderPoints()
        gdpFNeckPt.X = -(udtSetting.NeckWidth + 2.5)

        GetExtensions(FExtension, BExtension)
        DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, NLayer100, colUFront)

        gActiveCAD.SetLayer(-1, NLayer100)
        gActiveCAD.SetColor(-1, colUFront)
        GetCfNeckPoint(CfNeckPt)
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)

    End Sub

    ''' <summary>
    ''' The back of OversizedShirtFrontNeckline: the neck opened the same amount from centre back,
    ''' level with the front neck point, with the centre back and the back neck curve on layer 104.
    ''' </summary>
    Friend Sub OversizedShirtBackNeckline(ByVal FinLength As Double, ByVal HemAllowance As Double)

        gdpBNeckPt.X = -(gdBodyWidth - (udtSetting.NeckWidth + 2.5))
        gdpBNeckPt.Y = gdpFNeckPt.Y
        DrawNecklineBack(FinLength, HemAllowance, NLayer104, colUBack)

    End Sub

    ''' <summary>
    ''' Draws the front shoulder seam from the neck point to ShoulderPt and keeps its length in
    ''' gdFShLth. ShoulderLeft and ShoulderRight come back as the ends of the middle section of the
    ''' seam (around the ShoulderDartPos point, half an inch each way) where shoulder gathers or
    ''' ease are marked.
    ''' </summary>
    Friend Sub DrawFrontShoulderLine(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)
        Dim MidPt As Point2d

        AddLineBP(NeckPt, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

        Locate(NeckPt, ShoulderPt, gdFShLth / 2 + udtSetting.ShoulderDartPos, MidPt)
        Locate(MidPt, ShoulderPt, 0.5, ShoulderRight)
        Locate(MidPt, NeckPt, 0.5, ShoulderLeft)
        If gbShoulderGathers Or gbShoulderEase Then
            CircleMarking(ShoulderLeft)
            CircleMarking(ShoulderRight)
        End If

    End Sub

    ''' <summary>
    ''' Draws the back shoulder seam to match the front one (gdFShLth). With a back shoulder dart
    ''' (BDarts 1) the back shoulder keeps its own length and the difference goes into a dart,
    ''' drawn with its legs and trued end. ShoulderPt comes back as the shoulder end used.
    ''' </summary>
    Friend Sub DrawBackShoulderLine(ByVal NeckPt As Point2d, ByRef ShoulderPt As Point2d)

        Select Case udtStyle.BDarts
            Case sBackDarts.eShldrDart
                gdpBShldPt = ShoulderPt
                CalcBackShoulderDarts()
                AddLineBP(gdpBNeckPt, gdpLeftBackDt)
                AddLineBP(gdpRightBackDt, gdpBShldPt)
                DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                If giComponentFlag <> 2 Then TrueBackShoulderDart()
                ShoulderPt = gdpBShldPt
            Case Else
                Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                AddLineBP(NeckPt, ShoulderPt)
                gdpBShldPt = ShoulderPt
        End Select

    End Sub

    ''' <summary>
    ''' Draws the whole front armhole from the shoulder point down to FArmDepth: an upper curve
    ''' through the hollow of the front (FChestWidth, FChestLevel) and a lower curve into the
    ''' underarm. The armhole may not reach wider than the chest line. gdFArmLength holds the
    ''' seam length for the sleeve cap.
    ''' </summary>
    Friend Sub DrawFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal FChest As Double, ByVal FArmDepth As Point2d)
        Dim UArmMid As Point2d, ArmscyeTop As Point2d, LArmMid As Point2d

        GetArmholeLandmarks(ShoulderPt, FArmDepth, 1, udtSetting.FChestWidth, udtSetting.FChestLevel, UArmMid, ArmscyeTop)
        If ArmscyeTop.X < -FChest Then ArmscyeTop.X = -FChest + 0.5
        GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
        DrawUpperFrontArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        DrawLowerFrontArmhole(ArmscyeTop, LArmMid, FArmDepth)
        CircleMarking(ArmscyeTop)
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub

    ''' <summary>
    ''' The back armhole, as DrawFrontArmhole with the back hollow (BChestWidth, BChestLevel).
    ''' gdBArmLength holds the seam length for the sleeve cap.
    ''' </summary>
    Friend Sub DrawBackArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal BArmDepth As Point2d)
        Dim UArmMid As Point2d, ArmscyeTop As Point2d, LArmMid As Point2d

        GetArmholeLandmarks(ShoulderPt, BArmDepth, -1, udtSetting.BChestWidth, udtSetting.BChestLevel, UArmMid, ArmscyeTop)
        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        DrawLowerBackArmhole(ArmscyeTop, LArmMid, BArmDepth)
        FilledCircleMarking(ArmscyeTop)
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub

    ''' <summary>
    ''' UArmMid just inside and below the shoulder point, and the armscye line (ArmscyeTop) halfway
    ''' down to the underarm, set in by the chest width and moved by the chest level; iSide is 1
    ''' for the front (centre at larger X) and -1 for the back.
    ''' </summary>
    Private Sub GetArmholeLandmarks(ByVal ShoulderPt As Point2d, ByVal ArmDepth As Point2d, ByVal iSide As Integer, ByVal dChestWidth As Double,
                                    ByVal dChestLevel As Double, ByRef UArmMid As Point2d, ByRef ArmscyeTop As Point2d)

        UArmMid.X = ShoulderPt.X + iSide * 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X + iSide * (0.25 - dChestWidth)
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - ArmDepth.Y) / 2 + dChestLevel

    End Sub

    ''' <summary>
    ''' The upper armhole curve from the shoulder through UArmMid to the armscye line (its length
    ''' in gdFArmTop / gdBArmTop) and the lower one from there through LArmMid into the underarm
    ''' (gdFArmBot / gdBArmBot).
    ''' </summary>
    Friend Sub DrawUpperFrontArmhole(ByVal ShoulderPt As Point2d, ByVal UArmMid As Point2d, ByVal ArmscyeTop As Point2d)
        gdFArmTop = DrawCurve(ShoulderPt, UArmMid, ArmscyeTop)
        gdpFMidArm = ArmscyeTop
    End Sub

    Friend Sub DrawUpperBackArmhole(ByVal ShoulderPt As Point2d, ByVal UArmMid As Point2d, ByVal ArmscyeTop As Point2d)
        gdBArmTop = DrawCurve(ShoulderPt, UArmMid, ArmscyeTop)
        gdpBMidArm = ArmscyeTop
    End Sub

    Friend Sub DrawLowerFrontArmhole(ByVal ArmscyeTop As Point2d, ByVal LArmMid As Point2d, ByVal FArmDepth As Point2d)
        gdFArmBot = DrawCurve(ArmscyeTop, LArmMid, FArmDepth)
        gdFLowerArmLength = gdFArmBot
        gdpFLowerArm = LArmMid
        gdpFArmDepth = FArmDepth
    End Sub

    Friend Sub DrawLowerBackArmhole(ByVal ArmscyeTop As Point2d, ByVal LArmMid As Point2d, ByVal BArmDepth As Point2d)
        gdBArmBot = DrawCurve(ArmscyeTop, LArmMid, BArmDepth)
        gdBLowerArmLength = gdBArmBot
        gdpBLowerArm = LArmMid
        gdpBArmDepth = BArmDepth
    End Sub

    Private Function DrawCurve(ByVal dpStart As Point2d, ByVal dpMid As Point2d, ByVal dpEnd As Point2d) As Double
        AddArcBP(dpStart, dpMid, dpEnd)
        Return LENGTHOFARC(dpStart, dpMid, dpEnd)
    End Function

    ''' <summary>
    ''' LArmMid comes back as the middle point of the lower front armhole: on the bisector of the
    ''' corner below the armscye line and level with the underarm, 1 in from the corner (at most
    ''' 60% of the way to the chord), so the curve scoops into the underarm.
    ''' </summary>
    Friend Sub GetFrontLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal FArmDepth As Point2d, ByRef LArmMid As Point2d)
        GetLowerArmholePoint(ArmscyeTop, FArmDepth, 1, LArmMid)
    End Sub

    ''' <summary>
    ''' The back armhole is shallower: 0.75 in from the corner.
    ''' </summary>
    Friend Sub GetBackLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d, ByRef LArmMid As Point2d)
        GetLowerArmholePoint(ArmscyeTop, BArmDepth, 0.75, LArmMid)
    End Sub

    Private Sub GetLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal ArmDepth As Point2d, ByVal dScoop As Double, ByRef LArmMid As Point2d)
        Dim Corner As Point2d, Chord As Point2d

        Corner.X = ArmscyeTop.X
        Corner.Y = ArmDepth.Y
        LocateMid(ArmscyeTop, ArmDepth, Chord)
        If LINELENGTH(Corner, Chord) * 0.6 < dScoop Then dScoop = LINELENGTH(Corner, Chord) * 0.6
        Locate(Corner, Chord, dScoop, LArmMid)

    End Sub

    ''' <summary>
    ''' Fitted side seam of the front: from the underarm to the side waist of the chosen waist fit,
    ''' curving out to the hip and straight down to the side hem. Flared hems draw their own side
    ''' seam from the underarm, so nothing is drawn for them here.
    ''' </summary>
    Friend Sub DrawFrontSideDarts(ByVal FArmDepth As Point2d, ByVal FSideHem As Point2d)

        If udtStyle.HemlineSweep = 2 Then Exit Sub
        GetSideWaists(gdpFSideWaist, dpP0)
        gdFSideseamLength = DrawSideSeam(FArmDepth, gdpFSideWaist, FSideHem)

    End Sub

    Friend Sub DrawBackSideDarts(ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d)

        If udtStyle.HemlineSweep = 2 Then Exit Sub
        GetSideWaists(dpP0, dpP1)
        DrawSideSeam(BArmDepth, dpP1, BSideHem)

    End Sub

    Private Sub GetSideWaists(ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d)
        Dim FChest As Double, BChest As Double, FWaist As Double, BWaist As Double, FHip As Double, BHip As Double

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

    End Sub

    ''' <summary>
    ''' Side seam from the underarm to the side waist and on over the hip (HipDepth below the
    ''' waist) to the side hem; returns its length.
    ''' </summary>
    Private Function DrawSideSeam(ByVal ArmDepth As Point2d, ByVal SideWaist As Point2d, ByVal SideHem As Point2d) As Double
        Dim SideHip As Point2d

        AddLineBP(ArmDepth, SideWaist)
        SideHip.X = SideHem.X
        SideHip.Y = -udtSetting.HipDepth
        Return LINELENGTH(ArmDepth, SideWaist) + DrawSideHip(SideWaist, SideHip, SideHem)

    End Function

    ''' <summary>
    ''' Side seam below the waist: a curve from the side waist to the hip (leaving the hip
    ''' straight up) and a straight line to the side hem; a hem above the hip ends the seam at the
    ''' hem. Returns the length drawn.
    ''' </summary>
    Private Function DrawSideHip(ByVal SideWaist As Point2d, ByVal SideHip As Point2d, ByVal SideHem As Point2d) As Double

        If SideHem.Y >= SideHip.Y Then
            AddLineBP(SideWaist, SideHem)
            Return LINELENGTH(SideWaist, SideHem)
        End If
        dpP0.X = SideHip.X
        dpP0.Y = SideHip.Y + 0.25
        AddArcBP(SideWaist, dpP0, SideHip)
        AddLineBP(SideHip, SideHem)
        Return LENGTHOFARC(SideHip, dpP0, SideWaist) + LINELENGTH(SideHip, SideHem)

    End Function

    ''' <summary>
    ''' Body of the front below the armhole: the hemline for the chosen hem shape and sweep (shirt
    ''' tail, weskit, flared or straight), after the side seam when a tummy adjustment leaves the
    ''' fitted side unshaped.
    ''' </summary>
    Friend Sub DrawTorsoFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
        Dim FChest As Double, BChest As Double, FHip As Double, BHip As Double
        Dim FinLength As Double, HemAllowance As Double

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        gdpFArmDepth = FArmDepth
        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj > 0 And udtStyle.HemlineSweep <> 2 Then
            dpP0.X = -FHip
            dpP0.Y = FinLength
            AddLineBP(FArmDepth, dpP0)
        End If

        Select Case udtStyle.HemShape
            Case HemShirtTail : ShirtTailFront(FArmDepth, FChest, ArmscyeTop)
            Case HemWeskit : WeskitHemlineFront(FArmDepth, ArmscyeTop)
            Case Else
                If udtStyle.HemlineSweep = 2 Then
                    FlaredHemlineFront(FArmDepth)
                Else
                    StraightHemlineFront(FArmDepth, ArmscyeTop)
                End If
        End Select

    End Sub

    Friend Sub DrawTorsoBack(ByVal BArmDepth As Point2d)
        Dim FChest As Double, BChest As Double, FHip As Double, BHip As Double
        Dim FinLength As Double, HemAllowance As Double

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        gdpBArmDepth = BArmDepth
        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj > 0 And udtStyle.HemlineSweep <> 2 Then
            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = FinLength
            AddLineBP(BArmDepth, dpP0)
        End If

        If udtStyle.HemShape = HemShirtTail Then
            ShirtTailBack(BArmDepth, BChest)
        ElseIf udtStyle.HemlineSweep = 2 Then
            FlaredHemlineBack(BArmDepth)
        Else
            StraightHemlineBack(BArmDepth)
        End If

    End Sub

    ''' <summary>
    ''' As DrawTorsoFront for the princess and gored styles, whose side front piece carries the
    ''' side seam and hem.
    ''' </summary>
    Friend Sub DrawGoredTorsoFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)

        gdpFArmDepth = FArmDepth
        Select Case udtStyle.HemShape
            Case HemShirtTail : GoredShirtTailFront(FArmDepth, ArmscyeTop)
            Case HemWeskit : WeskitGoredHemlineFront(FArmDepth, ArmscyeTop)
            Case Else
                If udtStyle.HemlineSweep = 2 Then
                    GoredFlaredHemlineFront(FArmDepth)
                Else
                    GoredStraightHemlineFront(FArmDepth, ArmscyeTop)
                End If
        End Select

    End Sub

    Friend Sub DrawGoredTorsoBack(ByVal BArmDepth As Point2d)

        gdpBArmDepth = BArmDepth
        If udtStyle.HemShape = HemShirtTail Then
            GoredShirtTailBack(BArmDepth)
        ElseIf udtStyle.HemlineSweep = 2 Then
            GoredFlaredHemlineBack(BArmDepth)
        Else
            GoredStraightHemlineBack(BArmDepth)
        End If

    End Sub

    ''' <summary>
    ''' One or two front torso (fish-eye) darts: legs at the waist either side of the dart line,
    ''' the upper point UFDartLength above and the lower point LFDartLength below the waist. The
    ''' second dart sits at gdF2DartPosition, or 2 further out when none is set.
    ''' </summary>
    Friend Sub DrawFrontWaistDarts()
        Dim dWidth As Double = GetFrontDartWidth()
        Dim dSecond As Double = If(gdF2DartPosition > 0, gdF2DartPosition, udtSetting.FTorsoDartPosition + 2)

        DrawTorsoDart(-udtSetting.FTorsoDartPosition, dWidth, udtSetting.UFDartLength, udtSetting.LFDartLength)
        If udtStyle.NumFTorsoDarts > 1 Then DrawTorsoDart(-dSecond, dWidth, udtSetting.UFDartLength, udtSetting.LFDartLength)

    End Sub

    Friend Sub DrawBackWaistDarts()
        Dim dWidth As Double = GetBackDartWidth()

        DrawTorsoDart(-(gdBodyWidth - udtSetting.BTorsoDartPosition), dWidth, udtSetting.UBDartLength, udtSetting.LBDartLength)
        If udtStyle.NumBTorsoDarts > 1 Then DrawTorsoDart(-(gdBodyWidth - udtSetting.BTorsoDartPosition - 2), dWidth, udtSetting.UBDartLength, udtSetting.LBDartLength)

    End Sub

    Private Sub DrawTorsoDart(ByVal dX As Double, ByVal dHalfWidth As Double, ByVal dUpper As Double, ByVal dLower As Double)
        Dim UpperPt As Point2d, LowerPt As Point2d, RightLeg As Point2d, LeftLeg As Point2d

        UpperPt.X = dX : UpperPt.Y = dUpper
        LowerPt.X = dX : LowerPt.Y = -dLower
        RightLeg.X = dX + dHalfWidth : RightLeg.Y = 0
        LeftLeg.X = dX - dHalfWidth : LeftLeg.Y = 0
        DrawDartLeg(UpperPt, RightLeg)
        DrawDartLeg(UpperPt, LeftLeg)
        DrawDartLeg(LowerPt, RightLeg)
        DrawDartLeg(LowerPt, LeftLeg)
        DrawDartCenter(UpperPt, LowerPt)

    End Sub

    ''' <summary>
    ''' Casing across the front at the waist: stitching lines CasingWidth apart from centre front
    ''' to the side; the casing length goes to gdFWaistLength for the elastic.
    ''' </summary>
    Friend Sub DrawFrontWaistCasing(ByVal FChest As Double)

        DrawCasing(0, -FChest)
        gdFWaistLength = FChest

    End Sub

    Friend Sub DrawBackWaistCasing(ByVal BChest As Double)

        DrawCasing(-gdBodyWidth, -(gdBodyWidth - BChest))
        gdBWaistLength = BChest

    End Sub

    Private Sub DrawCasing(ByVal dFromX As Double, ByVal dToX As Double)

        dpP0.X = dFromX : dpP0.Y = udtSetting.CasingWidth / 2
        dpP1.X = dToX : dpP1.Y = udtSetting.CasingWidth / 2
        DrawMarkings(dpP0, dpP1)
        dpP0.Y = -udtSetting.CasingWidth / 2
        dpP1.Y = -udtSetting.CasingWidth / 2
        DrawMarkings(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Box pleat cut on at centre back: the back is extended by twice PleatWidth, with the pleat
    ''' fold marked at one PleatWidth, closed at the neck and hem, and the hem allowance below.
    ''' </summary>
    Friend Sub DrawCenterBackBoxPleat(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)
        Dim OuterNeck As Point2d, OuterHem As Point2d

        OuterNeck.X = CbNeckPt.X - udtSetting.PleatWidth * 2 : OuterNeck.Y = CbNeckPt.Y
        OuterHem.X = OuterNeck.X : OuterHem.Y = CbHem.Y
        AddLineBP(CbNeckPt, OuterNeck)
        AddLineBP(OuterNeck, OuterHem)
        AddLineBP(OuterHem, CbHem)
        dpP0.X = CbNeckPt.X - udtSetting.PleatWidth : dpP0.Y = CbNeckPt.Y
        dpP1.X = dpP0.X : dpP1.Y = CbHem.Y
        DrawMarkings(dpP0, dpP1)
        If HemAllowance > 0 Then
            dpP0.X = OuterHem.X : dpP0.Y = CbHem.Y - HemAllowance
            dpP1.X = CbHem.X : dpP1.Y = dpP0.Y
            DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Lower back of the action-pleat sheath with a straight skirt: the waist seam from the pleat
    ''' seam to the side, the side seam over the hip to the hem and the straight hemline to centre
    ''' back.
    ''' </summary>
    Friend Sub SheathActionPleatStraightSkirtBack(ByVal WaistLeft As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        DrawSheathSkirtBack(WaistLeft, BSideWaist, BHip, 0)
    End Sub

    ''' <summary>
    ''' As SheathActionPleatStraightSkirtBack, with the side flared HemFlare out at the hem below
    ''' the hip and the hem curved to meet centre back square.
    ''' </summary>
    Friend Sub SheathActionPanelFlaredSkirtBack(ByVal WaistLeft As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        DrawSheathSkirtBack(WaistLeft, BSideWaist, BHip, udtSetting.HemFlare)
    End Sub

    Private Sub DrawSheathSkirtBack(ByVal WaistLeft As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double, ByVal dFlare As Double)
        Dim FinLength As Double, HemAllowance As Double
        Dim BSideHip As Point2d, BSideHem As Point2d, CbHem As Point2d

        GetShirtFinLength(FinLength, HemAllowance)
        AddLineBP(WaistLeft, BSideWaist)
        BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
        BSideHem.X = BSideHip.X + dFlare : BSideHem.Y = FinLength + dFlare / 4
        DrawSideHip(BSideWaist, BSideHip, BSideHem)
        CbHem.X = -gdBodyWidth : CbHem.Y = FinLength
        If dFlare = 0 Then
            DrawHemline(BSideHem, CbHem)
            gdBHemline = LINELENGTH(BSideHem, CbHem)
        Else
            dpP1.X = CbHem.X + 3 : dpP1.Y = FinLength
            DrawHemlineCurve(CbHem, dpP1, BSideHem)
            gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem)
        End If
        If udtSetting.SeamAll <= 0 Then Exit Sub
        dpP0.X = BSideHem.X + udtSetting.SeamAll : dpP0.Y = BSideHem.Y - HemAllowance
        dpP1.X = CbHem.X : dpP1.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        dpP1.X = BSideHem.X + udtSetting.SeamAll : dpP1.Y = BSideHem.Y
        DrawHemlineSeam(dpP1, dpP0)

    End Sub

End Module
