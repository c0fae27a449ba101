''' <summary>
''' Drafts two garment styles as CAD geometry: a raglan top, where the front and back bodices each
''' carry a half sleeve, and a hooded cover-up built from straight lines plus a hood. RaglanFront
''' draws the front bodice on layer 100 and the front sleeve half on layer 120, aligns that sleeve,
''' and then calls RaglanBack with the sleeve's wrist point. RaglanBack draws the back on layer 104
''' and the back sleeve half on layer 119, aligns it to the same height and moves it onto layer 120.
''' HoodedCoverupFront draws the front and then calls HoodedCoverupBack and CoverUpHood in that
''' order, because the back reads Depth and the neck points set by the front, and the hood reads the
''' neck lengths stored by both. The private fields are scratch state shared by every method, so a
''' point's meaning holds only until the next step reassigns it.
''' </summary>
Module modRaglanStyles
    ''' <summary>
    ''' Receives the result of gActiveCAD.Last, which decides whether the fold line just drawn is
    ''' tagged as a mirror line.
    ''' </summary>
    Private bReturnVal As Boolean
    Private gdpFFlareAtHem As Point2d
    Private gdpBFlareAtHem As Point2d
    Private BSideWaist As Point2d
    Private MidBNeck As Point2d
    Private BArmDepth As Point2d
    Private Neck As Double
    Private FSideHem As Point2d
    Private FSideWaist As Point2d
    Private BSideHem As Point2d
    Private FExtension As Double
    Private BExtension As Double
    Private FMidNeck As Point2d
    Private FArmDepth As Point2d
    Private BHip As Double
    Private BChest As Double
    Private HemAllowance As Double
    Private FinLength As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private dAngle As Double
    Private ArmscyeTop As Point2d
    Private FChest As Double
    Private Depth As Double
    Private FHip As Double
    Private FWaist As Double
    Private BWaist As Double
    ''' <summary>
    ''' General-purpose construction points that are reassigned many times inside each method; read
    ''' each one only against its most recent assignment.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P5 As Point2d
    Private P6 As Point2d
    Private LegLength As Double
    Private DartPoint As Point2d

    ''' <summary>
    ''' Builds the whole raglan set, front first. The sleeve geometry is anchored on the front
    ''' shoulder line, and the back reuses gdFShLth from this method, so it must run before
    ''' RaglanBack.
    ''' </summary>
    Friend Sub RaglanFront()
        Dim dpF As New Point2d
        Dim dpH As New Point2d
        Dim dpMid As New Point2d
        Try

            ' Layer numbers matter: AddSeams, AlignPieces and SeparatePieces all act on a whole
            ' layer, so every entity must be drawn while the right layer is active.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' FinLength, the chest, waist and hip widths and FSideWaist used below are not
            ' assigned anywhere else in this method, so they come from these calls.
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Depth gives the underarm level. For example, Cf 16 and Cb 15 give 16 - 5 - 1 = 10,
            ' and the arm depth then sits Armdrop below that.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            DartPoint.X = -udtSetting.FTorsoDartPosition
            DartPoint.Y = FinLength

            Dim ptTo As Point2d
            ptTo.X = 0
            ' ptTo is the centre-front neck point on the x = 0 centre line.
            ptTo.Y = udtMeas.Cf - udtSetting.FNeckDepth
            ' These two calls set gdpFNeckPt and gdpFShldPt, so they must come before the points
            ' are copied below.
            CalcNeckline()
            CalcNeckShoulderPoints()
            Dim FNeckPt As Point2d
            FNeckPt.X = gdpFNeckPt.X
            FNeckPt.Y = gdpFNeckPt.Y
            Dim FShldPt As Point2d
            FShldPt.X = gdpFShldPt.X
            FShldPt.Y = gdpFShldPt.Y
            ' The front shoulder length is stored globally because RaglanBack uses the same value
            ' to size the back sleeve half.
            gdFShLth = LINELENGTH(FNeckPt, FShldPt)

            ' Arm depth and hem both sit at x = -FHip, so the front side seam is vertical.
            FArmDepth.X = -FHip
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            ArmscyeTop.X = gdpFShldPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel

            ' Garment type 5 takes its side-waist height from gdSideseam; every other type keeps
            ' the waist on the y = 0 line.
            Select Case giGarmentType
                Case 5
                    FSideWaist.Y = gdSideseam
                Case Else
                    FSideWaist.Y = 0
            End Select


            ' ===================== Position sleeve above pattern, using modFunctionCalls ===================================

            GetExtensions(FExtension, BExtension)
            DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

            ' FMidNeck is the point on the front neckline where the raglan seam starts, offset
            ' from the side neck point by fixed amounts plus the neck settings.
            FMidNeck.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
            FMidNeck.Y = ptTo.Y + 0.8125 + udtSetting.FNeckHeight

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            ' This neck arc is drawn on the sleeve layer, so it becomes the top of the sleeve cap
            ' rather than part of the bodice.
            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = ptTo.Y + 1.75

            AddArcBP(gdpFNeckPt, dpP1, FMidNeck)           ' side neck

            ' dpF is the top wrist point, placed along the neck-to-shoulder direction at shoulder
            ' length + 7 + sleeve length from the neck point. With a 5 shoulder and a 23 sleeve it
            ' lies 35 out.
            Locate(FNeckPt, FShldPt, gdFShLth + 7 + udtSetting.SleeveLength, dpF)
            ' These steps build the hem edge and the sleeve underseam. The front turns by
            ' -gdRAngle, while RaglanBack uses +gdRAngle to mirror it.
            Locate(dpF, FShldPt, udtSetting.SleeveHemCir / 2, dpH)
            LinePt(dpF, dpH, udtSetting.SleeveHemCir / 2, -gdRAngle, dpH)
            LinePt(dpH, dpF, udtSetting.SleeveHemCir / 2, -gdRAngle, P0)

            ' dpP1 now holds the side hem point and serves as the direction of the side seam for
            ' the Locate calls below.
            dpP1.X = -FHip
            dpP1.Y = FinLength
            FindInt(dpH, P0, FArmDepth, dpP1, P1)

            ' P0 is the underarm end of the raglan seam: 2.5 down the side seam, then swung by
            ' half of gdRAngle.
            Locate(FArmDepth, dpP1, 2.5, P0)
            LinePt(FArmDepth, P0, 2.5, -gdRAngle / 2, P0)

            Locate(FArmDepth, dpP1, 6, P1)
            Locate(FArmDepth, dpH, 6, P2)

            ' P2 is reset to half of (Bicep + 1) from the middle of the shoulder line, which fixes
            ' the sleeve width at the bicep. A 12 bicep gives 6.5.
            LocateMid(gdpFNeckPt, dpF, dpMid)
            Locate(dpMid, P2, (udtMeas.Bicep + 1) / 2, P2)

            ' The 0.1 X nudge keeps the three arc points from being collinear, since no arc passes
            ' through three points on one line.
            Locate(P2, P0, 0.25, P3)
            P3.X = P3.X + 0.1

            AddLineBP(P0, FMidNeck)
            AddArcBP(P2, P3, P0)

            LegLength = LENGTHOFARC(P2, P3, P0)

            AddLineBP(dpH, P2)
            dpP0.X = dpF.X
            dpP0.Y = 0
            dAngle = CalcAngle(dpH, dpF, dpP0)
            AddLineBP(dpF, dpH)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' For type 5 the armhole curve ends on the waist line at y = 0. Otherwise it ends at
            ' P1, 6 below the arm depth on the side seam.
            Select Case giGarmentType
                Case 5
                    FArmDepth.X = P1.X
                    FArmDepth.Y = 0
                    P3.X = FArmDepth.X
                    P3.Y = 0.25

                Case Else
                    FArmDepth.X = P1.X
                    FArmDepth.Y = P1.Y
                    Locate(FArmDepth, P0, 0.25, P3)
                    P3.X = P3.X + 0.1
            End Select

            ' ArmscyeTop becomes the midpoint of the raglan seam, and this is the value
            ' DrawTorsoFront receives.
            LocateMid(P0, FMidNeck, ArmscyeTop)
            AddArcBP(P0, P3, FArmDepth)
            AddLineBP(P0, FMidNeck)

            ' The front neck arc starts at centre front. Its control point lies 0.25 to the left
            ' at the same height, so the curve leaves the fold horizontally.
            dpP0.X = 0
            dpP0.Y = ptTo.Y
            dpP1.X = -0.25
            dpP1.Y = ptTo.Y
            AddArcBP(dpP0, dpP1, FMidNeck)

            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts()
            ' In VB, Not binds tighter than And, so side darts are drawn only when WaistFit is not
            ' 3 and there is no tummy adjustment.
            If Not (udtStyle.WaistFit = 3) And (udtSetting.TummyAdj = 0) Then DrawFrontSideDarts(FArmDepth, FSideHem)

            DrawTorsoFront(FArmDepth, ArmscyeTop)
            If udtStyle.Casing Then DrawFrontWaistCasing(FChest)

            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth
            gsPieceName = "Front" : DrawStyleText(dpP0, 100)

            ' Seams are added to the front layer before the sleeve layer is moved, so the
            ' alignment below does not touch them.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The target is the vertical line x = 0 from the wrist height down to the origin, so
            ' after alignment the sleeve's shoulder line stands on the Y axis.
            dpP0.X = 0
            dpP0.Y = dpF.Y
            dpP1.X = 0
            dpP1.Y = 0

            AlignPieces(120, gdpFNeckPt, dpF, dpP0, dpP1)

            ' The wrist point is passed in unaligned coordinates. RaglanBack uses only its Y so
            ' that both sleeve halves align to the same height.
            RaglanBack(dpF)
        Catch ex As System.Exception
            ' The current method name is passed to GeneralError as the context of the failure.
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try block here, so when RaglanFront calls this method, any exception is caught
    ''' by RaglanFront's handler.
    ''' </summary>
    Friend Sub RaglanBack(ByVal FTopWristPt As Point2d)
        Dim dpF As New Point2d
        Dim dpH As New Point2d
        Dim dpMid As New Point2d

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        Dim ptFrom As Point2d
        ' The back piece is drawn with centre back at x = -gdBodyWidth and extends toward x = 0.
        ptFrom.X = -gdBodyWidth
        ptFrom.Y = udtMeas.Cb - udtSetting.BNeckDepth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength

        ' The back neck and shoulder points take their heights from the front so that the shoulder
        ' lines meet at the same level.
        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.Y = gdpFShldPt.Y

        ' ===================== Position sleeve to shoulder position above pattern, using modFunctionCalls ===================================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' For hem shape 5 the back is 3 shorter. FinLength is a module field, so the reduced value
        ' holds for the rest of this method.
        If udtStyle.HemShape = 5 Then
            FinLength = FinLength - 3
        End If
        DrawCenterBack(FinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 119)
        ' The back sleeve half goes on its own layer 119 so it can be aligned independently before
        ' it joins layer 120.
        gActiveCAD.SetColor(-1, colSleeve)

        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = ptFrom.Y

        ' The back neck arc is measured so that MidBNeck can be placed halfway along it, where the
        ' back raglan seam starts.
        gdBNeckLength = LENGTHOFARC(ptFrom, dpP1, gdpBNeckPt)
        LocatePtArc(ptFrom, dpP1, gdpBNeckPt, gdBNeckLength / 2, MidBNeck)
        LocatePtArc(gdpBNeckPt, dpP1, ptFrom, 0.25, dpP1)

        ' If the midpoint falls beyond centre back, the arc was walked in the wrong direction, so
        ' both points are relocated with negative distances.
        If MidBNeck.X < ptFrom.X Then
            LocatePtArc(ptFrom, dpP1, gdpBNeckPt, -(gdBNeckLength / 2), MidBNeck)
            LocatePtArc(gdpBNeckPt, dpP1, ptFrom, -0.25, dpP1)
        End If

        AddArcBP(gdpBNeckPt, dpP1, MidBNeck)           ' side neck

        ' The front shoulder length is used here, not a back one, so both sleeve halves reach the
        ' same wrist distance.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + 7 + udtSetting.SleeveLength, dpF)
        Locate(dpF, gdpBShldPt, udtSetting.SleeveHemCir / 2, dpH)
        LinePt(dpF, dpH, udtSetting.SleeveHemCir / 2, gdRAngle, dpH)
        LinePt(dpH, dpF, udtSetting.SleeveHemCir / 2, gdRAngle, P0)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        FindInt(dpH, P0, BArmDepth, dpP1, P1)

        Locate(BArmDepth, dpP1, 2.5, P0)
        LinePt(BArmDepth, P0, 2.5, gdRAngle / 2, P0)

        Locate(BArmDepth, dpP1, 6, P1)
        Locate(BArmDepth, dpH, 6, P2)

        LocateMid(gdpBNeckPt, dpF, dpMid)
        Locate(dpMid, P2, (udtMeas.Bicep + 1) / 2, P2)

        Locate(P2, P0, 0.25, P3)
        ' The X nudge has the opposite sign from the front, mirroring the underarm curve.
        P3.X = P3.X - 0.1

        AddLineBP(P0, MidBNeck)

        Locate(MidBNeck, P0, 3, P5)
        CircleMarking(P5)
        Locate(P0, MidBNeck, 3, P6)
        CircleMarking(P6)

        AddArcBP(P2, P3, P0)

        LegLength = LENGTHOFARC(P2, P3, P0)
        AddLineBP(dpH, P2)

        dpP0.X = dpF.X
        dpP0.Y = 0
        dAngle = CalcAngle(dpH, dpF, dpP0)
        AddLineBP(dpF, dpH)

        ' ============================ draw back neckline and armhole ===============================

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP1.X = ptFrom.X + 0.5
        dpP1.Y = ptFrom.Y
        ' The back neck arc runs from centre back with its control point level with it, so it
        ' meets the fold square.
        AddArcBP(ptFrom, dpP1, MidBNeck)                         ' neck
        AddLineBP(P0, MidBNeck)
        CircleMarking(P5)
        CircleMarking(P6)

        Select Case giGarmentType
            Case 5
                P1.Y = 0
                P3.X = P1.X
                P3.Y = 0.25
            Case Else
                Locate(P1, P0, 0.25, P3)
                P3.X = P3.X - 0.1

        End Select

        AddArcBP(P1, P3, P0)            ' front

        ' ====================== back waist and side darts =========================

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        ' As on the front, Not applies only to the WaistFit test, which gives a WaistFit other
        ' than 3 together with TummyAdj equal to 0.
        If Not (udtStyle.WaistFit = 3) And (udtSetting.TummyAdj = 0) Then DrawBackSideDarts(P1, BSideHem)

        DrawTorsoBack(P1)

        If udtStyle.Casing Then DrawBackWaistCasing(BChest)

        ' The alignment target uses the front wrist height, so the back sleeve half lands level
        ' with the already-aligned front half.
        dpP0.X = 0
        dpP0.Y = FTopWristPt.Y
        dpP1.X = 0
        dpP1.Y = 0

        AlignPieces(119, gdpBNeckPt, dpF, dpP0, dpP1)

        dpP0.X = -2
        dpP0.Y = dpF.Y - 5
        gsPieceName = "Sleeve" : DrawText(dpP0, 119)
        ' After this call, both sleeve halves share layer 120 and the sleeve colour, and the steps
        ' that follow treat them as one piece.
        ChangeLayersAndColors(119, 120, colUSleeve)

        gActiveCAD.SetLayer(-1, 120)
        gActiveCAD.SetColor(-1, colUSleeve)

        ' The grainline runs down x = 0, the line that both aligned shoulder lines were placed on.
        dpP0.X = 0
        dpP0.Y = dpF.Y - 2
        dpP1.X = 0
        dpP1.Y = -5

        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = ptFrom.Y / 2
        gsPieceName = "Back" : DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
        If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

        ' The back offset is also kept in gdBackXOffset so that other code can find where the back
        ' piece was moved.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' The sleeve and cuff layers are moved by fixed offsets, not by offsets derived from the
        ' measurements.
        dpP0.X = 12
        dpP0.Y = 3

        SeparatePieces(119, dpP0)     'sleeve

        dpP0.X = 15
        dpP0.Y = 3

        SeparatePieces(120, dpP0)     'cuff

    End Sub

    Friend Sub HoodedCoverupFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            CalcNeckline()
            CalcNeckShoulderPoints()

            ' This sets the module field Depth, which HoodedCoverupBack reads.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            ' The hem sits below the y = 0 waist line. For example, a FinLength setting of 20 puts
            ' the hem at y = -20.
            FinLength = 0 - udtSetting.FinLength
            ' Each width is a quarter of the circumference plus ease, plus 3. A 36 chest with 4
            ' ease gives 40 / 4 + 3 = 13.
            FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) + 3
            FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 3

            ' The armhole opening is half the neck point's height, and HoodedCoverupBack uses the
            ' same formula so that the notches match.
            Dim ShLength As Double = gdpFNeckPt.Y / 2    ' shoulder line
            Dim NeckDrop As Double = (udtMeas.Cf / 3 * 2) + 1 - (udtMeas.Cb / 2)
            ' PeakLength is the horizontal run from the neck point out to the side. With FChest 13
            ' and NeckWidth 2.5 it is 8.
            Dim PeakLength As Double = FChest - 2.5 - udtSetting.NeckWidth

            gdpFShldPt.X = gdpFNeckPt.X - PeakLength
            gdpFShldPt.Y = gdpFNeckPt.Y

            dpP0.X = 0
            ' The fold line extends SeamAll past both the hood line and the hem, so it still
            ' reaches the edge after seams are added.
            dpP0.Y = (udtMeas.Cf / 3) + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = FinLength - udtSetting.SeamAll

            DrawCF(dpP0, dpP1)

            ' The fold line just drawn is fetched as the last entity and tagged as a mirror line
            ' only when that lookup succeeds.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = 1
            DrawFoldlineText(dpP0)

            dpP1.X = -2
            dpP1.Y = udtMeas.Cf / 3
            AddLineBP(gdpFNeckPt, dpP1)                         'Neckline
            ' The straight neckline length is kept for CoverUpHood, which uses it to size the
            ' hood's front edge.
            gdFNeckLength = LINELENGTH(gdpFNeckPt, dpP1)

            dpP0.X = -2
            dpP0.Y = udtMeas.Cf / 3
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf / 3

            AddLineBP(dpP0, dpP1)                               'Hoodline

            dpP1.X = gdpFNeckPt.X - PeakLength
            dpP1.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, dpP1)                         'shoulder

            CircleMarking(gdpFNeckPt)

            ' The armhole is a vertical drop of ShLength from the shoulder point, and the side
            ' gusset continues straight down to the hem.
            dpP0.X = gdpFNeckPt.X - PeakLength
            dpP0.Y = gdpFNeckPt.Y
            dpP1.X = gdpFNeckPt.X - PeakLength
            dpP1.Y = gdpFNeckPt.Y - ShLength
            AddLineBP(dpP0, dpP1)                               'armhole

            gdFArmLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = gdpFNeckPt.X - PeakLength
            dpP0.Y = gdpFNeckPt.Y - ShLength
            dpP1.X = gdpFNeckPt.X - PeakLength
            dpP1.Y = FinLength

            AddLineBP(dpP0, dpP1)                               'sidegusset
            dpP0.X = gdpFNeckPt.X - PeakLength
            dpP0.Y = FinLength
            dpP1.X = 0
            dpP1.Y = FinLength

            AddLineBP(dpP0, dpP1)                               'hem
            gdFHemline = LINELENGTH(dpP0, dpP1)

            ' The notch marks the bottom of the armhole and points 0.25 into the piece.
            dpP0.X = gdpFNeckPt.X - PeakLength + 0.25
            dpP0.Y = gdpFNeckPt.Y - ShLength
            dpP1.X = gdpFNeckPt.X - PeakLength
            dpP1.Y = gdpFNeckPt.Y - ShLength

            DrawNotch(dpP0, dpP1)                               'notch

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -2
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -8
            dpP0.Y = Depth
            gsPieceName = "Front" : DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The order matters: the back reads Depth and the neck points set above, and the hood
            ' needs gdFNeckLength from this method and gdBNeckLength from the back.
            HoodedCoverupBack()
            CoverUpHood()
        Catch ex As System.Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub


    Friend Sub HoodedCoverupBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Neck is the back neck width. VB's / is floating-point division, so 1 / 2 is 0.5, and a
        ' 15 neck gives 8 - 0.5 = 7.5.
        Neck = ((udtMeas.NeckCir + 1) / 2) - 1 / 2      ' back neck
        Dim Neckdrop As Double = Depth + 1 - (udtMeas.Cb / 2)
        Dim ShLength As Double
        Dim PeakLength As Double

        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) + 3
        BHip = gdpBNeckPt.X + PeakLength

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 3
        ShLength = gdpFNeckPt.Y / 2    ' shoulder line
        FinLength = 0 - udtSetting.FinLength
        PeakLength = FChest - 2.5 - udtSetting.NeckWidth

        ' The back neck point lies Neck + 0.25 in from centre back, and the shoulder runs
        ' PeakLength toward +X from it.
        gdpBNeckPt.X = -(gdBodyWidth - Neck - 0.25)
        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.X = gdpBNeckPt.X + PeakLength
        gdpBShldPt.Y = gdpBNeckPt.Y

        dpP0.X = -gdBodyWidth
        ' The back fold starts 1 below neck level, which is where the back neck arc begins, and it
        ' is extended by SeamAll at both ends.
        dpP0.Y = (gdpBNeckPt.Y - 1) + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = gdpBNeckPt.Y - 5
        DrawFoldlineText(dpP0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = gdpBNeckPt.Y - 1
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = gdpBNeckPt.Y - 1

        ' The arc's control point is level with its start, so the neck meets the centre-back fold
        ' square. Its length is stored for the hood.
        AddArcBP(dpP0, dpP1, gdpBNeckPt)              ' back neck
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, gdpBNeckPt)

        dpP1.X = gdpBNeckPt.X + PeakLength
        dpP1.Y = gdpBNeckPt.Y

        AddLineBP(gdpBNeckPt, dpP1)                         'backshoulder

        dpP0.X = gdpBNeckPt.X + PeakLength
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X + PeakLength
        dpP1.Y = gdpBNeckPt.Y - ShLength

        AddLineBP(dpP0, dpP1)                               'backarm
        gdBArmLength = LINELENGTH(dpP0, dpP1)


        ' Sweep 1 draws a straight side and hem, and sweep 2 flares them. With any other value,
        ' neither the hem nor the side below the armhole is drawn.
        Select Case udtStyle.HemlineSweep
            Case 1
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength
                dpP1.X = gdpBNeckPt.X + PeakLength
                dpP1.Y = FinLength

                AddLineBP(dpP0, dpP1)                         ' hem
                gdBHemline = LINELENGTH(dpP0, dpP1)

                dpP0.X = gdpBNeckPt.X + PeakLength
                dpP0.Y = gdpBNeckPt.Y - ShLength
                dpP1.X = gdpBNeckPt.X + PeakLength
                dpP1.Y = FinLength

                AddLineBP(dpP0, dpP1)                              'side

            Case 2
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtMeas.Cf
                ' The HemFlare setting is turned into an angle, using a vertical reference Cf long
                ' from the origin.
                dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

                dpP0.X = gdpBNeckPt.X + PeakLength
                dpP0.Y = gdpBNeckPt.Y - ShLength
                dpP1.X = gdpBNeckPt.X + PeakLength
                dpP1.Y = FinLength
                ' The side seam keeps its length but is turned by the flare angle, which gives the
                ' flared hem corner.
                LegLength = LINELENGTH(dpP1, dpP0)

                LinePt(dpP0, dpP1, LegLength, dAngle, gdpBFlareAtHem)
                AddLineBP(dpP0, gdpBFlareAtHem)

                ' P0 is set 0.25 in from the flared corner and squared off with gdRAngle, so the
                ' hem curve meets the side seam at a right angle.
                Locate(gdpBFlareAtHem, dpP0, 0.25, P0)
                LinePt(gdpBFlareAtHem, P0, 0.25, gdRAngle, P0)

                AddLineBP(gdpBFlareAtHem, P0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = FinLength
                ' The hem curve starts level at centre back, passes near a point 3 inward, and
                ' ends at P0. Its arc length becomes the back hemline.
                AddArcBP(dpP0, dpP1, P0)
                gdBHemline = LENGTHOFARC(dpP0, dpP1, P0)

        End Select

        ' The notch points toward -X because the back piece extends toward +X from centre back.
        dpP0.X = gdpBNeckPt.X + PeakLength - 0.25
        dpP0.Y = gdpBNeckPt.Y - ShLength
        dpP1.X = gdpBNeckPt.X + PeakLength
        dpP1.Y = gdpBNeckPt.Y - ShLength
        DrawNotch(dpP0, dpP1)                               'notch


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back" : DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        Select Case udtStyle.HemlineSweep
            Case 1
                ' For a straight sweep, the separation offset grows with the difference between
                ' chest and hip. FChest 13 with FHip 14 gives -13.
                dpP0.X = -(12 + Math.Abs(FChest - FHip))
                dpP0.Y = 0

            Case 2
                dpP0.X = gdpFFlareAtHem.X
                dpP0.Y = 0

        End Select

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' The hood's neck seam is sized from gdBNeckLength and gdFNeckLength, so this method must run
    ''' after both cover-up pieces are drawn.
    ''' </summary>
    Friend Sub CoverUpHood()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        ' This local Depth hides the module field Depth. The hood is 12 high and 10 wide, and the
        ' field used by the body pieces is left unchanged.
        Dim Depth As Double = 12
        Dim Length As Double = 10
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.5
        dpP1.Y = Depth / 2

        AddLineBP(dpP0, dpP1)                         'center back

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        LinePt(dpP0, dpP1, gdBNeckLength, DEG2RAD(-30), P0)

        ' The 0.1 nudge keeps the arc's middle point off the straight line from the origin to P0.
        Locate(dpP0, P0, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1

        AddArcBP(dpP0, dpP1, P0)

        ' This circle marks where the hood's back-neck seam ends, to match the end of the back
        ' neck on the body.
        CircleMarking(P0)

        dpP0.X = Length
        ' The lower front corner sits gdFNeckLength below P0, so the front section of the hood
        ' neckline is sized by the front neck length.
        dpP0.Y = P0.Y - gdFNeckLength
        dpP1.X = Length
        dpP1.Y = Depth

        DrawCF(dpP0, dpP1)

        dpP0.X = Length
        dpP0.Y = P0.Y - gdFNeckLength
        dpP1.X = Length - 4
        dpP1.Y = P0.Y - gdFNeckLength

        AddLineBP(dpP0, dpP1)
        dpP1.X = Length - 4
        dpP1.Y = P0.Y - gdFNeckLength

        ' This line closes the neck seam from P0 to the inner end of the short front edge.
        AddLineBP(P0, dpP1)
        dpP0.X = Length
        dpP0.Y = Depth
        dpP1.X = Length / 2
        dpP1.Y = Depth

        AddLineBP(dpP0, dpP1)

        dpP0.X = Length / 2
        dpP0.Y = Depth
        dpP1.X = (Length / 2) - 0.25
        dpP1.Y = Depth
        dpP2.X = -0.5
        dpP2.Y = Depth / 2

        ' The crown curve runs from the top middle, leaving level, down to the midpoint of the
        ' slanted centre-back line.
        AddArcBP(dpP0, dpP1, dpP2)

        ' These three lines add a 1-wide strip beyond the hood's centre-front line, from the top
        ' down to the neck edge.
        dpP0.X = Length
        dpP0.Y = Depth
        dpP1.X = Length + 1
        dpP1.Y = Depth

        AddLineBP(dpP0, dpP1)

        dpP0.X = Length + 1
        dpP0.Y = Depth
        dpP1.X = Length + 1
        dpP1.Y = P0.Y - gdFNeckLength

        AddLineBP(dpP0, dpP1)

        dpP0.X = Length + 1
        dpP0.Y = P0.Y - gdFNeckLength
        dpP1.X = Length
        dpP1.Y = P0.Y - gdFNeckLength

        AddLineBP(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = Depth / 2
        gsPieceName = "Hood" : DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        ' The hood is moved left by an amount that scales with the body width, so it clears the
        ' body pieces.
        dpP0.X = -(gdBodyWidth * 2.5)
        dpP0.Y = 6
        SeparatePieces(116, dpP0)                     ' collar

    End Sub

End Module
