' Drafts shirt pattern pieces into the active CAD drawing: a classic front and back, an
' action-pleat back split into four pieces, a vent back split into three, a vent overlay, and a
' dress shirt front, back and yoke. Each routine reads measurements and settings from shared
' globals, computes key points, and draws lines and arcs on one layer and colour per piece. It
' then adds seam allowances when SeamAll is above zero and moves each layer aside with
' SeparatePieces. DressShirtFront calls DressShirtBack, which calls DressShirtYoke, and each later
' step reads module fields the earlier one left behind, so that order must hold.
Option Strict Off
Option Explicit On

Imports System.Reflection

Module modClassicShirtStyles

#Region "Classic"



    ''' <summary>
    ''' Working points and measures shared by every routine in the module; each routine overwrites
    ''' the ones it uses, and values such as Depth, NeckPt, ShoulderPt, BNeckPt, BShoulderPt,
    ''' FYokeNeck and FYokeArm carry over into later calls.
    ''' </summary>
    Dim CbNeckPt As Point2d
    Dim MidShlth As Point2d
    Dim NeckPt As Point2d
    Dim HemAllowance As Double
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d
    ' TM-141101 Condition relocated here for access within this module
    Dim FShoulderPt As Point2d
    Dim BShoulderPt As Point2d
    Dim BNeckPt As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim ShoulderPt As Point2d
    Dim BYokeArmPt As Point2d

    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim Depth As Double
    Dim FChest As Double
    Dim BChest As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FArmDepth As Point2d
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim dDartWidth As Double
    Dim dAngle As Double
    Dim FXOffset As Double
    Dim FYokeNeck As Point2d
    Dim FYokeArm As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim BArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim UArmMid As Point2d
    Dim LArmMid As Point2d
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim LegLength As Double
    Dim BExtension As Double
    Dim FWaist As Double
    Dim BWaist As Double

#End Region

    ''' <summary>
    ''' Draws the front body on layer 100 with centre front at x = 0, the side at negative x, and
    ''' the waist at y = 0; errors are caught and reported rather than passed to the caller.
    ''' </summary>
    Friend Sub ClassicShirtFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront) ' Blue

            GetShirtFinLength(FrontFinLength, HemAllowance)

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            ' FSideWaist is set directly a few lines below to the front waist width at y = 0, so
            ' the side markings use those values.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Chest depth line shared by every piece, e.g. Cf 17 and Cb 16.5 give 17 - 5.5 - 1 =
            ' 10.5, and with Armdrop 1 the underarm point sits at y = 9.5.
            Depth = udtMeas.Cf - udtMeas.Cb / 3.0# - 1.0#
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -FWaist
            FSideWaist.Y = 0.0#


            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            ' Straight length from underarm to hem, kept in a global for other pieces to match.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            ' Neck and shoulder points are copied from the gdpF globals into module fields right
            ' after the neckline is drawn, so the shoulder line and armhole start from them.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth

            ' Armhole notch height sits halfway between Cf and Depth, plus FChestLevel; with Cf 17
            ' and Depth 10.5 that is 3.25 + 10.5 = 13.75 before the adjustment.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2.0# + Depth + udtSetting.FChestLevel
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts()
            ' Side darts are drawn only when WaistFit is not 3 and there is no tummy adjustment.
            If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0.0# Then DrawFrontSideDarts(FArmDepth, FSideHem)

            DrawTorsoFront(FArmDepth, ArmscyeTop)

            ' Garment type 1 gets markings from centre front out to the underarm and to the side
            ' waist.
            If giGarmentType = 1 Then
                dpP0.X = 0.0# : dpP0.Y = FArmDepth.Y : DrawMarkings(dpP0, FArmDepth)
                dpP0.X = 0.0# : dpP0.Y = 0.0# : DrawMarkings(dpP0, FSideWaist)
            End If

            If udtStyle.Casing Then DrawFrontWaistCasing(FChest)
            ' Seams are skipped for garment type 5 or when SeamAll is zero.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
            dpP0.X = -4.0# : dpP0.Y = Depth
            ' DrawStyleText reads the piece name from the global gsPieceName, so it is set first.
            gsPieceName = "Front" : DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the plain back on layer 104, with centre back at x = -gdBodyWidth; e.g. body width 22
    ''' and BChest 10 put the underarm at x = -12. There is no Try block, so exceptions reach the
    ''' caller.
    ''' </summary>
    Friend Sub ClassicShirtBack()

        gActiveCAD.SetLayer(-1, 104)
        ' TM-141102
        gActiveCAD.SetColor(-1, colUBack) ' Blue
        GetShirtFinLength(BackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf - udtMeas.Cb / 3.0# - 1.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0.0#

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ' Layer and colour are set again after the neckline call so that the following lines land
        ' on layer 104.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack) ' Blue
        ' This local BNeckPt hides the module field, so the module BNeckPt used later by
        ' DressShirtYoke is not changed here.
        Dim BNeckPt As Point2d
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BNeckPt, BShoulderPt)

        DrawBackArmhole(BNeckPt, BShoulderPt, BArmDepth)

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0.0# Then DrawBackSideDarts(BArmDepth, BSideHem)

        DrawTorsoBack(BArmDepth)

        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth : dpP0.Y = BArmDepth.Y : DrawMarkings(dpP0, BArmDepth)
            dpP0.X = -gdBodyWidth : dpP0.Y = 0.0# : DrawMarkings(dpP0, BSideWaist)
        End If

        If udtStyle.Casing Then DrawBackWaistCasing(BChest)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 2.0#) : dpP0.Y = Depth
        gsPieceName = "Back" : DrawText(dpP0, 104)

        ' The layer is moved by the offset from GetSeparatePiecesBackOffset, and that x is kept in
        ' gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0) : SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Splits the back into four layers: 104 centre back, 106 upper side, 105 lower side and 107
    ''' pleat facing. Each piece reuses the same shoulder, waist and armhole points, so the edges
    ''' that join are drawn from identical curves.
    ''' </summary>
    Friend Sub ShirtActionPleatBack()

        giBBodySide = 0

        GetShirtFinLength(BackFinLength, HemAllowance)
        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf - udtMeas.Cb / 3.0# - 1.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0.0#

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack) ' Blue
        ' The underarm point is published in gdpBArmDepth for other routines.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        ' With WaistFit 3 the side waist drops straight below the underarm at waist level; it is
        ' moved again before the skirt is drawn.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0.0#
        End If

        Dim NeckPt As Point2d
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The shoulder is rebuilt from the front length; e.g. with gdFShLth 5, ShoulderLeft lies
        ' 1.25 in from the shoulder end (3.75 from the neck) and ShoulderRight halfway between it
        ' and the neck, 1.875 from the neck.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(ShoulderPt, NeckPt, gdFShLth / 4.0#, ShoulderLeft)
        LocateMid(ShoulderLeft, NeckPt, ShoulderRight)

        Dim WaistLeft As Point2d
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        LegLength = LINELENGTH(dpP0, BSideWaist)
        ' WaistLeft lies a third of the way from the side waist toward centre back; e.g. side at
        ' -12 and centre back at -22 give x = -12 - 3.33 = -15.33.
        Locate(BSideWaist, dpP0, LegLength / 3.0#, WaistLeft)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel

        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y
        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)

        ' The total back armhole is the lower arc plus the upper arc, and both are stored in
        ' globals.
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' The upper armhole is measured here, as DrawUpperBackArmhole draws it further down, so the
        ' total takes this back's own upper length.
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
        gdBArmLength = gdBArmTop + gdBArmBot

        Dim UArmMid2 As Point2d, ArmscyeTop2 As Point2d, LArmMid2 As Point2d
        ' UArmMid2 splits the lower armhole between the two side pieces. ArmscyeTop2 and LArmMid2
        ' sit 0.25 either side of half the arc and serve as through-points for each part; e.g. an
        ' arc of 6 gives 3.25 and 2.75.
        LocateMidArc(BArmDepth, LArmMid, ArmscyeTop, UArmMid2)

        LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2.0# + 0.25, ArmscyeTop2)
        LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2.0# - 0.25, LArmMid2)

        ' Centre back piece on layer 104: shoulder from the neck to ShoulderLeft, then a curved
        ' seam down to WaistLeft2.
        AddLineBP(NeckPt, ShoulderLeft)
        CircleMarking(ShoulderLeft)

        dpP0.X = WaistLeft.X
        ' A point 0.25 above WaistLeft is the through-point for curves leaving the waist, and
        ' WaistLeft2 lies a third of the way along the curve from WaistLeft to UArmMid2.
        dpP0.Y = WaistLeft.Y + 0.25
        LegLength = LENGTHOFARC(WaistLeft, dpP0, UArmMid2)

        Dim WaistLeft2 As Point2d
        LocatePtArc(WaistLeft, dpP0, UArmMid2, LegLength / 3.0#, WaistLeft2)

        Locate(ShoulderLeft, NeckPt, 0.25, P0)
        ' P0 is stepped 0.25 from ShoulderLeft toward the neck and then offset 0.25 at gdRAngle,
        ' so the seam arc bows instead of running straight; P1 does the same from ShoulderRight.
        LinePt(ShoulderLeft, P0, 0.25, gdRAngle, P0)
        AddArcBP(ShoulderLeft, P0, WaistLeft2)

        AddArcBP(WaistLeft, dpP0, WaistLeft2)

        Dim ArmscyeTop4 As Point2d
        ArmscyeTop4.X = WaistLeft.X
        ArmscyeTop4.Y = BackFinLength

        RectangleMarking(WaistLeft)

        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' Upper side piece on layer 106: outer shoulder, upper armhole, the arc down to the waist,
        ' and the curve from ShoulderRight.
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack) ' Blue

        AddLineBP(ShoulderPt, ShoulderRight)
        CircleMarking(ShoulderLeft)
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, ArmscyeTop2, UArmMid2)

        FilledCircleMarking(ArmscyeTop)
        dpP0.X = WaistLeft.X
        dpP0.Y = WaistLeft.Y + 0.25
        AddArcBP(WaistLeft, dpP0, UArmMid2)

        Locate(ShoulderRight, NeckPt, 0.25, P1) : LinePt(ShoulderRight, P1, 0.25, gdRAngle, P1)
        AddArcBP(ShoulderRight, P1, WaistLeft)
        RectangleMarking(WaistLeft)

        dpP0.X = ShoulderRight.X - 0.5 : dpP0.Y = BArmDepth.Y
        gsPieceName = "Upper Side" : DrawText(dpP0, 106)

        dpP0.X = ShoulderRight.X + 1.0#
        dpP0.Y = ShoulderRight.Y - 1.0#
        dpP1.X = dpP0.X
        dpP1.Y = WaistLeft.Y + 3.0#
        DrawGrainline(dpP0, dpP1)

        ' Lower side piece on layer 105: the lower armhole part and the curve from WaistLeft, plus
        ' the side seam below.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack) ' MAGENTA
        AddArcBP(UArmMid2, LArmMid2, BArmDepth)

        dpP0.X = WaistLeft.X
        dpP0.Y = WaistLeft.Y + 0.25
        AddArcBP(WaistLeft, dpP0, UArmMid2)
        RectangleMarking(WaistLeft)

        ' A straight side seam is drawn only for WaistFit 1 or 2.
        Select Case udtStyle.WaistFit
            Case 1, 2
                AddLineBP(BArmDepth, BSideWaist)
        End Select


        dpP0.X = WaistLeft2.X + 1.0#
        dpP0.Y = BArmDepth.Y - 2.0#
        gsPieceName = "Lower Side"
        'Mark Text

        DrawText(dpP0, 105)

        dpP0.X = WaistLeft2.X + 2.0#
        dpP0.Y = BArmDepth.Y - 3.0#

        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 1.0#
        DrawGrainline(dpP0, dpP1)

        ' The pleat facing on layer 107 redraws the P1 and P0 arcs, so its edges match the back
        ' and upper side seams exactly.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)  'Grey

        AddLineBP(ShoulderLeft, ShoulderRight)
        AddArcBP(ShoulderRight, P1, WaistLeft)
        AddArcBP(ShoulderLeft, P0, WaistLeft2)

        dpP0.X = WaistLeft.X
        dpP0.Y = WaistLeft.Y + 0.25
        AddArcBP(WaistLeft, dpP0, WaistLeft2)

        dpP0.X = ShoulderRight.X - 0.5 : dpP0.Y = BArmDepth.Y
        gsPieceName = "Pleat Facing" : DrawText(dpP0, 107)

        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y - 2.0#
        dpP1.X = dpP0.X
        dpP1.Y = WaistLeft.Y + 5.0#

        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack) ' BLUE

        ' For WaistFit 3 the side point is raised to underarm level before the skirt is drawn from
        ' it.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        End If

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()

        ' HemlineSweep 1 selects a straight skirt; any other value gives a flared one.
        If udtStyle.HemlineSweep = 1 Then
            SheathActionPleatStraightSkirtBack(WaistLeft, BSideWaist, BHip)
        Else
            SheathActionPanelFlaredSkirtBack(WaistLeft, BSideWaist, BHip)
        End If

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(107, colUCBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(106, colUSSBack, True)

        ' Layer 105 takes the computed back offset, and the others sit at fixed distances left of
        ' -FHip; e.g. FHip 10 puts 104 at -22, 107 at -15 and 106 at -10. gdBackXOffset keeps the
        ' last of these.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        dpP0.X = -(FHip + 12.0#) : dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)
        dpP0.X = -(FHip + 5.0#) : dpP0.Y = 0.0#
        SeparatePieces(107, dpP0)
        dpP0.X = -FHip : dpP0.Y = 0.0#
        SeparatePieces(106, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub ShirtVentBack()

        GetShirtFinLength(BackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3.0# - 1.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        dDartWidth = GetBackDartWidth()
        ' The dart legs sit at BTorsoDartPosition ± dDartWidth from centre back; e.g. width 22,
        ' position 4 and half-width 0.5 put the right leg at -17.5 and the left at -18.5.
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0.0#

        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0.0#

        ' This first shoulder midpoint only feeds the intersection below; it is recomputed further
        ' down from ShoulderDartPos.
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)

        Dim PtA As Point2d
        PtA.X = -gdBodyWidth
        PtA.Y = BArmDepth.Y - 2
        dpP0.X = PtA.X + 5
        dpP0.Y = PtA.Y

        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25

        Dim PtC As Point2d, PtB As Point2d, nRef As Long
        ' FindArcInt works from the level line at PtA and the curve through MidShlth, P0 and
        ' WaistLeftDart, and returns PtC, where the split line meets the panel seam.
        FindArcInt(PtA, dpP0, MidShlth, P0, WaistLeftDart, dpP0, PtC, nRef)

        ' The neckline goes on layer 106 and uses PtA.Y as its length, so the upper piece ends at
        ' the split line.
        DrawNecklineBack(PtA.Y, udtSetting.SeamAll, 106, colUSSBack)

        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)


        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X : BShoulderPt.Y = gdpBShldPt.Y

        ' A non-zero ShoulderLength raises the shoulder end 0.25, and the shoulder is then reset
        ' to the front length.
        If udtSetting.ShoulderLength <> 0.0# Then BShoulderPt.Y = BShoulderPt.Y + 0.25
        Locate(NeckPt, BShoulderPt, gdFShLth, BShoulderPt)

        LegLength = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' The panel seam starts at half the shoulder plus ShoulderDartPos; e.g. a shoulder of 5
        ' and a position of 0.5 give 3 from the neck.
        LegLength = LegLength / 2.0# + udtSetting.ShoulderDartPos

        Locate(gdpBNeckPt, gdpBShldPt, LegLength, MidShlth)

        AddLineBP(NeckPt, MidShlth)

        P0.X = PtC.X
        P0.Y = PtC.Y + 0.25

        AddArcBP(MidShlth, P0, PtC)

        AddLineBP(PtA, PtC)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' HemShape 5 shortens BackFinLength by FrontHemDepth before the centre back and hem are
        ' drawn from it.
        If udtStyle.HemShape = 5 Then

            BackFinLength = BackFinLength - udtSetting.FrontHemDepth

        End If


        AddLineBP(PtA, PtC)

        PtB.X = PtA.X
        PtB.Y = BackFinLength
        DrawCB(PtA, PtB)

        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        AddArcBP(WaistLeftDart, P0, PtC)

        ' Hem lines mark SeamAll at the split and HemAllowance at the hem, drawn only when seams
        ' are on.
        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = PtA.X : dpP0.Y = PtA.Y + udtSetting.SeamAll
            DrawHemline(PtA, dpP0)
            dpP0.X = PtA.X : dpP0.Y = BackFinLength - HemAllowance
            DrawHemline(PtB, dpP0)
        End If


        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(MidShlth, BShoulderPt)

        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        AddArcBP(MidShlth, P0, WaistRightDart)

        DrawBackArmhole(NeckPt, BShoulderPt, BArmDepth)

        If udtStyle.WaistFit <> 3 Then
            DrawBackSideDarts(BArmDepth, BSideHem)
        End If

        DrawGoredTorsoBack(BArmDepth)

        dpP0.X = BArmDepth.X - 3.0#
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3.0#
        dpP1.Y = BackFinLength + 3.0#

        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = PtA.Y - 3.0#
        gsPieceName = "Lower Center Back"
        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = PtA.Y + 3.0#
        gsPieceName = "Upper Center Back"
        DrawText(dpP0, 106)

        dpP0.X = BArmDepth.X - 4.0#
        dpP0.Y = BArmDepth.Y - 1.0#
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(106, colUSSBack, True)

        ' The side back takes the computed offset, recorded in gdSideBackXOffset, and both centre
        ' pieces go 4 further left, with the upper one raised 3.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4.0#
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)
        dpP0.Y = 3.0#
        SeparatePieces(106, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws a small overlay on layer 107 that covers the back from the neck down to a level 3
    ''' below the underarm, with its side 0.5 further from centre back than the underarm. It is
    ''' placed at x = -2.5·FHip, e.g. -25 for FHip 10.
    ''' </summary>
    Friend Sub ShirtBackVentOverlay()

        GetShirtFinLength(FrontFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        Depth = udtMeas.Cf - udtMeas.Cb / 3.0# - 1.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = BArmDepth.X + 0.5
        BSideWaist.Y = BArmDepth.Y - 3.0#

        Dim NeckPt As Point2d

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        DrawNecklineBack(BSideWaist.Y, udtSetting.SeamAll, 107, colUCBack)
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack) 'GRAY
        DrawBackShoulderLine(NeckPt, BShoulderPt)

        UArmMid.X = BShoulderPt.X - 0.125
        UArmMid.Y = BShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel

        DrawBackArmhole(NeckPt, BShoulderPt, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)

        If udtSetting.SeamAll > 0.0# Then AddSeams(107, colUCBack, True)
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = Depth
        gsPieceName = "Vent Back Overlay" : DrawText(dpP0, 107)
        dpP0.X = -FHip * 2.5 : dpP0.Y = 0.0# : SeparatePieces(107, dpP0)

    End Sub

