' Drafts the upper bodice pieces for peplum styles: front and side front, back and side back.
' There are three front variants (princess seam from the armhole, from the shoulder, or from the
' neckline) and two back variants. Each routine fills the module-level points from measurements
' and settings, then draws lines and arcs on the current piece's layer. It records shoulder, side
' seam and waist lengths in globals, adds seam allowances and shifts the side piece apart. It then
' hands off to the belt and peplum routines. The back routines read the front's recorded lengths,
' so a front routine must run first.
Option Explicit On

Imports CADEngineCameo.NET
Imports DorriVan.modCalculations

Friend Module modPeplumGoredStyles
    ''' <summary>
    ''' These points and lengths are shared by every routine in the module. Each routine reassigns
    ''' the ones it uses before reading them, so a back routine overwrites values left by a front,
    ''' such as WaistLeftDart or ShoulderPt.
    ''' </summary>
    Dim BUDartPoint As Point2d, ArmscyeTop As Point2d, FArmDepth As Point2d, BArmDepth As Point2d, ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d, NeckPt As Point2d, ShoulderPt As Point2d, WaistRightDart As Point2d, WaistLeftDart As Point2d
    Dim LArmMid As Point2d, UarmMid As Point2d, BSideWaist As Point2d
    Dim FWDart As Double, FHip As Double, BHip As Double, dpP0 As Point2d, dpP1 As Point2d
    Dim FChest As Double, Depth As Double, BChest As Double, FWaist As Double, FSideWaist As Point2d, FUDartPoint As Point2d, LegLength As Double
    Dim P0 As Point2d, FrontFinLength As Double, BackFinLength As Double
    Dim BWDart As Double, BWaist As Double

    ''' <summary>
    ''' Builds the front and side front with the princess seam curving from ArmscyeTop on the
    ''' armhole down to the two legs of the waist dart. Center front lies on X = 0 and the side seam
    ''' at negative X. Any exception is reported through GeneralError with this method's name.
    ''' </summary>
    Friend Sub PeplumArmscyePrincessFront()
        'Peplum front adjusted for right size. 
        'Entry point: LArmMid. Layers required: 100,102,132,133

        Try
            gActiveCAD.SetLayer(-1, NLayer100)
            gActiveCAD.SetColor(-1, colUFront)

            ' FrontFinLength is the waistline's Y: RaiseWaist alone, or plus BeltWidth when
            ' belted. For example, RaiseWaist 1 and BeltWidth 1.5 give 2.5. BackFinLength is set
            ' the same way, though only the back routines draw with it.
            Select Case udtStyle.BeltedFront
                Case True
                    FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    FrontFinLength = udtSetting.RaiseWaist
            End Select

            Select Case udtStyle.BeltedBack
                Case True
                    BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    BackFinLength = udtSetting.RaiseWaist
            End Select

            ' These calls fill the front and back widths by reference. The front values set the X
            ' of the arm depth, the side waist and the peplum's hip.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' The dart centre sits FTorsoDartPosition to the left of center front, at height
            ' UFDartLength.
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            'Compute the armscye depth:
            'The depth is exactly at the line perpendicular (base line) at the stand line Cf - Cb/3.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            ' Depth takes a further 1 off Cf − Cb/3; for example, Cf 16 and Cb 15 give 16 − 5 − 1
            ' = 10. The arm depth point then drops by Armdrop, with its X at the full front chest
            ' width.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' WaistFit 1 uses the front waist width. Fit 2 goes halfway from waist to hip, so
            ' FWaist 7 and FHip 9 give X = −(7 + 1) = −8. Any other value puts the side waist
            ' straight below FArmDepth. Math.Abs keeps case 2 at least as wide as the waist.
            Select Case udtStyle.WaistFit
                Case 1 'Straight
                    FSideWaist.X = -FWaist
                Case 2
                    FSideWaist.X = -(FWaist + Math.Abs((FHip - FWaist) / 2))
                Case Else 'Fitted
                    FSideWaist.X = FArmDepth.X
            End Select
            FSideWaist.Y = FrontFinLength

            FWDart = GetFrontDartWidth()

            ' The dart legs straddle FUDartPoint.X by half of FWDart each, both on the waistline.
            ' For example, X −3 and width 1 put the left leg at −3.5 and the right at −2.5.
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Only a positive ShoulderLength raises the shoulder end by 0.25. Locate then adjusts
            ' it along the neck–shoulder line with −ShoulderLength.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth holds the front shoulder length, which PeplumGoredBack uses to size the
            ' back shoulder. It is taken again after the shoulder line is drawn.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' UarmMid is a fixed offset from the shoulder end. ArmscyeTop's Y is halfway between
            ' shoulder and arm depth, plus FChestLevel: shoulder Y 17, arm depth Y 9 and level 0.5
            ' give 13.5. LArmMid sits 0.25 below ArmscyeTop.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' ShoulderRight is located from NeckPt toward ShoulderPt at half the shoulder length
            ' plus ShoulderDartPos.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)

            PeplumFrontNeckline(FrontFinLength, NLayer100, colUFront)

            'Draw Line 
            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The upper armhole, from shoulder to ArmscyeTop, is drawn on the front layer; the
            ' lower part is drawn later on the side front layer.
            DrawUpperFrontArmhole(ShoulderPt, UarmMid, ArmscyeTop)

            ' P0 comes from Locate, working from ArmscyeTop toward a point at half the front chest
            ' on the Depth line, at distance 2. Both princess arcs use this same P0 as their
            ' middle point.
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            Locate(ArmscyeTop, dpP0, 2, P0)

            ' This arc and the center-front waist line are drawn on NLayer100 and outline the
            ' front. After the layer switch below, the arc to WaistLeftDart and the rest of the
            ' edges belong to the side front, so the order of the SetLayer calls decides which
            ' piece each edge joins.
            AddArcBP(ArmscyeTop, P0, WaistRightDart)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)

            gActiveCAD.SetLayer(-1, NLayer102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddArcBP(ArmscyeTop, P0, WaistLeftDart)

            DrawLowerFrontArmhole(ArmscyeTop, LArmMid, FArmDepth)

            'SideSeam
            AddLineBP(FArmDepth, FSideWaist)
            ' The side seam length from arm depth to waist is recorded. BeltWidth is added when
            ' the front is belted, and the back routines subtract it again when their back is
            ' belted.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.BeltedFront Then gdFSideseamLength = gdFSideseamLength + udtSetting.BeltWidth

            AddLineBP(WaistLeftDart, FSideWaist)

            ' The grainline runs 3 in from the arm depth point, from arm depth level to 3 above
            ' the waistline.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            ' gdFWaistLength is the distance from center front to the side waist, less the dart
            ' width when there are torso darts. A side waist at X −8 with a dart of 1 gives 7.
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength = gdFWaistLength - FWDart
            End If

            ' The front label sits at the right dart leg's X, 1 below arm depth, and uses
            ' DrawStyleText. The side front label sits 4 in from the arm depth point at the same
            ' level.
            dpP0.X = WaistRightDart.X
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, NLayer100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, NLayer102)

            ' Seam allowances are added to each layer only when SeamAll is positive, and before
            ' the side front is shifted.
            If udtSetting.SeamAll > 0 Then AddSeams(NLayer100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(NLayer102, colUSFront, True)

            ' GetSeparatePiecesFrontOffset writes the offset into dpP0, and only the side front
            ' layer is shifted by it; the front stays where it was drawn.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(NLayer102, dpP0)

            If udtStyle.BeltedFront Then BeltFront()

            ' For a Tail Coat the front adds no peplum; the back routines call TailCoatPeplum
            ' instead. Otherwise Straight and Split draw a straight peplum from the side waist and
            ' hip, Waistband draws a waistband, and any other style adds nothing.
            Select Case udtStyleText.UStyle  'Tail Coat uses same for back also
                Case "Tail Coat"
                Case Else
                    Select Case udtStyleText.PeplumStyle
                        Case "Straight", "Split"
                            StraightPeplumFront(FSideWaist, FHip)
                        Case "Waistband"
                            PeplumWaistband()
                    End Select
            End Select
        Catch ex As Exception
            ' The reported name is this method's own, taken by reflection at run time.
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Run this only after a front routine. It reads gdFSideseamLength, and in
    ''' this module only the front routines set it. There is no Try block here, so an error goes
    ''' to the caller, not to GeneralError.
    ''' </summary>
    Friend Sub PeplumArmscyePrincessBack()
        'Draw Armscye Princess Back(uses same function as the gored back bodice.
        'Entry point: Waist dart, left end. Layers required: 104,105,132,133,136

        gActiveCAD.SetLayer(-1, NLayer104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Only the back fin length is set here; FrontFinLength keeps whatever value it already
        ' holds.
        Select Case udtStyle.BeltedBack
            Case True
                BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
            Case Else
                BackFinLength = udtSetting.RaiseWaist
        End Select

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The back is drawn from center back at X = −gdBodyWidth, and back positions are measured
        ' inward from it. For example, gdBodyWidth 20 and BTorsoDartPosition 3 put the dart centre
        ' at X −17.
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength

        'Compute the armscye depth:
        'The depth is exactly at the line perpendicular (base line) at the stand line Cf - Cb/3.

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        ' The back arm depth is BChest in from center back, so BChest 9 with gdBodyWidth 20 gives
        ' X −11. Depth uses the same formula as the front.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' These are the same three waist fits as the front, measured from center back, with the
        ' back waist and hip widths.
        Select Case udtStyle.WaistFit
            Case 1 'Straight
                BSideWaist.X = -(gdBodyWidth - BWaist)
            Case 2
                BSideWaist.X = -(gdBodyWidth - (BWaist + Math.Abs((BHip - BWaist) / 2)))
            Case Else 'Fitted
                BSideWaist.X = BArmDepth.X
        End Select
        BSideWaist.Y = BackFinLength

        BWDart = GetBackDartWidth()

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = BSideWaist.Y

        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = BSideWaist.Y


        ' DrawBackShoulderLine takes the neck and shoulder points as the globals hold them, with
        ' no ShoulderLength adjustment here.
        PeplumBackNeckline(BackFinLength, NLayer104, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' The offsets mirror the front's with their signs reversed, so the armhole bows toward the
        ' side seam on this side.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        dpP0.X = -(gdBodyWidth - (BChest / 2))
        dpP0.Y = Depth

        ' P0 is found as in the front, toward half the back chest on the Depth line. Here the back
        ' takes the arc to WaistLeftDart and the center-back line, and the side back takes the arc
        ' to WaistRightDart.
        Locate(ArmscyeTop, dpP0, 2, P0)

        AddArcBP(ArmscyeTop, P0, WaistLeftDart)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength

        AddLineBP(dpP0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, NLayer105)
        gActiveCAD.SetColor(-1, colUSBack)

        Select Case udtStyle.BeltedBack
            Case False
                ' BArmDepth is relocated along the side seam so that its distance from BSideWaist
                ' equals the front's recorded side seam. When belted, BeltWidth comes off because
                ' the front value included it: a stored 8.5 with belt 1.5 gives 7. ArmscyeTop was
                ' already placed from the earlier BArmDepth.
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case True
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        dpP0.X = -(gdBodyWidth - (BChest / 2))
        dpP0.Y = Depth

        AddArcBP(ArmscyeTop, P0, WaistRightDart)

        DrawLowerBackArmhole(ArmscyeTop, LArmMid, BArmDepth)

        'SideSeam
        AddLineBP(BArmDepth, BSideWaist)

        AddLineBP(WaistRightDart, BSideWaist)

        ' The grainline runs 3 toward center back from the arm depth point, up to 3 above the
        ' waistline.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 3
        ' The grainline end sits 3 above BackFinLength, which is set in this routine.
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        ' gdBWaistLength is the distance from center back to the side waist, less the back dart
        ' width when there are back torso darts.
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            gdBWaistLength = gdBWaistLength - BWDart
        End If

        ' The back label sits 0.5 inside center back at Depth. The side back label sits 2 right of
        ' and 1 above the dart point.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, NLayer104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, NLayer105)

        If udtSetting.SeamAll > 0 Then AddSeams(NLayer104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(NLayer105, colUSBack, True)

        ' The side back is shifted by the helper's offset, and that X is recorded in
        ' gdSideBackXOffset. The back is then shifted 3 further left with Y 0, and that X is
        ' recorded in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(NLayer105, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(NLayer104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedBack Then
            BeltBack()
        End If

        ' A Tail Coat ends with TailCoatPeplum and skips the style peplum. The Waistband case
        ' draws nothing for the back.
        Select Case udtStyleText.UStyle  'Tail Coat uses same for back also
            Case "Tail Coat"
                TailCoatPeplum()
                Exit Sub
        End Select

        Select Case udtStyleText.PeplumStyle
            Case "Straight", "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Waistband"
        End Select

    End Sub

    ''' <summary>
    ''' Builds the front and side front with the princess seam running from ShoulderRight on the
    ''' shoulder line to the dart legs. The whole armhole is drawn by DrawFrontArmhole. Errors go to
    ''' GeneralError.
    ''' </summary>
    Friend Sub PeplumGoredFront()
        'Peplum front adjusted for right size. 
        'Entry point: LArmMid. Layers required: 100,102,132,133

        Try
            gActiveCAD.SetLayer(-1, NLayer100)
            gActiveCAD.SetColor(-1, colUFront)

            Select Case udtStyle.BeltedFront
                Case True
                    FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    FrontFinLength = udtSetting.RaiseWaist
            End Select

            Select Case udtStyle.BeltedBack
                Case True
                    BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    BackFinLength = udtSetting.RaiseWaist
            End Select

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            'Compute the armscye depth:
            'The depth is exactly at the line perpendicular (base line) at the stand line Cf - Cb/3.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            Select Case udtStyle.WaistFit
                Case 1 'Straight
                    FSideWaist.X = -FWaist
                Case 2
                    FSideWaist.X = -(FWaist + Math.Abs((FHip - FWaist) / 2))
                Case Else 'Fitted
                    FSideWaist.X = FArmDepth.X
            End Select
            FSideWaist.Y = FrontFinLength

            FWDart = GetFrontDartWidth()

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y

            ' Here the neckline is drawn before the neck and shoulder points are read from the
            ' globals.
            PeplumFrontNeckline(FrontFinLength, NLayer100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)

            ' Each princess arc passes through a point 0.25 directly above its own dart leg, so
            ' the front and side front seams get separate middle points.
            P0.X = WaistRightDart.X
            P0.Y = WaistRightDart.Y + 0.25
            AddArcBP(ShoulderRight, P0, WaistRightDart)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)

            gActiveCAD.SetLayer(-1, NLayer102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' After the layer switch, the outer shoulder segment from ShoulderRight to ShoulderPt
            ' belongs to the side front.
            AddLineBP(ShoulderRight, ShoulderPt)

            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            AddArcBP(ShoulderRight, P0, WaistLeftDart)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            AddLineBP(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' After this line, gdFSideseamLength is the plain side seam; the belt width is added
            ' just below when the front is belted.
            AddLineBP(FSideWaist, WaistLeftDart)

            If udtStyle.BeltedFront Then
                gdFSideseamLength = gdFSideseamLength + udtSetting.BeltWidth
            End If

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength = gdFWaistLength - FWDart
            End If

            dpP0.X = WaistRightDart.X
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, NLayer100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, NLayer102)

            If udtSetting.SeamAll > 0 Then AddSeams(NLayer100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(NLayer102, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(NLayer102, dpP0)

            If udtStyle.BeltedFront Then BeltFront()

            Select Case udtStyleText.UStyle  'Tail Coat
                Case "Tail Coat"
                Case Else
                    Select Case udtStyleText.PeplumStyle
                        Case "Straight", "Split"
                            StraightPeplumFront(FSideWaist, FHip)
                        Case "Waistband"
                            PeplumWaistband()
                    End Select
            End Select
        Catch ex As Exception
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Run this only after a front routine. It reads gdFShLth and gdFSideseamLength,
    ''' and in this module only the front routines set them. There is no Try block
    ''' here, so an error goes to the caller.
    ''' </summary>
    Friend Sub PeplumGoredBack()
        gActiveCAD.SetLayer(-1, NLayer104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyle.BeltedBack
            Case True
                BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
            Case Else
                BackFinLength = udtSetting.RaiseWaist
        End Select

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The dart point, arm depth and side waist are placed from center back, as in
        ' PeplumArmscyePrincessBack.
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength

        'Compute the armscye depth:
        'The depth is exactly at the line perpendicular (base line) at the stand line Cf - Cb/3.
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        Select Case udtStyle.WaistFit
            Case 1 'Straight
                BSideWaist.X = -(gdBodyWidth - BWaist)
            Case 2
                BSideWaist.X = -(gdBodyWidth - (BWaist + Math.Abs((BHip - BWaist) / 2)))
            Case Else 'Fitted
                BSideWaist.X = BArmDepth.X
        End Select
        BSideWaist.Y = BackFinLength

        BWDart = GetBackDartWidth()

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = BSideWaist.Y

        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = BSideWaist.Y

        PeplumBackNeckline(BackFinLength, NLayer104, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back raises the shoulder by 0.25 for any nonzero ShoulderLength, including negative
        ' values, where the front raises it only for positive ones. Locate then fixes the shoulder
        ' end at gdFShLth from NeckPt, so the back shoulder has the front's length.
        If Not udtSetting.ShoulderLength = 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' ShoulderLeft is measured from the unadjusted global neck and shoulder points, at half
        ' the front shoulder plus ShoulderDartPos; 5 and 0.5 give 3.
        LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos
        Locate(gdpBNeckPt, gdpBShldPt, LegLength, ShoulderLeft)

        AddLineBP(NeckPt, ShoulderLeft)

        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        AddArcBP(ShoulderLeft, P0, WaistLeftDart)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, NLayer105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(ShoulderLeft, ShoulderPt)

        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        AddArcBP(ShoulderLeft, P0, WaistRightDart)

        ' The armhole ends at the BArmDepth computed from BChest. The next step moves BArmDepth
        ' for the side seam, so the side seam line starts from the relocated point.
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)

        Select Case udtStyle.BeltedBack
            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case True
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 3
        ' BackFinLength is set in this routine.
        dpP1.Y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            gdBWaistLength = gdBWaistLength - BWDart
        End If

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, NLayer104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, NLayer105)

        If udtSetting.SeamAll > 0 Then AddSeams(NLayer104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(NLayer105, colUSBack, True)

        ' Fixed offsets are used here instead of the helper: the side back moves to X −8, and the
        ' back a further 5 left.
        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(NLayer105, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 5
        SeparatePieces(NLayer104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedBack Then
            BeltBack()
        End If

        Select Case udtStyleText.UStyle  'Tail Coat
            Case "Tail Coat"
                TailCoatPeplum()
                Exit Sub
        End Select

        Select Case udtStyleText.PeplumStyle
            Case "Straight", "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Waistband"
        End Select
    End Sub

    ''' <summary>
    ''' Builds the front and side front with the princess seam starting at gdpMidFNeckPt on the
    ''' neckline and ending at the dart legs. Errors go to GeneralError.
    ''' </summary>
    Friend Sub PeplumNecklinePrincessFront()
        'Draw Neckline Princess Front.

        Try
            gActiveCAD.SetLayer(-1, NLayer100)
            gActiveCAD.SetColor(-1, colUFront)

            Select Case udtStyle.BeltedFront
                Case True
                    FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    FrontFinLength = udtSetting.RaiseWaist
            End Select

            Select Case udtStyle.BeltedBack
                Case True
                    BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    BackFinLength = udtSetting.RaiseWaist
            End Select

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            'Compute the armscye depth:
            'The depth is exactly at the line perpendicular (base line) at the stand line Cf - Cb/3.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            Select Case udtStyle.WaistFit
                Case 1 'Straight
                    FSideWaist.X = -FWaist
                Case 2
                    FSideWaist.X = -(FWaist + Math.Abs((FHip - FWaist) / 2))
                Case Else 'Fitted
                    FSideWaist.X = FArmDepth.X
            End Select
            FSideWaist.Y = FrontFinLength

            FWDart = GetFrontDartWidth()

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y

            PeplumFrontNeckline(FrontFinLength, NLayer100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' P0 is 3 along from the mid-neck point toward a point at the right dart leg's X and
            ' dart-point height. It is shared by both arcs.
            dpP0.X = WaistRightDart.X
            dpP0.Y = udtSetting.UFDartLength

            Locate(gdpMidFNeckPt, dpP0, 3, P0)

            ' With no torso darts both seams are straight lines to the dart legs; otherwise both
            ' curve through the same P0.
            Select Case udtStyle.NumFTorsoDarts  'revised 8.0.0.2
                Case 0
                    AddLineBP(gdpMidFNeckPt, WaistRightDart)
                Case Else
                    AddArcBP(gdpMidFNeckPt, P0, WaistRightDart)
            End Select

            dpP0.X = 0
            dpP0.Y = WaistRightDart.Y
            AddLineBP(dpP0, WaistRightDart)

            gActiveCAD.SetLayer(-1, NLayer102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The neck and shoulder points are read and adjusted again for the side front's
            ' shoulder and armhole, with the same result as above.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Select Case udtStyle.NumFTorsoDarts 'revised 8.0.0.2
                Case 0
                    AddLineBP(gdpMidFNeckPt, WaistLeftDart)
                Case Else
                    AddArcBP(gdpMidFNeckPt, P0, WaistLeftDart)
            End Select

            ' ShoulderPt is passed as the last three arguments.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            AddLineBP(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(WaistLeftDart, FSideWaist)

            If udtStyle.BeltedFront Then
                gdFSideseamLength = gdFSideseamLength + udtSetting.BeltWidth
            End If

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength = gdFWaistLength - FWDart
            End If

            dpP0.X = WaistRightDart.X
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Front"
            DrawStyleText(dpP0, NLayer100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, NLayer102)

            If udtSetting.SeamAll > 0 Then AddSeams(NLayer100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(NLayer102, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(NLayer102, dpP0)

            If udtStyle.BeltedFront Then
                BeltFront()
            End If

            ' This routine has no Waistband case, so a waistband peplum style adds nothing here.
            Select Case udtStyleText.UStyle  'Tail Coat uses same for back also
                Case "Tail Coat"
                Case Else
                    Select Case udtStyleText.PeplumStyle
                        Case "Straight", "Split"
                            StraightPeplumFront(FSideWaist, FHip)
                    End Select
            End Select
        Catch ex As Exception
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try
    End Sub
End Module
