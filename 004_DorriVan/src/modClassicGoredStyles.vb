''' <summary>
''' Drafts the torso front and back for gored styles, where a style seam from the shoulder, armhole,
''' neckline or centre front runs down to the two legs of the waist dart and splits each half into a
''' centre piece and a side piece. Each routine reads the fit measures, puts the arm depth, side hem
''' and dart legs into the module fields, and draws the neckline. It then draws the style seam on
''' the centre layer (100 front, 104 back) and again on the side layer (102 front, 105 back), and
''' adds armhole, grainline, labels and seams. SeparatePieces then moves the side piece apart; the
''' back routines also move the back and record both offsets in globals. ShoulderGoredBack takes its
''' shoulder length from gdFShLth, which only the front routines set, so a front has to be drafted
''' before it.
''' </summary>
Module modClassicGoredStyles

    ''' <summary>
    ''' Working points and measures shared by the routines below; each call overwrites what the
    ''' previous one left, so a value read here is only meaningful once the current routine has
    ''' assigned it.
    ''' </summary>
    Private NeckPt As Point2d, ShoulderPt As Point2d, dDartWidth As Double
    Private FSideHem As Point2d, BSideHem As Point2d
    Private dpP0 As Point2d, dpP1 As Point2d
    Private Depth As Double, FChest As Double, BChest As Double, FWaist As Double
    Private BWaist As Double, FHip As Double, BHip As Double
    Private FArmDepth As Point2d, BArmDepth As Point2d, ArmscyeTop As Point2d
    Private UArmMid As Point2d, LArmMid As Point2d
    Private FinLength As Double, HemAllowance As Double
    Private MidShlth As Point2d, WaistRightDart As Point2d, WaistLeftDart As Point2d
    Private P0 As Point2d, P1 As Point2d
    Private LegLength As Double
    Private FSideWaist As Point2d, BSideWaist As Point2d

    ''' <summary>
    ''' Shoulder gored front: the seam leaves the shoulder line at MidShlth and curves to the inner
    ''' dart leg for the front and to the outer leg for the side front. It sets gdFShLth and
    ''' gdFSideseamLength for later use and catches its own errors.
    ''' </summary>
    Friend Sub ShoulderGoredFront()


        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' The division binds before the subtractions: with Cf 17 and Cb 15, Depth = 17 - 5 - 1
            ' = 11.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            'Get Side Seam
            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            ' Kept in a global so the side seam length from arm depth to hem can be read outside
            ' this routine.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth()

            ' The dart legs sit on the waist line (Y = 0) at either side of FTorsoDartPosition.
            ' With position 4 and dart width 0.75, the right leg is at X = -3.25, nearer the
            ' centre, and the left leg is at -4.75.
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)

            ' The neck and shoulder points are read only after DrawNecklineFront has run, and are
            ' copied field by field so the shoulder can be moved without writing to the globals.
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength raises the shoulder by 0.25 first. Locate then receives
            ' the negated setting with the neck point as the second point and writes its result
            ' back into ShoulderPt.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The back routine ShoulderGoredBack sizes its shoulder from this value.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The armhole top sits halfway between Depth and Cf, shifted by FChestLevel. With Cf
            ' 17 and Depth 11 that gives Y = 3 + 11 = 14 before the shift; X sits FChestWidth
            ' inward from the shoulder point, less 0.25.
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel

            ' MidShlth lies half the shoulder length plus ShoulderDartPos from the neck point.
            ' With a shoulder of 5 and a setting of 0.5, it lies 3 along the shoulder.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
            ' On layer 100 the front keeps the neck side of the shoulder and the arc to the inner
            ' dart leg; P0, 0.25 off the leg, is the arc's middle point.
            AddLineBP(NeckPt, MidShlth)

            P0.X = WaistRightDart.X
            P0.Y = WaistRightDart.Y + 0.25
            AddArcBP(MidShlth, P0, WaistRightDart)

            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Everything from here until the seams are added belongs to the side front, which
            ' takes the outer half of the shoulder and the outer dart leg.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(MidShlth, ShoulderPt)

            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            AddArcBP(MidShlth, P0, WaistLeftDart)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            dpP0.X = -FChest + 3
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 3
            dpP1.Y = Depth

            DrawGrainline(dpP0, dpP1)

            ' Side darts are drawn for every WaistFit setting except 3.
            If udtStyle.WaistFit <> 3 Then DrawFrontSideDarts(FArmDepth, FSideHem)

            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Seam allowance is added to both pieces only when the garment type isn't 5 and
            ' SeamAll is positive.
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)


            ' Only the side front layer is moved, and the front stays where it was drafted.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            ' Errors are passed to GeneralError under this method's name, so drawing stops at the
            ' failing step and whatever was already drawn remains.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shoulder gored back: it mirrors the front, with X measured from gdBodyWidth. It has no error
    ''' handler, so exceptions reach the caller, and it needs gdFShLth from a front routine already
    ''' run.
    ''' </summary>
    Friend Sub ShoulderGoredBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        ' Back points are placed from gdBodyWidth inward. With a body width of 20 and BChest of 9,
        ' BArmDepth.X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength

        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

        'Draw back
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dDartWidth = GetBackDartWidth()

        ' With body width 20, position 4 and dart width 0.75, the right leg lands at -15.25 and
        ' the left leg at -16.75, the one nearer the centre back at -20.
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The 0.25 raise happens here for any non-zero ShoulderLength. The shoulder is then
        ' re-placed at the front's shoulder length so the two shoulder seams match.
        If udtSetting.ShoulderLength <> 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' This uses the front shoulder length, so the back seam point takes the same offset from
        ' the neck as the front when ShoulderDartPos is shared.
        LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos

        ' Measured along the neckline globals gdpBNeckPt to gdpBShldPt, not along the adjusted
        ' ShoulderPt.
        Locate(gdpBNeckPt, gdpBShldPt, LegLength, MidShlth)
        AddLineBP(NeckPt, MidShlth)

        ' The back piece takes the left leg because on the back that leg lies nearer the centre
        ' back.
        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        AddArcBP(MidShlth, P0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(MidShlth, ShoulderPt)

        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        AddArcBP(MidShlth, P0, WaistRightDart)

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)

        If udtStyle.WaistFit <> 3 Then DrawBackSideDarts(BArmDepth, BSideHem)

        DrawGoredTorsoBack(BArmDepth)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' The label is placed one unit in from the centre back line, at Depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        ' The side back goes to the offset from GetSeparatePiecesBackOffset, and dpP0.X after that
        ' call is kept in gdSideBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' The back is then moved 4 units further to -X with Y reset to 0, and that X is stored in
        ' gdBackXOffset.
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Armscye gored front: the seam starts at ArmscyeTop on the armhole rather than on the
    ''' shoulder. The armhole is therefore drawn in an upper part for the front and a lower part for
    ''' the side front.
    ''' </summary>
    Friend Sub ArmscyeGoredFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetShirtFinLength(FinLength, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            'Get Side Seam

            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth()

            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' MidShlth is passed as both of the last two arguments; the shoulder point is not
            ' split here, because the seam doesn't touch the shoulder.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)

            ' UArmMid is a guide point 0.125 out and 0.75 down from the shoulder point, and
            ' ArmscyeTop is measured inward from it.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' Here the armhole top is the midpoint between shoulder height and arm depth height,
            ' plus FChestLevel, not the Cf-based level used by the shoulder style.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            ' The lower armhole leaves ArmscyeTop downward, as in the peplum's armscye princess, so the
            ' side front's princess seam meets it at an angle and not along it.
            LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
            DrawUpperFrontArmhole(ShoulderPt, UArmMid, ArmscyeTop)

            ' P0 lies 2 units from ArmscyeTop toward the point at half the chest width on the
            ' Depth line. Both seam arcs use it as their middle point, so the two pieces leave
            ' ArmscyeTop together before parting to their dart legs.
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth

            Locate(ArmscyeTop, dpP0, 2, P0)

            AddArcBP(ArmscyeTop, P0, WaistRightDart)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Same start and middle point as the front's arc, but ending at the outer dart leg on
            ' the side front layer.
            AddArcBP(ArmscyeTop, P0, WaistLeftDart)
            DrawLowerFrontArmhole(ArmscyeTop, LArmMid, FArmDepth)

            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            If udtStyle.WaistFit <> 3 Then DrawFrontSideDarts(FArmDepth, FSideHem)

            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)


            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Armscye gored back: it mirrors ArmscyeGoredFront on layers 104 and 105. It computes Depth
    ''' only after the back neckline is drawn and, like the other back routine, has no error
    ''' handler.
    ''' </summary>
    Friend Sub ArmscyeGoredBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetShirtFinLength(FinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

        'Draw back
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength

        dDartWidth = GetBackDartWidth()

        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ' The back adds BChestWidth where the front subtracts FChestWidth, because back X values
        ' grow toward the side seam from the centre back.
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel

        ' As the front's, the lower armhole leaves ArmscyeTop downward, as in the peplum's back.
        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)

        ' The guide point for P0 is half the back chest in from the centre back, at Depth.
        dpP0.X = -(gdBodyWidth - (BChest / 2))
        dpP0.Y = Depth

        Locate(ArmscyeTop, dpP0, 2, P0)

        ' The back piece's arc ends at the left leg, the one nearer the centre back; the side
        ' back's arc ends at the right leg.
        AddArcBP(ArmscyeTop, P0, WaistLeftDart)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = -(gdBodyWidth - (BChest / 2))
        dpP0.Y = Depth
        AddArcBP(ArmscyeTop, P0, WaistRightDart)
        DrawLowerBackArmhole(ArmscyeTop, LArmMid, BArmDepth)

        If udtStyle.WaistFit <> 3 Then DrawBackSideDarts(BArmDepth, BSideHem)

        DrawGoredTorsoBack(BArmDepth)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)


        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Neckline gored front: the seam runs from the mid-neck point gdpMidFNeckPt to the dart legs,
    ''' so the side front also keeps the whole shoulder and armhole.
    ''' </summary>
    Friend Sub NecklineGoredFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth()

            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)

            ' P0 lies 3 units from the mid-neck point toward a point above the inner dart leg at
            ' height UFDartLength, and it shapes both seam curves.
            dpP0.X = WaistRightDart.X
            dpP0.Y = udtSetting.UFDartLength

            Locate(gdpMidFNeckPt, dpP0, 3, P0)

            ' With no torso darts, both pieces get a straight seam and the GoTo skips the arc; any
            ' other count uses the curved seam.
            Select Case udtStyle.NumFTorsoDarts
                Case 0 : AddLineBP(gdpMidFNeckPt, WaistRightDart) : GoTo Label20
                Case Else
            End Select

            AddArcBP(gdpMidFNeckPt, P0, WaistRightDart)