#Region "Dress Shirt Front / Back"
    '**************************************************
    ' Dress Shirt Front
    '**************************************************
    Friend Sub DressShirtFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront) ' Blue

            GetChest(FChest, BChest)

            Dim FChestWidth As Double

            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            GetExtensions(FChestWidth, BExtension)
            ' The neckline and neck/shoulder points are calculated before gdpFNeckPt and
            ' gdpFShldPt are read.
            CalcNeckline()
            CalcNeckShoulderPoints()

            Depth = udtMeas.Cf - udtMeas.Cb / 3.0# - 1.0#
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' FinLength is negated, so the hem lies at negative y, and the hem allowance is taken
            ' as SeamAll.
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            ' A negative distance from shoulder toward neck moves the shoulder end outward by
            ' ShoulderLength; gdFShLth is then re-measured, and the back and yoke reuse it.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ' The notch height is halfway between the shoulder and the underarm, plus FChestLevel;
            ' e.g. shoulder y 16 and underarm y 9.5 give 12.75.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel

            GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

            dpP1.X = gdpFNeckPt.X + 0.25 : dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1.75
            dpP2.X = gdpFNeckPt.X + 0.6875 : dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.8125

            ' FYokeNeck lies 1 along the neck curve and FYokeArm 1 along the upper armhole, so the
            ' yoke strip is 1 deep at both ends.
            LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1.0#, FYokeNeck)

            DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength)
            LocatePtArc(ShoulderPt, UArmMid, ArmscyeTop, 1.0#, FYokeArm)

            AddLineBP(FYokeArm, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' Armhole lengths are measured from the shoulder, including the part that moves to the
            ' yoke, so the sleeve is matched to the full armhole.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            AddLineBP(FYokeNeck, FYokeArm)
            FilledRectangleMarking(ArmscyeTop)

            If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0.0# Then DrawFrontSideDarts(FArmDepth, FSideHem)
            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts()

            DrawTorsoFront(FArmDepth, ArmscyeTop)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)

            dpP0.X = -4.0# : dpP0.Y = Depth
            gsPieceName = "Front" : DrawStyleText(dpP0, 100)

            ' The back is drawn last so that Depth, ShoulderPt, NeckPt, FYokeNeck and FYokeArm are
            ' already set for it and for the yoke.
            DressShirtBack()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the dress shirt back below the yoke. It does not compute Depth, so it relies on the
    ''' value left by DressShirtFront, and it leaves BNeckPt and BShoulderPt for DressShirtYoke.
    ''' </summary>
    Friend Sub DressShirtBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack) 'BLUE

        GetShirtFinLength(BackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' HemShape above 1 replaces the hem allowance from GetShirtFinLength with SeamAll;
        ' otherwise HemWidth is used.
        If udtStyle.HemShape > 1 Then
            ' HB has to be set here
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder takes the front length and, when ShoulderLength is positive, rises by
        ' half of it.
        Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)

        If udtSetting.ShoulderLength > 0 Then
            BShoulderPt.Y = BShoulderPt.Y + udtSetting.ShoulderLength / 2.0#
        End If

        UArmMid.X = BShoulderPt.X - 0.125
        UArmMid.Y = BShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth

        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel
        ' The yoke seam meets the armhole BYokeDepth along the upper arc and is clamped so that it
        ' never falls below the notch.
        LocatePtArc(BShoulderPt, UArmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)

        If BYokeArmPt.Y < ArmscyeTop.Y Then BYokeArmPt.Y = ArmscyeTop.Y

        CbNeckPt.X = -gdBodyWidth

        CbNeckPt.Y = BYokeArmPt.Y
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 0.0#, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack) ' BLUE

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        AddLineBP(BYokeArmPt, dpP1)

        ' The short armhole piece from the notch up to the yoke is drawn only when the gap exceeds
        ' 0.125, so no tiny segment is left.
        If BYokeArmPt.Y > ArmscyeTop.Y + 0.125 Then
            AddLineBP(ArmscyeTop, BYokeArmPt)
        End If

        ' The lower armhole bows through a point 0.25 below the notch.
        dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        gdBArmTop = LENGTHOFARC(BShoulderPt, UArmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0.0# Then DrawBackSideDarts(BArmDepth, BSideHem)
        DrawTorsoBack(BArmDepth)

        dpP0.X = -(gdBodyWidth - 2.0#) : dpP0.Y = Depth
        gsPieceName = "Back" : DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0) : SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        DressShirtYoke(BYokeArmPt)

    End Sub

    ''' <summary>
    ''' Builds the back yoke on layer 132 from the back neck and shoulder and adds the front strip
    ''' turned onto it, so the yoke includes both. gdBNeckLength collects the neck edge.
    ''' </summary>
    Friend Sub DressShirtYoke(BYokeArmPt As Point2d)

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        DrawMarkings(BNeckPt, BShoulderPt)

        ' FXOffset and the shoulder height difference shift front points into the back frame
        ' before they are turned.
        FXOffset = Math.Abs(ShoulderPt.X - BShoulderPt.X)

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        ' The centre back line is inset by SeamAll at the neck and at the yoke seam.
        dpP0.X = -gdBodyWidth : dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth : dpP1.Y = BYokeArmPt.Y - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        AddLineBP(BYokeArmPt, dpP1)

        dpP2.X = NeckPt.X - FXOffset
        dpP2.Y = NeckPt.Y - (ShoulderPt.Y - BShoulderPt.Y)

        dAngle = CalcAngle(BShoulderPt, BNeckPt, dpP2)

        dpP1.X = FYokeNeck.X - FXOffset
        dpP1.Y = FYokeNeck.Y - (ShoulderPt.Y - BShoulderPt.Y)
        LegLength = LINELENGTH(BShoulderPt, dpP1)

        ' Front yoke points are moved by the same shoulder-point offset, then turned about
        ' BShoulderPt by dAngle, the angle there between BNeckPt and the moved front neck point, so
        ' the front strip swings onto the back yoke along the shoulder seam.
        LinePt(BShoulderPt, dpP1, LegLength, dAngle, FYokeNeck)

        dpP1.X = -(gdBodyWidth - 0.5) : dpP1.Y = CbNeckPt.Y

        ' The back neck curves through a point 0.5 in from centre back; the neck length then adds
        ' the edge of the front strip.
        AddArcBP(CbNeckPt, dpP1, BNeckPt)

        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

        AddLineBP(BNeckPt, FYokeNeck)
        gdBNeckLength = gdBNeckLength + LINELENGTH(BNeckPt, FYokeNeck)

        dpP1.X = FYokeArm.X - FXOffset
        dpP1.Y = FYokeArm.Y - (ShoulderPt.Y - BShoulderPt.Y)

        LegLength = LINELENGTH(BShoulderPt, dpP1)

        ' FYokeArm is moved and turned the same way as FYokeNeck, so the strip keeps its shape.
        LinePt(BShoulderPt, dpP1, LegLength, dAngle, FYokeArm)

        dpP0.X = FYokeArm.X - 0.05 : dpP0.Y = FYokeArm.Y - 0.25

        AddLineBP(FYokeArm, BShoulderPt)

        UArmMid.X = BShoulderPt.X - 0.125 : UArmMid.Y = BShoulderPt.Y - 0.75

        ' The yoke armhole edge runs from the shoulder through a point 0.125 in and 0.75 down to
        ' the yoke seam.
        AddArcBP(BShoulderPt, UArmMid, BYokeArmPt)

        AddLineBP(FYokeNeck, FYokeArm)

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = udtMeas.Cb - 1.0#
        gsPieceName = "Yoke" : DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0.0# Then AddSeams(132, colYBack, True)

        ' The yoke shares the back offset in x but is placed at y = 5.
        GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 5.0#
        SeparatePieces(132, dpP0)

    End Sub

#End Region

  End Module
