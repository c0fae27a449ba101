' Draws vest and banded-tank pattern pieces into the active CAD drawing. Each routine reads chest,
' waist and hip widths and the shared neck and shoulder points, builds outlines from lines and
' three-point arcs on one layer per piece, then adds seam allowances and labels and moves pieces
' apart. All routines share one frame: center front on X = 0, center back on X = -gdBodyWidth,
' waist on Y = 0, and the hem at FinLength, which is below the waist when taken as
' -udtSetting.FinLength. The module-level points and widths are scratch state shared by every
' routine. Back routines read values their front routine leaves behind (gdFShLth, HemAllowance,
' FArmDepth), so ClassicVestFront, ClassicVestLiningFront, BoleroVestFront and FormalVest each end
' by calling their back routine, and BandedTankBack also reads gdFShLth. Measured lengths go into
' global gd* fields.
Option Explicit On

Imports CADEngineCameo.NET
Imports DorriVan.modLayerConstants
Imports DorriVan.modStructures


Module modVests
    ''' <summary>
    ''' Result of gActiveCAD.Last; extended data is attached to the latest entity only when this
    ''' comes back True.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Working copies of neck, shoulder and center back points; most routines reload them from the
    ''' global gdp* points or measurements before use, so a value left by an earlier routine does
    ''' not carry over.
    ''' </summary>
    Dim CbNeckPt As Point2d
    Dim CbHem As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim BNeckPt As Point2d

    Dim FUDartPoint As Point2d
    Dim WaistRightDart As Point2d
    Dim WaistLEftDart As Point2d

    ''' <summary>
    ''' General scratch points reassigned many times inside each routine; a value holds only until
    ''' the next assignment, so moving steps around can silently feed the wrong point into a later
    ''' call.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d

    ''' <summary>
    ''' Waist dart widths: taken from udtSetting.DartWidth in most routines, but
    ''' ClassicVestLiningFront derives FWDart from hip and waist.
    ''' </summary>
    Dim FWDart As Double
    Dim BWDart As Double

    Dim FSideHem As Point2d
    Dim BArmDepth As Point2d


    Dim BSideWaist As Point2d
    Dim ArmscyeTop As Point2d
    Dim UArmMid As Point2d
    Dim LArmMid As Point2d

    Dim FSideWaist As Point2d
    Dim BSideHem As Point2d
    Dim DartPoint As Point2d

    ''' <summary>
    ''' Half-body widths filled by GetChest, GetWaist and GetHip; front widths are measured left
    ''' from center front at X = 0, back widths right from center back at X = -gdBodyWidth.
    ''' </summary>
    Dim FChest As Double
    Dim Cwd As Double
    Dim FSw As Double
    ''' <summary>
    ''' Armhole depth level, recomputed per routine as Cf - Cb / 3 less 1 (banded tank, bolero) or 2
    ''' (classic and formal vests); Cf = 16 and Cb = 15 give 10 or 9.
    ''' </summary>
    Dim Depth As Double
    Dim FWaist As Double
    Dim BWaist As Double
    ''' <summary>
    ''' Lower reference for the front dart legs, derived from FinLength; the legs are extended past
    ''' it before being cut at the hem curve.
    ''' </summary>
    Dim WDartLength As Double
    Dim FrontFinLength As Double
    Dim FNeckPt As Point2d
    Dim FShoulderPt As Point2d
    ''' <summary>
    ''' Hem level: negative (below the waist) in the classic and formal fronts, 0 for the bolero so
    ''' the hem is the waist, and a positive height in FormalVestBack.
    ''' </summary>
    Dim FinLength As Double
    Dim FHip As Double
    Dim BHip As Double

    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim Int1 As Point2d
    Dim Int2 As Point2d
    Dim lReturnVal As Long = 0
    ''' <summary>
    ''' Set by ClassicVestFront and read, without being reset, by ClassicVestBack when it draws the
    ''' back neckline.
    ''' </summary>
    Dim HemAllowance As Double
    Dim Cb As Double
    Dim FArmDepth As Point2d
    Dim BChest As Double
    ''' <summary>
    ''' Draws the banded tank front on layer 100 and an upper band piece on layer 102. The band
    ''' holds the neck edge, shoulder and armhole down to 2 below the arm depth. The curve from that
    ''' point back to CtrBNeck is drawn on both layers so the two pieces share the seam. It stores
    ''' gdFShLth, gdFNeckLength, gdFArmLength and gdFSideseamLength, and gdFShLth must be set here
    ''' before BandedTankBack runs.
    ''' </summary>
    Friend Sub BandedTankFront()
        Try

            GetShirtFinLength(FrontFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints()

            ' Example: Cf = 16, Cb = 15 gives Depth = 16 - 5 - 1 = 10.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FArmDepth.X = -FChest
            ' Arm depth lies FChest left of center front and Armdrop below Depth.
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -FWaist
            FSideWaist.Y = 0

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            Dim dpBotCF As Point2d
            Dim dpTopCF As Point2d
            dpTopCF.X = 0
            dpTopCF.Y = udtMeas.Cf - udtSetting.FNeckDepth
            dpBotCF.X = 0
            dpBotCF.Y = FrontFinLength - udtSetting.CfExtension

            ' Side seam length is the straight distance from arm depth to side hem.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            FNeckPt.X = gdpFNeckPt.X
            FNeckPt.Y = gdpFNeckPt.Y

            FShoulderPt.X = gdpFShldPt.X
            FShoulderPt.Y = gdpFShldPt.Y

            ' The shoulder point is placed from the neck point using ShoulderLength, then gdFShLth
            ' re-measures the result, so it always holds the shoulder as drawn.
            Locate(FShoulderPt, FNeckPt, -udtSetting.ShoulderLength, FShoulderPt)

            gdFShLth = LINELENGTH(FNeckPt, FShoulderPt)

            ' UArmMid, 0.125 toward center front and 0.75 below the shoulder, shapes the upper
            ' armhole arc.
            UArmMid.X = FShoulderPt.X + 0.125
            UArmMid.Y = FShoulderPt.Y - 0.75

            ' ArmscyeTop sits FChestWidth left of the shoulder (less 0.25) and midway between
            ' Depth and Cf plus FChestLevel; Cf = 16 and Depth = 10 give Y = 13 + FChestLevel.
            ArmscyeTop.X = FShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawCF(dpTopCF, dpBotCF)

            ' Tags the center front line as a mirror line; this has to follow DrawCF directly
            ' because Last reads the latest entity, and any entity drawn in between would get the
            ' tag instead.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetMirrorLineXData(glEHandle0)
            End If
            ' With a seam allowance the center front line is extended SeamAll past the neck and
            ' HemAllowance past the bottom point, so it runs through the allowances.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = dpTopCF.X
                dpP0.Y = dpTopCF.Y + udtSetting.SeamAll
                DrawCF(dpTopCF, dpP0)
                dpP0.Y = dpBotCF.Y - HemAllowance
                DrawCF(dpBotCF, dpP0)
            End If

            dpP1.X = -0.25
            dpP1.Y = dpTopCF.Y

            dpP2.X = FNeckPt.X + 1 + udtSetting.FNeckWidth
            dpP2.Y = dpTopCF.Y + 2.5 + udtSetting.FNeckHeight

            ' CtrBNeck, 2 right of ArmscyeTop at the same height, is where the front neck curve
            ' meets the band; the neck arc, the band's inner line and its lower arc all end there.
            Dim CtrBNeck As New Point2d

            CtrBNeck.X = ArmscyeTop.X + 2
            CtrBNeck.Y = ArmscyeTop.Y

            AddArcBP(dpTopCF, dpP1, CtrBNeck)

            ' Arc length of the front neck curve, added to the straight band edge to give
            ' gdFNeckLength.
            LegLength = LENGTHOFARC(dpTopCF, dpP1, CtrBNeck)

            ' From here entities go to the band layer 102 until the layer is switched back.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(FNeckPt, CtrBNeck)

            gdFNeckLength = LINELENGTH(FNeckPt, CtrBNeck) + LegLength

            AddLineBP(FNeckPt, FShoulderPt)

            AddArcBP(FShoulderPt, UArmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' P0 is 2 below the arm depth; the band's side edge stops there, and the body's side
            ' darts and torso outline start from it.
            P0.X = FArmDepth.X
            P0.Y = FArmDepth.Y - 2

            AddLineBP(FArmDepth, P0)

            P1.X = P0.X + 0.25
            P1.Y = P0.Y

            ' The band's lower curve is drawn here on layer 102 and again on layer 100 after the
            ' switch, so both pieces carry the shared seam.
            AddArcBP(P0, P1, CtrBNeck)

            ' Armhole length is the sum of the two arcs through ArmscyeTop.
            gdFArmTop = LENGTHOFARC(FShoulderPt, UArmMid, ArmscyeTop)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            AddArcBP(P0, P1, CtrBNeck)

            ' Side darts are skipped when WaistFit is 3 or any tummy adjustment is set.
            If (Not udtStyle.WaistFit = 3) And (udtSetting.TummyAdj = 0) Then
                DrawFrontSideDarts(P0, FSideHem)
            End If

            DrawTorsoFront(P0, ArmscyeTop)

            If udtStyle.Casing = True Then
                DrawFrontWaistCasing(FChest)
            End If

            ' Seams are added per layer, so each piece gets its own allowance outline.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Band Front"

            DrawText(dpP0, 102)

            dpP0.X = -3
            dpP0.Y = 3
            ' Only the band is moved, by (-3, 3), so it no longer overlaps the front; the front
            ' stays in place.
            SeparatePieces(102, dpP0)

        Catch ex As Exception

            ' The handler reports the method name through GeneralError and does not rethrow, so
            ' entities already added before a failure stay in the drawing.
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the banded tank back on layer 104 and its band on layer 105 the same way as the front,
    ''' measured from center back at X = -gdBodyWidth. The back shoulder length comes from gdFShLth
    ''' set by BandedTankFront. There is no error handler here, so exceptions go to the caller.
    ''' </summary>
    Friend Sub BandedTankBack()

        GetShirtFinLength(FrontFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        ' Back widths are offsets from center back: gdBodyWidth = 20 and BChest = 9 put the arm
        ' depth at X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        Dim dpBotCB As Point2d
        Dim dpTopCB As Point2d
        Dim dpBNeckPt As Point2d
        Dim dpBShldPt As Point2d
        Dim ptC0 As Point2d

        ' dpBotCB holds the center back neck point (Cb less BNeckDepth) and dpTopCB the hem point.
        dpBotCB.X = -gdBodyWidth
        dpBotCB.Y = udtMeas.Cb - udtSetting.BNeckDepth
        dpTopCB.X = -gdBodyWidth
        dpTopCB.Y = FrontFinLength
        dpBNeckPt.X = gdpBNeckPt.X
        dpBNeckPt.Y = gdpBNeckPt.Y

        dpBShldPt.X = gdpBShldPt.X
        dpBShldPt.Y = gdpBShldPt.Y

        Locate(dpBNeckPt, dpBShldPt, gdFShLth, dpBShldPt)

        ' ptC0, 2 toward center back from the shoulder point, is where the back neck arc meets the
        ' band's inner edge.
        ptC0.X = dpBShldPt.X - 2
        ptC0.Y = dpBShldPt.Y

        UArmMid.X = dpBShldPt.X - 0.125
        UArmMid.Y = dpBShldPt.Y - 0.75

        ' ArmscyeTop lies BChestWidth right of UArmMid (less 0.25) and midway between shoulder and
        ' arm depth heights plus BChestLevel; shoulder Y = 17 and arm depth Y = 9 give 13.
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = dpBShldPt.Y - ((dpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        ' LArmMid, 0.25 straight below ArmscyeTop, makes the lower armhole arc leave ArmscyeTop
        ' heading down.
        LArmMid.Y = ArmscyeTop.Y - 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        DrawCB(dpBotCB, dpTopCB)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        If udtSetting.SeamAll > 0 Then
            dpP0.X = dpBotCB.X
            dpP0.Y = dpBotCB.Y + udtSetting.SeamAll
            DrawCB(dpBotCB, dpP0)
            dpP0.Y = dpTopCB.Y - HemAllowance
            DrawCB(dpTopCB, dpP0)
        End If

        dpP0.X = dpBotCB.X + 0.25
        dpP0.Y = dpBotCB.Y

        AddArcBP(dpBotCB, dpP0, ptC0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(ptC0, dpBNeckPt)

        AddLineBP(dpBNeckPt, dpBShldPt)

        AddArcBP(dpBShldPt, UArmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        LocateMidArc(ArmscyeTop, LArmMid, BArmDepth, P1)

        LegLength = LINELENGTH(ArmscyeTop, P1)

        LinePt(P1, ArmscyeTop, LegLength, gdRAngle, P1)

        ' P0 is 2 below the arm depth and P2 is 2 toward center back from ArmscyeTop; the band's
        ' lower arc runs P0 to P2 and its inner arc P2 to ptC0.
        P0.X = BArmDepth.X
        P0.Y = BArmDepth.Y - 2

        P1.X = BArmDepth.X - 0.25
        P1.Y = BArmDepth.Y - 2

        P2.X = ArmscyeTop.X - 2
        P2.Y = ArmscyeTop.Y

        AddArcBP(P0, P1, P2)

        dpP0.X = P2.X
        dpP0.Y = P2.Y + 0.25

        AddArcBP(P2, dpP0, ptC0)

        AddLineBP(BArmDepth, P0)

        gdBArmTop = LENGTHOFARC(dpBShldPt, UArmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' Both band-edge arcs are repeated on layer 104 so the back piece shares that seam with
        ' the band.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        dpP0.X = P2.X
        dpP0.Y = P2.Y + 0.25

        AddArcBP(P2, dpP0, ptC0)

        AddArcBP(P0, P1, P2)

        If udtStyle.NumBTorsoDarts > 0 Then
            DrawBackWaistDarts()
        End If

        If (Not udtStyle.WaistFit = 3) And (udtSetting.TummyAdj = 0) Then
            DrawBackSideDarts(P0, BSideHem)
        End If

        DrawTorsoBack(P0)

        If udtStyle.Casing = True Then
            DrawBackWaistCasing(BChest)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        dpP0.X = P2.X + 0.25
        dpP0.Y = ArmscyeTop.Y
        gsPieceName = "Band Back"

        DrawText(dpP0, 105)

        ' The back moves by the shared back offset and the band 5 further along X at Y = 3;
        ' gdBackXOffset keeps the band's X, not the back's.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        dpP0.X = dpP0.X + 5
        dpP0.Y = 3
        SeparatePieces(105, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the classic vest front on layer 100. The side seam runs from the arm depth to a hem
    ''' curve that starts 2 below the hem and 0.5 from center front, and the waist dart legs are cut
    ''' where they meet that curve. It ends by calling ClassicVestBack, which relies on gdFShLth and
    ''' HemAllowance set here, so a failure in the back is reported under this method's name.
    ''' </summary>
    Friend Sub ClassicVestFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Negated so the hem lies below the waist: a setting of 6 gives Y = -6.
            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            ' WDartLength = FinLength - 0.9; a 6 hem gives -6.9.
            WDartLength = FinLength - 1 + 0.1

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 2

            FWDart = udtSetting.DartWidth

            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FinLength

            ' The arm depth starts at (-FChest, Depth) and is relocated Armdrop along the line
            ' toward (-FHip, FinLength), so the drop follows the slanted side line.
            Locate(FArmDepth, dpP1, udtSetting.Armdrop, FArmDepth)

            ' The side hem lies straight below the relocated arm depth.
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FinLength

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength also raises the shoulder point by 0.25.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel

            GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

            AddLineBP(NeckPt, ShoulderPt)

            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' With a tummy adjustment, FSideHem is recomputed from ArmscyeTop at its current
            ' distance, using the negative tummy angle, before the side seam is drawn.
            If udtSetting.TummyAdj > 0 Then
                LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
            End If

            ' The side seam arc is shaped by a point 0.1 toward center front and 0.5 below the arm
            ' depth.
            dpP1.X = FArmDepth.X + 0.1
            dpP1.Y = FArmDepth.Y - 0.5
            AddArcBP(FArmDepth, dpP1, FSideHem)

            ' Hem curve: from (-0.5, FinLength - 2), shaped by a point 0.25 along toward the side
            ' hem and raised 0.05, to FSideHem; FinLength = -6 puts the start at (-0.5, -8).
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2

            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05

            AddArcBP(dpP0, dpP1, FSideHem)

            ' Upper dart legs run from the waist, FWDart / 2 either side of FUDartPoint, up to the
            ' point at UFDartLength.
            dpP0.X = FUDartPoint.X + (FWDart / 2)
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)

            dpP0.X = FUDartPoint.X - (FWDart / 2)
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)

            ' Lower dart legs: each leg is a line from the waist pushed well below the hem (to
            ' WDartLength - 5.25, which is -12.15 for FinLength = -6) and intersected with the hem
            ' curve; Int1 becomes the leg's end.
            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = WDartLength - 0.25 - 5

            ' The hem curve points are rebuilt because dpP0 and dpP1 were reused for the dart legs
            ' above.
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2

            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05

            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            DrawDartLeg(P0, Int1)

            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0
            ' The right leg only reaches WDartLength - 2, and it ends at its own crossing with the
            ' hem curve.
            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = WDartLength - 2

            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            DrawDartLeg(P0, Int1)

            ' The dart's center line runs from the dart point down to the height of the right
            ' leg's crossing.
            dpP1.X = FUDartPoint.X
            dpP1.Y = Int1.Y
            DrawDartLeg(FUDartPoint, dpP1)

            ' Closes the front edge with a straight line from center front at the hem to the hem
            ' curve's start.
            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            AddLineBP(dpP0, dpP1)

            dpP0.X = -4
            dpP0.Y = Depth

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The back runs after the front because it reads gdFShLth and HemAllowance set above.
            ClassicVestBack()

        Catch ex As Exception

            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the classic vest back on layer 104 from center back at X = -gdBodyWidth: neckline,
    ''' shoulder sized to the front's gdFShLth, two-arc armhole, curved side seam, straight hem and
    ''' a torso dart. It uses HemAllowance without setting it, so ClassicVestFront must run first;
    ''' it has no error handler of its own.
    ''' </summary>
    Friend Sub ClassicVestBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetCbNeckPoint(CbNeckPt)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        FinLength = -udtSetting.FinLength

        WDartLength = FinLength + 0.1

        Cwd = udtSetting.BTorsoDartPosition

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 2

        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BWDart = udtSetting.DartWidth

        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        ' The back arm depth is relocated Armdrop toward the hip at the hem, as on the front.
        Locate(dpP0, dpP1, udtSetting.Armdrop, BArmDepth)

        CbHem.X = -gdBodyWidth
        CbHem.Y = FinLength

        BSideHem.X = BArmDepth.X
        BSideHem.Y = FinLength

        ' Markings run from the center back neck to a point 0.75 inside center back, SeamAll above
        ' the hem.
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtMeas.Cb - udtSetting.BNeckDepth

        dpP1.X = -(gdBodyWidth - 0.75)
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawMarkings(dpP0, dpP1)
        ' The back shoulder is set to the front's measured length gdFShLth before the shoulder
        ' line is drawn.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        AddLineBP(BNeckPt, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ' Halfway between shoulder and arm depth heights plus BChestLevel, as in the banded tank
        ' back.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)

        AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' Side seam shaping point: 0.15 toward center back and 0.5 above the side hem.
        dpP1.X = BSideHem.X - 0.15
        dpP1.Y = BSideHem.Y + 0.5

        dpP2.X = -(gdBodyWidth - BChest)
        dpP2.Y = FinLength

        AddArcBP(BArmDepth, dpP1, BSideHem)

        AddLineBP(CbHem, BSideHem)

        ' Dart legs sit Cwd and Cwd + BWDart from center back with the apex midway at Depth;
        ' gdBodyWidth = 20, Cwd = 3, BWDart = 1 give legs at -17 and -16 and the center at -16.5.
        dpP0.X = -(gdBodyWidth - Cwd - BWDart)
        dpP0.Y = 0.5

        dpP1.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP1.Y = Depth

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP0.Y = Depth

        dpP1.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP1.Y = FinLength - udtSetting.SeamAll

        ' The center line continues from the apex down to SeamAll above the hem.
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP0.Y = Depth

        dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = 0.5

        DrawDartLeg(dpP0, dpP1)

        ' Below Y = 0.5 both legs drop straight to SeamAll above the hem.
        dpP0.X = -(gdBodyWidth - Cwd)
        dpP0.Y = 0.5

        dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - BWDart)
        dpP0.Y = 0.5

        dpP1.X = -(gdBodyWidth - Cwd - BWDart)
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth + 1

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' gdBackXOffset records the X the back was moved by.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the classic vest front as two inner pieces: a facing (layer 129) from center front to
    ''' the dart and shoulder midpoint, and a lining (layer 177) from there to the side seam. The
    ''' line from the dart point to the shoulder midpoint is drawn on both layers as their shared
    ''' seam. Only the lining is moved apart. It then calls ClassicVestLiningBack, which reads
    ''' FArmDepth left here.
    ''' </summary>
    Friend Sub ClassicVestLiningFront()
        Try

            Dim dpBackShldPt As Point2d
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)


            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            WDartLength = FinLength - 1 + 0.1

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 2

            ' Dart width from hip and waist: FHip = 11, FWaist = 9 give (11 - 0.75 - 9) / 2 =
            ' 0.625.
            FWDart = (FHip - 0.75 - FWaist) / 2
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FinLength

            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            LiningNecklines(FinLength, FinLength, HemAllowance)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The shoulder midpoint splits the shoulder: the facing takes the neck half, the
            ' lining the armhole half.
            LocateMid(NeckPt, ShoulderPt, dpBackShldPt)

            AddLineBP(NeckPt, dpBackShldPt)

            AddLineBP(FUDartPoint, dpBackShldPt)

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            AddLineBP(WaistRightDart, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2

            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            dpP2.X = -FChest
            dpP2.Y = FinLength

            Locate(dpP1, dpP2, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05

            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X - (FWDart / 2)
            ' For the facing, the left leg's crossing with the hem curve gives the height; the
            ' point is then moved onto the right leg's X and 0.2 lower, and the facing's inner
            ' edge runs down to it and across to the hem start.
            P1.Y = WDartLength - 0.25 - udtSetting.SeamAll

            FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

            Int1.X = WaistRightDart.X
            Int1.Y = Int1.Y - 0.2

            AddLineBP(WaistRightDart, Int1)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2

            AddLineBP(dpP0, Int1)

            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            AddLineBP(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ' The lining's armhole top sits 1 lower than on the outer front.
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - 1

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            AddLineBP(dpBackShldPt, ShoulderPt)

            AddLineBP(FUDartPoint, dpBackShldPt)

            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            WaistLEftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLEftDart.Y = 0

            AddLineBP(WaistLEftDart, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2

            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            ' FSideWaist holds the side hem corner (-FChest, FinLength) here.
            FSideWaist.X = -FChest
            FSideWaist.Y = FinLength

            Locate(dpP1, FSideWaist, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05

            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = WDartLength - 2

            FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

            AddLineBP(P0, Int1)

            ' The lining hem arcs from the left dart leg's crossing to the side corner, shaped by
            ' a point 0.25 inside it.
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y

            AddArcBP(Int1, dpP1, FSideWaist)

            ' Side seam arcs from the arm depth to the hem directly below it, bowed 0.15 toward
            ' center front at Y = 0.5.
            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5

            dpP2.X = FArmDepth.X
            dpP2.Y = FinLength - 0

            AddArcBP(FArmDepth, dpP1, dpP2)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 2
            dpP1.Y = FSideWaist.Y + 1

            ' Grainline runs 2 inside the arm depth, from arm depth height to 1 above the hem.
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = Depth
            gsPieceName = "Facing Front"

            DrawText(dpP0, 129)

            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = Depth
            gsPieceName = "Lining Front"

            DrawText(dpP0, 177)

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(177, colFacingSideFront, True)
            End If

            ' Only the lining is moved; the facing stays at the front's position.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)

            ClassicVestLiningBack()

        Catch ex As Exception

            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the back facing (layer 178) around the back neck and the back lining (layer 139) below
    ''' it, with the curve between them drawn on both layers. The lining's armhole ends at FArmDepth
    ''' from ClassicVestLiningFront and its side seam at -FChest, so the front lining must run
    ''' first. No error handler here; exceptions reach ClassicVestLiningFront's.
    ''' </summary>
    Friend Sub ClassicVestLiningBack()

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        FinLength = -udtSetting.FinLength

        WDartLength = FinLength + 0.1

        Cwd = udtSetting.BTorsoDartPosition

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        ' After relocation the height is replaced by gdpFArmDepth.Y, so BArmDepth only feeds the
        ' lower armhole helper.
        Locate(BArmDepth, dpP1, udtSetting.Armdrop, BArmDepth)

        BArmDepth.Y = gdpFArmDepth.Y

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        Dim dpRNeckPt As Point2d

        Dim dpCurveCtl As Point2d
        Dim dpCurveNeck As Point2d
        Dim dwidth As Double

        ' Facing width is capped at 0.25 short of half the shoulder: gdFShLth = 5 and FacingWidth
        ' = 3 give 2.25.
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dwidth = gdFShLth / 2 - 0.25
        Else
            dwidth = udtSetting.FacingWidth
        End If

        ' The shoulder is set to the front length, then the facing's shoulder point is placed
        ' dwidth along it from the neck.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(BNeckPt, ShoulderPt, dwidth, dpRNeckPt)

        AddLineBP(BNeckPt, dpRNeckPt)

        ' The facing curve meets center back FacingWidth below the back neck depth, using
        ' FacingWidth even when dwidth was capped.
        dpCurveNeck.X = -gdBodyWidth
        dpCurveNeck.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

        dpCurveCtl.X = dpCurveNeck.X + 0.25
        dpCurveCtl.Y = dpCurveNeck.Y

        AddArcBP(dpRNeckPt, dpCurveCtl, dpCurveNeck)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        AddLineBP(dpRNeckPt, ShoulderPt)

        AddArcBP(dpRNeckPt, dpCurveCtl, dpCurveNeck)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)

        AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)

        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

        dpP1.X = -(FChest + 0.15)
        dpP1.Y = 0.5

        dpP2.X = -FChest
        dpP2.Y = FinLength - 0

        AddArcBP(FArmDepth, dpP1, dpP2)

        dpP0.X = -FChest
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        ' Same dart layout as ClassicVestBack, but the apex sits at UBDartLength instead of Depth.
        dpP0.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth)
        dpP0.Y = 0.5

        dpP1.X = -(gdBodyWidth - Cwd - (udtSetting.DartWidth / 2))
        dpP1.Y = udtSetting.UBDartLength

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - (udtSetting.DartWidth / 2))
        dpP0.Y = udtSetting.UBDartLength

        dpP1.X = -(gdBodyWidth - Cwd - (udtSetting.DartWidth / 2))
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - (udtSetting.DartWidth / 2))
        dpP0.Y = udtSetting.UBDartLength

        dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = 0.5

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd)
        dpP0.Y = 0.5

        dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth)
        dpP0.Y = 0.5

        dpP1.X = -(gdBodyWidth - Cwd - udtSetting.DartWidth)
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawDartLeg(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(178, colFacingSideBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = dpCurveNeck.Y + 2

        gsPieceName = "Facing Back"
        DrawText(dpP0, 178)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Lining Back"
        DrawText(dpP0, 139)

        ' Both pieces use the back offset X; the facing is placed at Y = 3.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(139, dpP0)

        dpP0.Y = 3
        SeparatePieces(178, dpP0)
    End Sub


    ''' <summary>
    ''' Draws the bolero front on layer 100 with the hem at the waist (FinLength = 0): neck curve
    ''' down to a front point at half the Cf height, shoulder, two-arc armhole, a side seam
    ''' narrowing 1 toward the waist, and a curved lower edge from the front point to the side
    ''' waist. It moves the global front shoulder point in place, stores gdFShLth and then calls
    ''' BoleroVestBack.
    ''' </summary>
    Friend Sub BoleroVestFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FinLength = 0

            HemAllowance = udtSetting.SeamAll

            ' FSw only positions the piece label.
            FSw = udtMeas.FWidth / 2 + gdDesignEase

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            DartPoint.X = -udtSetting.FTorsoDartPosition
            ' Cf - Cf / 2 is half of Cf; no dart is drawn, and this height only places the front
            ' point of the neck and lower curves.
            DartPoint.Y = udtMeas.Cf - (udtMeas.Cf / 2)

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            CalcNeckShoulderPoints()

            ' gdpFShldPt itself is moved 1 along the line toward the front neck point, so any
            ' later reader sees the moved point.
            Locate(gdpFShldPt, gdpFNeckPt, 1, gdpFShldPt)

            ArmscyeTop.X = gdpFShldPt.X + 0.05 - udtSetting.FChestWidth
            ArmscyeTop.Y = Depth + ((gdpFShldPt.Y - Depth) / 2) - udtSetting.Armdrop + udtSetting.FChestLevel

            UArmMid.X = gdpFShldPt.X + 0.05
            UArmMid.Y = gdpFShldPt.Y - 0.25

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            dpP0.X = -0.5
            dpP0.Y = DartPoint.Y
            ' The neck arc's shaping point is 1 from the front point toward the neck, then moved
            ' 0.25 right.
            Locate(dpP0, gdpFNeckPt, 1, dpP1)

            dpP1.X = dpP1.X + 0.25
            AddArcBP(gdpFNeckPt, dpP1, dpP0)

            AddLineBP(gdpFNeckPt, gdpFShldPt)

            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            AddArcBP(gdpFShldPt, UArmMid, ArmscyeTop)

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' The side seam moves 1 toward center front between arm depth and waist.
            FSideWaist.X = FArmDepth.X + 1
            FSideWaist.Y = 0

            AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = -0.5
            dpP0.Y = DartPoint.Y

            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y
            AddArcBP(dpP0, dpP1, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = -(FSw - 2)
            dpP0.Y = Depth + 2
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            BoleroVestBack()

        Catch ex As Exception

            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the bolero back on layer 104: center back from 0.5 below Cb down to the waist, a
    ''' shallow neck arc, shoulder sized to gdFShLth from BoleroVestFront, armhole, a side seam
    ''' narrowing 1 toward center back, and a straight waist hem. Like the front it moves a global
    ''' point, gdpBShldPt, in place.
    ''' </summary>
    Friend Sub BoleroVestBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Cb = udtMeas.Cb
        FinLength = 0

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        UArmMid.X = gdpBShldPt.X - 0.15 + udtSetting.BChestWidth
        UArmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop

        ArmscyeTop.X = UArmMid.X - 0.1
        ' ArmscyeTop sits 40% of the way from shoulder height down to Depth, then shifted by
        ' BChestLevel and Armdrop; shoulder Y = 17 and Depth = 10 give 14.2 before the shifts.
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - Depth) * 0.4) + udtSetting.BChestLevel - udtSetting.Armdrop

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        CalcNeckline()

        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 0.5

        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 0.5

        dpP1.X = -gdBodyWidth + 0.5
        dpP1.Y = Cb - 0.5

        AddArcBP(dpP0, dpP1, gdpBNeckPt)
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        AddArcBP(gdpBShldPt, UArmMid, ArmscyeTop)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        ' Moving 1 toward center back mirrors the front's narrowing of 1 at the waist.
        BSideWaist.X = BArmDepth.X - 1
        BSideWaist.Y = 0
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength

        AddLineBP(dpP0, BSideWaist)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the formal vest front like ClassicVestFront, except the armhole is one arc from the
    ''' shoulder to a raised side point. The side seam stops 2 above the hem, steps 0.5 outward and
    ''' rises 1, with X marks at both ends of that rise, and FArmDepth is overwritten with the
    ''' raised point. It then calls FormalVestBack, which uses gdFShLth set here.
    ''' </summary>
    Friend Sub FormalVest()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            WDartLength = FinLength - 1 + 0.1

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 2

            FWDart = udtSetting.DartWidth

            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FinLength

            Locate(FArmDepth, dpP1, udtSetting.Armdrop, FArmDepth)

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FinLength

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel

            GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

            AddLineBP(NeckPt, ShoulderPt)

            If udtSetting.TummyAdj > 0 Then
                LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
            End If

            ' P0 lies 2 from the side hem toward the arm depth, then moves 0.5 away from center
            ' front.
            Locate(FSideHem, FArmDepth, 2, P0)
            P0.X = P0.X - 0.5
            AddLineBP(P0, FSideHem)

            FArmDepth.X = P0.X
            FArmDepth.Y = P0.Y + 1

            AddLineBP(FArmDepth, P0)

            XMarking(FArmDepth)
            XMarking(P0)

            ' ArmscyeTop is not on this arc; the armhole runs straight from the shoulder through
            ' UArmMid to the raised point.
            AddArcBP(ShoulderPt, UArmMid, FArmDepth)



            dpP0.X = -0.5
            dpP0.Y = FinLength - 2

            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05

            AddArcBP(dpP0, dpP1, FSideHem)

            dpP0.X = FUDartPoint.X + (FWDart / 2)
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)

            dpP0.X = FUDartPoint.X - (FWDart / 2)
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)

            ' Lower dart legs are cut at the hem curve exactly as in ClassicVestFront.
            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = WDartLength - 0.25 - 5

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2

            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05

            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            DrawDartLeg(P0, Int1)

            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = WDartLength - 2

            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            DrawDartLeg(P0, Int1)

            dpP1.X = FUDartPoint.X
            dpP1.Y = Int1.Y
            DrawDartLeg(FUDartPoint, dpP1)

            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            AddLineBP(dpP0, dpP1)

            dpP0.X = -4
            dpP0.Y = Depth

            gsPieceName = "Formal Vest"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            FormalVestBack()

        Catch ex As Exception

            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Draws a short back on layer 104 and a belt on layer 107. The back runs only 1 below the
    ''' center back neck (FinLength is reused as the positive height Cb - BNeckDepth - 1), with a
    ''' 3-wide rectangle beyond the center back line. The belt is a (BWaist + 3) by 2 rectangle with
    ''' a center marking and four X marks.
    ''' </summary>
    Friend Sub FormalVestBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetWaist(FWaist, BWaist)

        Dim CbScye As Double

        CbScye = 3
        FinLength = udtMeas.Cb - udtSetting.BNeckDepth - 1

        ' This local CbHem hides the module field and holds the center back neck point.
        Dim CbHem As Point2d

        CbHem.X = -gdBodyWidth
        CbHem.Y = udtMeas.Cb - udtSetting.BNeckDepth

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        dpP1.X = CbHem.X + 0.5
        dpP1.Y = CbHem.Y

        AddArcBP(CbHem, dpP1, BNeckPt)

        ' The neck arc just drawn gets a copy count of 3.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        dpP1.X = CbHem.X
        dpP1.Y = FinLength

        DrawCB(CbHem, dpP1)

        ' Back shoulder set to the front's gdFShLth.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        AddLineBP(BNeckPt, ShoulderPt)

        dpP0.X = CbHem.X
        dpP0.Y = FinLength

        dpP1.X = CbHem.X + 0.5
        dpP1.Y = FinLength

        ' The lower edge arcs from center back at FinLength up to the shoulder point.
        AddArcBP(dpP0, dpP1, ShoulderPt)

        ' The rectangle extends CbScye beyond center back: center back at -20 gives an outer edge
        ' at -23.
        dpP1.X = CbHem.X - CbScye
        dpP1.Y = CbHem.Y

        AddLineBP(CbHem, dpP1)

        dpP0.X = CbHem.X - CbScye
        dpP0.Y = CbHem.Y

        dpP1.X = CbHem.X - CbScye
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        dpP0.X = CbHem.X - CbScye
        dpP0.Y = FinLength

        dpP1.X = CbHem.X
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbHem.Y - 0.5

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 2

        ' Belt length is BWaist + 3; BWaist = 8 gives 11.
        dpP1.X = BWaist + 3
        dpP1.Y = 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = BWaist + 3
        dpP0.Y = 2

        dpP1.X = BWaist + 3
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = BWaist + 3
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 1

        dpP1.X = BWaist + 3
        dpP1.Y = 1

        DrawMarkings(dpP0, dpP1)

        dpP0.X = BWaist + 3
        dpP0.Y = 1

        XMarking(dpP0)

        dpP0.X = BWaist + 3
        dpP0.Y = 0

        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 1

        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0

        XMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Vest Belt"
        DrawText(dpP0, 107)

        If udtSetting.SeamAll > 0 Then
            AddSeams(107, colUCBack, False)
        End If

        ' The belt moves by (-25, 5) before the back takes the shared back offset.
        dpP0.X = -25
        dpP0.Y = 5
        SeparatePieces(107, dpP0)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws a vest from only chest width and a total length, plus a 4 by 3 tab (layer 105) and a
    ''' 10 by 3 belt (layer 107), each labelled with cut counts. It writes Length = Cb + FinLength
    ''' and Width = FChest into the shared udtAccess and builds every front outline from those two
    ''' numbers. There is no error handler.
    ''' </summary>
    Friend Sub FormalVestFromGifts()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        GetChest(FChest, BChest)

        ' Example used below: Length 24, Width 10.
        udtAccess.Length = udtMeas.Cb + udtSetting.FinLength
        udtAccess.Width = FChest

        Dim dpBNeckPt As Point2d
        dpBNeckPt.X = 0
        dpBNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Length / 3

        DrawCF(dpP0, dpBNeckPt)

        ' Four small circles go at fifths of the center front length: LegLength = 10 gives 2, 4, 6
        ' and 8 from the waist; dpP1 only sets the direction.
        LegLength = LINELENGTH(dpP0, dpBNeckPt)

        Locate(dpP0, dpP1, LegLength / 5 * 1, P0)
        Locate(dpP0, dpP1, LegLength / 5 * 2, P1)
        Locate(dpP0, dpP1, LegLength / 5 * 3, P2)

        Dim CBMark As Point2d

        Locate(dpP0, dpP1, LegLength / 5 * 4, CBMark)

        SmallCircleMarking(P0)
        SmallCircleMarking(P1)
        SmallCircleMarking(P2)
        SmallCircleMarking(CBMark)

        '        Point 2
        dpP0.X = 0.75
        dpP0.Y = 0

        dpP1.X = 0.75
        dpP1.Y = dpBNeckPt.Y

        ' An inner line runs 0.75 right of center front from the waist to neck height, then angles
        ' out to (-Width / 4, Length - 4), which is (-2.5, 20) in the example.
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.75
        dpP0.Y = dpBNeckPt.Y

        dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = udtAccess.Length - 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = udtAccess.Length - 4

        dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = udtAccess.Length - 3 + 0.25

        dpP2.X = -3
        dpP2.Y = udtAccess.Length + udtAccess.Length / 12

        ' The arc ends at (-3, Length + Length / 12), which is (-3, 26) in the example; P2 takes
        ' its midpoint.
        AddArcBP(dpP0, dpP1, dpP2)

        LocateMidArc(dpP0, dpP1, dpP2, P2)
        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = udtAccess.Length - 4


        dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = udtAccess.Length - 3 + 0.25

        dpP2.X = -3
        dpP2.Y = udtAccess.Length + udtAccess.Length / 12

        ' P0 starts 2 along the arc from its end, is turned a right angle about that end at
        ' distance 2, and the 2-long line to it is drawn; P1 is that line's midpoint.
        LocatePtArc(dpP2, dpP1, dpP0, 2, P0)

        LinePt(dpP2, P0, 2, -gdRAngle, P0)

        AddLineBP(dpP2, P0)

        dpP0.X = -3
        dpP0.Y = udtAccess.Length + udtAccess.Length / 12

        LocateMid(dpP0, P0, P1)

        dpP0.X = 0.75
        dpP0.Y = 0

        dpP1.X = -(udtAccess.Width / 4)
        dpP1.Y = -(udtAccess.Width / 4)

        ' The bottom line drops to (-Width / 4, -Width / 4), then arcs to the side at (-Width, 1):
        ' (-2.5, -2.5) and (-10, 1) in the example.
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = -(udtAccess.Width / 4)

        dpP1.X = -(udtAccess.Width - 0.5)
        dpP1.Y = 0.9

        dpP2.X = -udtAccess.Width
        dpP2.Y = 1

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -udtAccess.Width
        dpP0.Y = 1

        dpP1.X = -udtAccess.Width
        dpP1.Y = 2.5

        ' The side line runs from Y = 1 to 2.5; the X mark below sits at its middle, 1.5.
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtAccess.Width
        dpP0.Y = 2.5

        dpP1.X = -(udtAccess.Width - 0.25)
        dpP1.Y = 2.75

        dpP2.X = -(udtAccess.Width / 4 + 3)
        dpP2.Y = udtAccess.Length - 4

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(udtAccess.Width / 4 + 3)
        dpP0.Y = udtAccess.Length - 4

        dpP1.X = -(udtAccess.Width / 4 + 3)
        dpP1.Y = udtAccess.Length - 3.75

        ' CBMark takes the midpoint of this last arc.
        AddArcBP(dpP0, dpP1, P0)
        LocateMidArc(dpP0, dpP1, P0, CBMark)

        ' P0 becomes the midpoint between the two arc midpoints; P2, CBMark and dpBNeckPt are then
        ' reused for the middle and quarter points of P1 to P0, so a length of 8 gives marks at 2,
        ' 4 and 6 from P1.
        LocateMid(P2, CBMark, P0)

        LegLength = LINELENGTH(P1, P0)

        LocateMid(P1, P0, P2)

        Locate(P1, P0, LegLength / 4, CBMark)
        Locate(P0, P1, LegLength / 4, dpBNeckPt)

        SmallCircleMarking(P2)
        SmallCircleMarking(CBMark)
        SmallCircleMarking(dpBNeckPt)

        dpP0.X = -udtAccess.Width
        dpP0.Y = 1.5

        XMarking(dpP0)

        dpP0.X = -udtAccess.Width
        dpP0.Y = 2.5

        dpP1.X = -(udtAccess.Width - 0.25)
        dpP1.Y = 2.75

        dpP2.X = -(udtAccess.Width / 4 + 3)
        dpP2.Y = udtAccess.Length - 4

        ' Filled circles mark thirds of the side-to-shoulder arc, measured from each end.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 3, P0)
        LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3, P1)

        FilledCircleMarking(P0)
        FilledCircleMarking(P1)


        dpP0.X = -5
        dpP0.Y = 0

        dpP1.X = -5
        dpP1.Y = udtAccess.Length / 2

        ' Grainline at X = -5 from the waist to half the length.
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If

        dpP0.X = -3
        dpP0.Y = 3
        gsPieceName = "Vest"
        DrawAccessoryText(dpP0, 100)

        ' Each label line sits 0.25 below the previous one.
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 2 Fabric"
        DrawAccessoryText(dpP0, 100)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 2 Lining"
        DrawAccessoryText(dpP0, 100)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 2 Interfacing"
        DrawAccessoryText(dpP0, 100)

        ' Tab: a 4 by 3 rectangle from the origin with a horizontal grainline.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 3

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 3

        dpP1.X = 4
        dpP1.Y = 3

        AddLineBP(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = 3

        dpP1.X = 4
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 4
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 1.5

        dpP1.X = 3.5
        dpP1.Y = 1.5

        DrawGrainline(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = 2.5

        ' X marks sit 0.5 in from each corner on both short ends.
        XMarking(dpP0)

        dpP0.X = 4
        dpP0.Y = 0.5

        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 2.5

        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0.5

        XMarking(dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, False)
        End If

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Vest Tab"

        DrawAccessoryText(dpP0, 105)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Fabric"
        DrawAccessoryText(dpP0, 105)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawAccessoryText(dpP0, 105)

        dpP0.X = 5
        dpP0.Y = 15
        ' The tab moves by (5, 15) after its seams and labels are added, so they move with it.
        SeparatePieces(105, dpP0)

        ' Belt: a 10 by 3 rectangle from the origin, marked like the tab.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 3

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 3

        dpP1.X = 10
        dpP1.Y = 3

        AddLineBP(dpP0, dpP1)

        dpP0.X = 10
        dpP0.Y = 3

        dpP1.X = 10
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 10
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 1.5

        dpP1.X = 8
        dpP1.Y = 1.5

        DrawGrainline(dpP0, dpP1)

        dpP0.X = 10
        dpP0.Y = 2.5

        XMarking(dpP0)

        dpP0.X = 10
        dpP0.Y = 0.5

        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 2.5

        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0.5

        XMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Vest Belt"

        DrawAccessoryText(dpP0, 107)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Fabric"
        DrawAccessoryText(dpP0, 107)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawAccessoryText(dpP0, 107)

        If udtSetting.SeamAll > 0 Then
            AddSeams(107, colUCBack, False)
        End If

        dpP0.X = 5
        dpP0.Y = 8
        ' The belt moves by (5, 8), clear of the tab.
        SeparatePieces(107, dpP0)

    End Sub

End Module