Label20:
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)


            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            ' P0 from the first curve is reused unchanged, because nothing between the two Select
            ' blocks assigns it. Both pieces thus share one curve shape up to their dart legs.
            Select Case udtStyle.NumFTorsoDarts
                Case 0 : AddLineBP(gdpMidFNeckPt, WaistLeftDart) : GoTo Label30
                Case Else
            End Select

            AddArcBP(gdpMidFNeckPt, P0, WaistLeftDart)
Label30:
            ' In this style ArmscyeTop is used only by DrawGoredTorsoFront, since no seam ends on
            ' the armhole.
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            If udtStyle.WaistFit <> 3 Then DrawFrontSideDarts(FArmDepth, FSideHem)

            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Centre gored front: the seam starts at gdpMidFCenterPt, runs straight across to P0, curves
    ''' down to P1 and then runs straight to a dart leg. The upper part is drawn identically on both
    ''' layers.
    ''' </summary>
    Friend Sub CenterGoredFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetShirtFinLength(FinLength, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FinLength

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth()
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
            ' P0 is halfway from the centre point to the inner dart leg's X at the same height. P1
            ' is halfway between the dart centre at Depth (WaistRightDart.X - dDartWidth =
            ' -FTorsoDartPosition) and the inner leg's X at the centre point's height. With the
            ' centre point at (0, 9), Depth 11 and legs at -3.25 and -4.75, P0 = (-1.625, 9) and
            ' P1 = (-3.625, 10).
            dpP0.X = WaistRightDart.X
            dpP0.Y = gdpMidFCenterPt.Y
            LocateMid(dpP0, gdpMidFCenterPt, P0)
            dpP0.X = WaistRightDart.X - dDartWidth
            dpP0.Y = Depth
            dpP1.X = WaistRightDart.X
            dpP1.Y = gdpMidFCenterPt.Y
            LocateMid(dpP0, dpP1, P1)

            AddLineBP(gdpMidFCenterPt, P0)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            AddArcBP(P0, dpP0, P1)
            AddLineBP(WaistRightDart, P1)

            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel

            ' The same line and arc are redrawn on the side front layer from the kept P0 and P1.
            ' The final straight part goes to the outer leg instead, so the pieces differ only
            ' below P1.
            AddLineBP(gdpMidFCenterPt, P0)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            AddArcBP(P0, dpP0, P1)
            AddLineBP(WaistLeftDart, P1)

            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            If udtStyle.WaistFit <> 3 Then DrawFrontSideDarts(FArmDepth, FSideHem)

            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
