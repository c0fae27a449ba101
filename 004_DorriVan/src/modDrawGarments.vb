Option Explicit On

''' <summary>
''' Entry points of the drafting engine that modDraw.UpdateStyle, UpdateDesignerPatterns and
''' modShowAllPatterns call for the current garment type: each picks the style module routines for
''' udtStyleText.UStyle (LStyle for pants) and the style's options, and drafts the pieces from the
''' measurement chart into gActiveCAD. The body routines start a fresh drawing; a sleeve or collar
''' drawn after the body in the same drawing (the designer's sleeve and raglan collar views) is
''' added to it.
''' </summary>
Module modDrawGarments

    Private Const RightAngle As Double = Math.PI / 2
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' The drawing that holds the body drafted last.
    ''' </summary>
    Private moBodyCAD As CADEngine.NET.CADControl

    Private Sub StartBody()
        gActiveCAD.ClearDrawing()
        moBodyCAD = gActiveCAD
        CalcNeckline()
        CalcNeckShoulderPoints()
    End Sub

#Region "Garments"

    Friend Sub DrawShirt()
        Try
            StartBody()
            DrawUpperStyle()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub DrawJacket()
        DrawShirt()
    End Sub

    ''' <summary>
    ''' Front and back of the upper garment for the style name: the casual, caftan, oversized,
    ''' bike, dress shirt, raglan, hooded, vest and peplum styles have their own drafts; every other
    ''' style is the classic shirt, with princess seams from FDarts (1 shoulder, 2 armscye, 3
    ''' neckline, 4 centre) and a back from BDarts (5, 6 princess, 8 vent, 9 action pleat).
    ''' </summary>
    Private Sub DrawUpperStyle()

        Select Case udtStyleText.UStyle
            Case "Casual Shirt", "Casual", "Hoodie" : CasualShirtFront()
            Case "Caftan", "Kimono", "Dolman", "Poncho", "Cape" : CaftanFront()
            Case "Oversized Shirt", "Oversized", "Straight Arm", "Sweatshirt" : OversizedShirtFront()
            Case "Bike Shirt" : BikeShirtFront()
            Case "Dress Shirt" : DressShirtFront()
            Case "Raglan", "Warm Up", "Peasant" : RaglanBody()
            Case "Hooded Wrap" : HoodedCoverupFront()
            Case "Banded Tank" : BandedTankFront() : BandedTankBack()
            Case "Bolero Vest" : BoleroVestFront()
            Case "Formal Vest" : FormalVest()
            Case "Classic Vest"
                ClassicVestFront()
                If udtStyle.Lining > 1 Then ClassicVestLiningFront()
            Case "Peplum", "Tail Coat"
                Select Case udtStyle.FDarts
                    Case 2 : PeplumArmscyePrincessFront() : PeplumArmscyePrincessBack()
                    Case 3 : PeplumNecklinePrincessFront() : PeplumGoredBack()
                    Case Else : PeplumGoredFront() : PeplumGoredBack()
                End Select
            Case Else
                ' A raglan, dolman or kimono sleeve is cut with the body, as the raglan and caftan styles draft it.
                If udtStyle.SleeveStyle = sSleeveStyle.eRaglan Then RaglanBody() : Exit Select
                If udtStyle.SleeveStyle = sSleeveStyle.eDolman Or udtStyle.SleeveStyle = sSleeveStyle.eKimono Then CaftanFront() : Exit Select
                Select Case udtStyle.FDarts
                    Case 1 : ShoulderGoredFront()
                    Case 2 : ArmscyeGoredFront()
                    Case 3 : NecklineGoredFront()
                    Case 4 : CenterGoredFront()
                    Case Else : ClassicShirtFront()
                End Select
                Select Case udtStyle.BDarts
                    Case 5 : ShoulderGoredBack()
                    Case 6 : ArmscyeGoredBack()
                    Case 8 : ShirtVentBack() : ShirtBackVentOverlay()
                    Case 9 : ShirtActionPleatBack()
                    Case Else : ClassicShirtBack()
                End Select
                If udtStyle.FYoke Then DrawYoke(NLayer100, colUFront, 131, colYFront, gdpFNeckPt, gdpFShldPt, 0, udtSetting.FYokeDepth, 0.25)
                If udtStyle.BYoke Then DrawYoke(NLayer104, colUBack, 132, colYBack, gdpBNeckPt, gdpBShldPt, -gdBodyWidth, udtSetting.BYokeDepth, -0.25)
        End Select

        ' The hem treatments cut as pieces of their own, sized from the hemlines drafted above.
        Select Case udtStyleText.HemlineTreatment
            Case "Godets" : TriangleGodet()
            Case "Ribbing" : RibbingHem()
            Case "Band" : HemBand()
        End Select

    End Sub

    ''' <summary>
    ''' The raglan front and back with their sleeves; the sleeve, cut with the body, takes the
    ''' shell's sleeve length and hem where no sleeve length has set them (a zero hem folds the
    ''' sleeve onto itself).
    ''' </summary>
    Private Sub RaglanBody()
        If udtSetting.SleeveLength = 0 Then udtSetting.SleeveLength = udtDefault.ShellSleeveLength
        If udtSetting.SleeveHemCir = 0 Then udtSetting.SleeveHemCir = udtDefault.ShellSleeveHemCir
        RaglanFront()
    End Sub

    ''' <summary>
    ''' A yoke across the top of the front or back: its seam dDepth below the shoulder point from the
    ''' centre (dCentreX) to the armhole (dArmIn in from the shoulder point), drawn on the body and on
    ''' the yoke layer, which the neckline (the front's by DrawYokeFrontNeckline), shoulder and armhole
    ''' close; the yoke is moved up clear of the body, the back's with the back (gdBackXOffset).
    ''' </summary>
    Private Sub DrawYoke(ByVal iBody As Integer, ByVal BodyColor As Color, ByVal iYoke As Integer, ByVal YokeColor As Color, ByVal NeckPt As Point2d,
                         ByVal ShldPt As Point2d, ByVal dCentreX As Double, ByVal dDepth As Double, ByVal dArmIn As Double)
        Dim SeamC As Point2d, SeamArm As Point2d, CbNeckPt As Point2d
        Dim dShift As Double = If(iBody = NLayer104, gdBackXOffset, 0)

        SeamC.X = dCentreX : SeamC.Y = ShldPt.Y - dDepth
        SeamArm.X = ShldPt.X + dArmIn : SeamArm.Y = SeamC.Y
        gActiveCAD.SetLayer(-1, iBody)
        gActiveCAD.SetColor(-1, BodyColor)
        AddLineBP(New Point2d With {.X = SeamC.X + dShift, .Y = SeamC.Y}, New Point2d With {.X = SeamArm.X + dShift, .Y = SeamArm.Y})
        If iBody = NLayer100 Then DrawYokeFrontNeckline(SeamC.Y)
        gActiveCAD.SetLayer(-1, iYoke)
        gActiveCAD.SetColor(-1, YokeColor)
        If iBody = NLayer104 Then
            GetCbNeckPoint(CbNeckPt)
            dpP1.X = CbNeckPt.X + 0.5 : dpP1.Y = CbNeckPt.Y
            AddArcBP(CbNeckPt, dpP1, NeckPt)
            AddLineBP(CbNeckPt, SeamC)
        End If
        AddLineBP(NeckPt, ShldPt)
        AddLineBP(ShldPt, SeamArm)
        AddLineBP(SeamArm, SeamC)
        dpP0.X = (SeamC.X + SeamArm.X) / 2 - 1 : dpP0.Y = SeamC.Y + 0.5
        gsPieceName = "Yoke" : DrawText(dpP0, iYoke)
        If udtSetting.SeamAll > 0 Then AddSeams(iYoke, YokeColor, True)
        dpP0.X = dShift : dpP0.Y = dDepth + 3
        SeparatePieces(iYoke, dpP0)

    End Sub

    ''' <summary>
    ''' Jumpsuit: the top of the style (a leotard or bodysuit is one piece down to the leg cut),
    ''' joined by a waist seam to pants drafted below it. The top routines leave the seam allowance
    ''' of a jumpsuit to this routine.
    ''' </summary>
    Friend Sub DrawJumpsuit()
        Dim FinLength As Double, HemAllowance As Double

        Try
            StartBody()
            Select Case udtStyleText.UStyle
                Case "Leotard", "Bodysuit", "Tankini", "Maillot", "Skirted Leotard"
                    DrawLeotard()
                    Exit Sub
            End Select
            ' The top ends at the waist seam to the pants, whatever length a shirt left in FinLength.
            udtSetting.FinLength = 0
            DrawUpperStyle()
            If udtSetting.SeamAll > 0 Then
                AddSeams(NLayer100, colUFront, True)
                AddSeams(NLayer104, colUBack, True)
            End If
            DrawPantPieces()
            GetShirtFinLength(FinLength, HemAllowance)
            dpP0.X = 0 : dpP0.Y = Math.Min(FinLength, 0) - 3
            SeparatePieces(108, dpP0)
            SeparatePieces(112, dpP0)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub DrawPants()
        Try
            gActiveCAD.ClearDrawing()
            moBodyCAD = gActiveCAD
            DrawPantPieces()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fitting patterns (slopers) drafted with no design: the shirt or dress sloper (the classic
    ''' shirt with its sleeve), the leotard, the pants and the skirt sloper.
    ''' </summary>
    Friend Sub DrawSlopers()
        Try
            StartBody()
            Select Case udtStyleText.UStyle
                Case "Fitting Leotard" : DrawLeotard()
                Case "Fitting Pants" : DrawPantPieces()
                Case "Fitting Skirt" : DrawSkirtSloper()
                Case Else
                    ' The fitting designer sets the waist darts the classic pieces draft as torso darts.
                    udtStyle.NumFTorsoDarts = udtStyle.NumFWaistDarts : udtStyle.NumBTorsoDarts = udtStyle.NumBWaistDarts
                    ' The fitting shirt and dress are the front and back drafted down to the fitting
                    ' shell's length (not the tops' length, 0 until a shirt style sets one).
                    Dim iFinLength As Integer = udtSetting.FinLength
                    udtSetting.FinLength = CInt(udtShell.FinLength)
                    ClassicShirtFront()
                    ClassicShirtBack()
                    DrawSleeve()
                    udtSetting.FinLength = iFinLength
            End Select
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub DrawAccessories()
        Try
            gActiveCAD.ClearDrawing()
            moBodyCAD = gActiveCAD
            Select Case udtStyleText.UStyle
                Case "Neck Tie" : NeckTie()
                Case "Tied Bow Tie" : TiedBowTie()
                Case "Bow Tie" : BowTie()
                Case "Cummerbund" : Cummerbund()
            End Select
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

#End Region

#Region "Pants, skirt and leotard"

    ''' <summary>
    ''' Pants front (108) and back (112): a quarter of the eased waist and hip each (the back half
    ''' an inch wider), the crotch line gdCrotchDepth (plus CrotchEase) below the waist with crotch
    ''' extensions of a sixteenth (front) and an eighth (back) of the hip, legs hung from a crease
    ''' line to the knee (KneeCir) and the hem (PantHemCir), each about half the circumference
    ''' per piece (the back half an inch wider than the front), at the pants length; then the
    ''' waistband of the waistline style (LWaist, the waist treatment constants; a facing has no band).
    ''' </summary>
    Private Sub DrawPantPieces()
        Dim dWaist As Double = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        Dim dHip As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Dim dCrotch As Double = gdCrotchDepth + udtSetting.CrotchEase
        Dim dLength As Double = If(udtSetting.PantsFinLength > 0, udtSetting.PantsFinLength, gdSideseam)
        Dim dKnee As Double = If(udtSetting.KneeCir > 0, udtSetting.KneeCir, gdThighCir * 0.75)
        Dim dHem As Double = If(udtSetting.PantHemCir > 0, udtSetting.PantHemCir, dKnee * 0.9)

        ' The leg cut (the designer's Leg Cut tags) from the knee down: a slim cut (1) narrows to the
        ' hem above, a straight leg (2) keeps the knee's width to the hem, pedal pushers (4) and shorts
        ' (5) end at the capri and shorts lengths whatever the length option, a chevron leg (3) is
        ' seamed across below the knee (DrawPantLeg).
        Select Case udtStyle.PantLegStyle
            Case 2 : dHem = dKnee
            Case 4, 5
                Dim iLenOption As Integer = udtStyle.PantLenOption, iFinLength As Integer = udtSetting.PantsFinLength
                udtStyle.PantLenOption = If(udtStyle.PantLegStyle = 4, PantLenCapri, PantLenShorts)
                GetPantLength()
                dLength = udtSetting.PantsFinLength
                udtStyle.PantLenOption = iLenOption : udtSetting.PantsFinLength = iFinLength
        End Select

        gdFWaistLength = DrawPantLeg(108, colLFront, dWaist - 0.25, dHip - 0.5, dCrotch, udtMeas.HipCir / 16 + udtSetting.FCrotchExt,
                                     dKnee / 4 - 0.25, dHem / 4 - 0.25, dLength, udtStyle.NumFWaistDarts, udtSetting.LFDartLength, 0, "Front")
        gdFCrotchLength = gdTempLength
        gdBWaistLength = DrawPantLeg(112, colLBack, dWaist + 0.25, dHip + 0.5, dCrotch + 0.5, udtMeas.HipCir / 8 + udtSetting.BCrotchExt,
                                     dKnee / 4 + 0.25, dHem / 4 + 0.25, dLength, udtStyle.NumBWaistDarts, udtSetting.LBDartLength, 0.75, "Back")
        gdBCrotchLength = gdTempLength
        dpP0.X = -(dHip * 2 + udtMeas.HipCir / 8 + 6) : dpP0.Y = 0
        SeparatePieces(112, dpP0)

        ' The leg's hem treatments, cut to the front and back hem widths.
        gdFHemline = dHem / 2 - 0.5 : gdBHemline = dHem / 2 + 0.5
        Select Case udtStyle.PantsHemline
            Case PantHemRibbing : PantRibbingHem()
            Case PantHemBand : DrawPantHemBand()
        End Select

        Select Case udtStyle.LWaist
            Case Waistband : PantWaistband()
            ' Casing and Drawstring are turned from the top of the legs (as the guide sheet sews
            ' them): no band piece, and no routine of the drafting fits one to pants.
            ' Elastic waists: of the elastic bands only ElasticBackWaistband drafts one for pants.
            Case WaistElasticBack, WaistElasticFront : ElasticBackWaistband()
            Case WaistContoured, WaistCurved : ContouredWaistband()
            Case WaistRibbing : RibbingWaistband()
            Case WaistBuckle : BuckleWaistband()
            Case WaistSuspenders : SuspenderWaistband()
        End Select

    End Sub

    ''' <summary>
    ''' One pants piece with its centre at X = 0, the side toward negative X and the crotch
    ''' extension toward positive X; the centre is raised dRise at the waist (the back). Returns
    ''' the waist length less the darts, and leaves the crotch seam length in gdTempLength.
    ''' </summary>
    Private Function DrawPantLeg(ByVal iLayerNum As Integer, ByVal LayerColor As Color, ByVal dWaist As Double, ByVal dHip As Double,
                                 ByVal dCrotch As Double, ByVal dExt As Double, ByVal dKneeHalf As Double, ByVal dHemHalf As Double,
                                 ByVal dLength As Double, ByVal iDarts As Integer, ByVal dDartLength As Double, ByVal dRise As Double,
                                 ByVal sName As String) As Double
        Dim CWaist As Point2d, CHip As Point2d, CrotchPt As Point2d, SWaist As Point2d, SHip As Point2d
        Dim InKnee As Point2d, OutKnee As Point2d, InHem As Point2d, OutHem As Point2d
        Dim dCrease As Double, dKneeY As Double, dDart As Double, i As Integer

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        dDart = If(iDarts > 0, (dHip - dWaist) / 2 / iDarts, 0)
        CWaist.X = -If(dRise > 0, 1, 0) : CWaist.Y = dRise
        CHip.X = 0 : CHip.Y = -udtSetting.HipDepth
        CrotchPt.X = dExt : CrotchPt.Y = -dCrotch
        SWaist.X = -(dWaist + dDart * iDarts + If(dRise > 0, 1, 0)) : SWaist.Y = 0
        SHip.X = -dHip : SHip.Y = -udtSetting.HipDepth
        dCrease = (dExt - dHip) / 2
        dKneeY = -(dCrotch + (dLength - dCrotch) / 2 - 1)
        InKnee.X = dCrease + dKneeHalf : InKnee.Y = dKneeY
        OutKnee.X = dCrease - dKneeHalf : OutKnee.Y = dKneeY
        InHem.X = dCrease + dHemHalf : InHem.Y = -dLength
        OutHem.X = dCrease - dHemHalf : OutHem.Y = -dLength

        AddLineBP(CWaist, SWaist)
        AddLineBP(CWaist, CHip)
        dpP2.X = 0 : dpP2.Y = -dCrotch
        LinePt(dpP2, CrotchPt, Math.Min(1.25 + dRise, dExt * 0.6), Math.PI / 4, dpP1)
        AddArcBP(CHip, dpP1, CrotchPt)
        gdTempLength = LINELENGTH(CWaist, CHip) + LENGTHOFARC(CHip, dpP1, CrotchPt)
        dpP1.X = SHip.X : dpP1.Y = SHip.Y + 0.25
        AddArcBP(SHip, dpP1, SWaist)
        AddLineBP(SHip, OutKnee)
        AddLineBP(OutKnee, OutHem)
        AddLineBP(CrotchPt, InKnee)
        AddLineBP(InKnee, InHem)
        AddLineBP(OutHem, InHem)
        gdPantSsLength = LENGTHOFARC(SHip, dpP1, SWaist) + LINELENGTH(SHip, OutKnee) + LINELENGTH(OutKnee, OutHem)
        gdFInseamLen = LINELENGTH(CrotchPt, InKnee) + LINELENGTH(InKnee, InHem)
        If udtStyle.PantLegStyle = 3 Then
            ' The chevron: a V from the knee down to the crease, where the lower leg is seamed on.
            dpP0.X = dCrease : dpP0.Y = dKneeY - dKneeHalf
            DrawMarkings(OutKnee, dpP0)
            DrawMarkings(dpP0, InKnee)
        End If
        DrawWaistline(New Point2d With {.X = 0, .Y = 0}, New Point2d With {.X = SHip.X, .Y = 0})

        For i = 1 To iDarts
            dpP0.X = SWaist.X * i / (iDarts + 1) : dpP0.Y = 0
            dpP1.X = dpP0.X - dDart / 2 : dpP1.Y = CWaist.Y * (1 - dpP0.X / SWaist.X)
            dpP2.X = dpP0.X + dDart / 2 : dpP2.Y = dpP1.Y
            dpP0.Y = -dDartLength
            DrawDartLeg(dpP0, dpP1)
            DrawDartLeg(dpP0, dpP2)
        Next

        dpP0.X = dCrease : dpP0.Y = -(udtSetting.HipDepth + 1)
        dpP1.X = dCrease : dpP1.Y = -dLength + 2
        DrawGrainline(dpP0, dpP1)
        dpP0.X = dCrease - 1 : dpP0.Y = -(dCrotch + 2)
        gsPieceName = sName : DrawText(dpP0, iLayerNum)
        If udtSetting.SeamAll > 0 Then AddSeams(iLayerNum, LayerColor, True)

        Return LINELENGTH(CWaist, SWaist) - dDart * iDarts

    End Function

    ''' <summary>
    ''' Skirt sloper front (108) and back (112): waist to hip curve, straight to the skirt length
    ''' (else the fitting shell's length), one dart each taking up the difference between the eased hip and waist.
    ''' </summary>
    Private Sub DrawSkirtSloper()
        Dim dWaist As Double = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        Dim dHip As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Dim dLength As Double = If(udtSetting.SkirtFinLength > 0, udtSetting.SkirtFinLength, udtShell.FinLength)

        DrawSkirtPiece(108, colLFront, 0, -1, dWaist - 0.25, dHip - 0.5, dLength, udtSetting.LFDartLength, "Front")
        DrawSkirtPiece(112, colLBack, -(dHip * 2 + 4), 1, dWaist + 0.25, dHip + 0.5, dLength, udtSetting.LBDartLength, "Back")

    End Sub

    Private Sub DrawSkirtPiece(ByVal iLayerNum As Integer, ByVal LayerColor As Color, ByVal dCentre As Double, ByVal iSide As Integer, ByVal dWaist As Double,
                               ByVal dHip As Double, ByVal dLength As Double, ByVal dDartLength As Double, ByVal sName As String)
        Dim CWaist As Point2d, CHem As Point2d, SWaist As Point2d, SHip As Point2d, SHem As Point2d
        Dim dDart As Double = (dHip - dWaist) / 2

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        CWaist.X = dCentre : CWaist.Y = 0
        CHem.X = dCentre : CHem.Y = -dLength
        SWaist.X = dCentre + iSide * (dWaist + dDart) : SWaist.Y = 0.5
        SHip.X = dCentre + iSide * dHip : SHip.Y = -udtSetting.HipDepth
        SHem.X = SHip.X : SHem.Y = -dLength
        AddLineBP(CWaist, SWaist)
        dpP1.X = SHip.X : dpP1.Y = SHip.Y + 0.25
        AddArcBP(SHip, dpP1, SWaist)
        AddLineBP(SHip, SHem)
        AddLineBP(SHem, CHem)
        If iSide < 0 Then DrawCF(CWaist, CHem) Else DrawCB(CWaist, CHem)
        dpP0.X = dCentre + iSide * dHip / 2 : dpP0.Y = -dDartLength
        dpP1.X = dpP0.X - dDart / 2 : dpP1.Y = 0.25
        dpP2.X = dpP0.X + dDart / 2 : dpP2.Y = 0.25
        DrawDartLeg(dpP0, dpP1)
        DrawDartLeg(dpP0, dpP2)
        dpP0.X = dCentre + iSide * dHip / 3 : dpP0.Y = -(udtSetting.HipDepth + 2)
        gsPieceName = sName : DrawText(dpP0, iLayerNum)
        If udtSetting.SeamAll > 0 Then AddSeams(iLayerNum, LayerColor, True)

    End Sub

    ''' <summary>
    ''' Leotard front (100) and back (104): neckline, shoulder and armhole as the bodice, the side
    ''' seam to the waist, then the leg cut of LeotardLegStyle through the hip to the crotch.
    ''' </summary>
    Private Sub DrawLeotard()
        Dim FChest As Double, BChest As Double, FWaist As Double, BWaist As Double, FHip As Double, BHip As Double
        Dim Depth As Double, FArmDepth As Point2d, BArmDepth As Point2d, SideWaist As Point2d, ShoulderPt As Point2d, CfNeckPt As Point2d
        Dim dCrotchHalf As Double = If(udtSetting.CrotchWidth > 0, udtSetting.CrotchWidth / 2, 1.25)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        gActiveCAD.SetLayer(-1, NLayer100)
        gActiveCAD.SetColor(-1, colUFront)
        DrawFrontNeckline(0, NLayer100, colUFront)
        gActiveCAD.SetLayer(-1, NLayer100)
        gActiveCAD.SetColor(-1, colUFront)
        FArmDepth.X = -FChest : FArmDepth.Y = Depth - udtSetting.Armdrop
        DrawFrontShoulderLine(gdpFNeckPt, gdpFShldPt, dpP0, dpP1)
        DrawFrontArmhole(gdpFNeckPt, gdpFShldPt, FChest, FArmDepth)
        SideWaist.X = -FWaist : SideWaist.Y = 0
        AddLineBP(FArmDepth, SideWaist)
        GetCfNeckPoint(CfNeckPt)
        FrontLegCut(SideWaist, CfNeckPt.Y, FWaist, FHip, udtSetting.HipDepth, dCrotchHalf, gdCrotchDepth)
        dpP0.X = -3 : dpP0.Y = Depth
        gsPieceName = "Front" : DrawStyleText(dpP0, NLayer100)
        If udtSetting.SeamAll > 0 Then AddSeams(NLayer100, colUFront, True)

        gActiveCAD.SetLayer(-1, NLayer104)
        gActiveCAD.SetColor(-1, colUBack)
        GetCbNeckPoint(dpP2)
        dpP1.X = dpP2.X + 0.5 : dpP1.Y = dpP2.Y
        AddArcBP(dpP2, dpP1, gdpBNeckPt)
        gdBNeckLength = LENGTHOFARC(dpP2, dpP1, gdpBNeckPt)
        ShoulderPt = gdpBShldPt
        DrawBackShoulderLine(gdpBNeckPt, ShoulderPt)
        gActiveCAD.SetLayer(-1, NLayer104)
        gActiveCAD.SetColor(-1, colUBack)
        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth - udtSetting.Armdrop
        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth)
        SideWaist.X = -(gdBodyWidth - BWaist) : SideWaist.Y = 0
        AddLineBP(BArmDepth, SideWaist)
        BackLegCut(SideWaist, dpP2.Y, BWaist, BHip, udtSetting.HipDepth, dCrotchHalf * 2, gdCrotchDepth)
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = Depth
        gsPieceName = "Back" : DrawText(dpP0, NLayer104)
        If udtSetting.SeamAll > 0 Then AddSeams(NLayer104, colUBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(NLayer104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

#End Region

#Region "Sleeve, cuff, collar, pocket"

    ''' <summary>
    ''' Set-in sleeve drafted from the armholes just drafted (gdFArmLength, gdBArmLength): bicep
    ''' plus ease across, a cap whose height is raised or lowered until the cap is SleeveCapEase
    ''' longer than the armhole (gdCapDiff is what remains), underarm seams to the hem width at the
    ''' sleeve length; the cuff below it when one is chosen. Raglan, kimono and dolman sleeves are
    ''' cut with the body and have no piece here. The sleeve is drafted beside the front, its centre
    ''' line at X = bicep + 6. The sleeve style changes its hem width or length or adds its lines.
    ''' </summary>
    Friend Sub DrawSleeve()
        Dim dBicep As Double, dCapH As Double, dLength As Double, dHemW As Double, dArmhole As Double, i As Integer
        Dim Top As Point2d, FBicep As Point2d, BBicep As Point2d, FHem As Point2d, BHem As Point2d
        Dim FLow As Point2d, FUp As Point2d, BLow As Point2d, BUp As Point2d, FMid As Point2d, BMid As Point2d

        Try
            Select Case udtStyle.SleeveStyle
                Case sSleeveStyle.eRaglan, sSleeveStyle.eDolman, sSleeveStyle.eKimono : Exit Sub
            End Select
            If gActiveCAD IsNot moBodyCAD Then gActiveCAD.ClearDrawing()
            gActiveCAD.SetLayer(-1, 110)
            gActiveCAD.SetColor(-1, colSleeve)

            dArmhole = gdFArmLength + gdBArmLength
            dBicep = udtMeas.Bicep + 2 + gdDesignEase * 2
            If udtSetting.SleeveLength = 0 Then GetSleeveLength()
            dLength = If(udtSetting.SleeveLength > 0, udtSetting.SleeveLength, gdShWrist)
            dHemW = If(udtSetting.SleeveHemCir > 0, udtSetting.SleeveHemCir, gdWristCir + 2)
            dCapH = If(udtSetting.SleeveCapHeight > 0, udtSetting.SleeveCapHeight, dArmhole / 3)
            If udtStyle.ArmholeType = sArmhole.eDropShoulder Or udtStyle.ArmholeType = sArmhole.eOversized Then dCapH = dCapH / 2

            Top.X = dBicep + 6
            For i = 1 To 20
                Top.Y = dCapH
                GetCapCurve(Top, -dBicep / 2, 0.5, 0.75, FBicep, FLow, FMid, FUp)
                GetCapCurve(Top, dBicep / 2, 0.375, 0.875, BBicep, BLow, BMid, BUp)
                gdFCapLength = LENGTHOFARC(FBicep, FLow, FMid) + LENGTHOFARC(FMid, FUp, Top)
                gdBCapLength = LENGTHOFARC(BBicep, BLow, BMid) + LENGTHOFARC(BMid, BUp, Top)
                gdCapDiff = Math.Round(gdFCapLength + gdBCapLength - dArmhole, 2)
                If Math.Abs(gdCapDiff - udtSetting.SleeveCapEase) < 0.0625 Or dArmhole = 0 Then Exit For
                gdCapIncrement = (udtSetting.SleeveCapEase - gdCapDiff) / 2
                dCapH = Math.Max(dCapH + gdCapIncrement, 0.5)
            Next

            ' A short sleeve's length runs down from the bicep line (its underarm seam).
            If udtStyle.SleeveLenOption = SlvLenShort Then dLength = dCapH + dLength
            ' The sleeve style: bell and bishop sleeves flare to the hem, cap sleeves end below the bicep.
            Select Case udtStyle.SleeveStyle
                Case 3, 4 : dHemW = dBicep * 1.5
                Case 6, 7 : dLength = dCapH + If(udtStyle.SleeveStyle = 6, 2, 0.75)
            End Select
            AddArcBP(FBicep, FLow, FMid)
            AddArcBP(FMid, FUp, Top)
            AddArcBP(BBicep, BLow, BMid)
            AddArcBP(BMid, BUp, Top)
            FHem.X = Top.X - dHemW / 2 : FHem.Y = dCapH - dLength
            BHem.X = Top.X + dHemW / 2 : BHem.Y = FHem.Y
            AddLineBP(FBicep, FHem)
            AddLineBP(BBicep, BHem)
            AddLineBP(FHem, BHem)
            ' Its lines: the seam of the two piece sleeve from the back cap notch, marked on the mock
            ' two piece, and of the overarm seam sleeve down the overarm; the opening up to the elbow
            ' of the split, darted split and centre placket sleeves; the hem facing's edge; the
            ' pleats beside the cap's top.
            dpP0.X = Top.X : dpP0.Y = FHem.Y
            dpP1.X = Top.X : dpP1.Y = FHem.Y + (dLength - dCapH) / 2
            dpP2.X = Top.X + dHemW / 4 : dpP2.Y = FHem.Y
            Select Case udtStyle.SleeveStyle
                Case 9 : AddLineBP(BMid, dpP2)
                Case 18 : DrawMarkings(BMid, dpP2)
                Case 10 : AddLineBP(Top, dpP0)
                Case 5, 14, 17 : DrawMarkings(dpP0, dpP1)
                Case 1
                    dpP0.X = FHem.X : dpP0.Y = FHem.Y + 1.5
                    dpP1.X = BHem.X : dpP1.Y = dpP0.Y
                    DrawMarkings(dpP0, dpP1)
                Case 8
                    For Each Side As Point2d In {FMid, BMid}
                        LocatePtArc(Top, If(Side.X < Top.X, FUp, BUp), Side, 1, dpP0)
                        dpP1.X = dpP0.X : dpP1.Y = dpP0.Y - 2
                        DrawMarkings(dpP0, dpP1)
                    Next
            End Select
            DrawMarkings(FBicep, BBicep)
            FilledCircleMarking(Top)
            CircleMarking(FMid)
            CircleMarking(BMid)
            LocatePtArc(BBicep, BLow, BMid, 0.5, dpP0)
            CircleMarking(dpP0)

            gdBicepWidth = dBicep
            gdSleeveOverarmLength = dLength
            gdFinWrist = dHemW
            dpP0.X = Top.X : dpP0.Y = dCapH - 1
            dpP1.X = Top.X : dpP1.Y = FHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = Top.X - 1.5 : dpP0.Y = -2
            gsPieceName = "Sleeve" : DrawText(dpP0, 110)
            If udtSetting.SeamAll > 0 Then AddSeams(110, colSleeve, True)

            If udtStyle.SleeveCuff > 0 Then DrawCuffPiece(Top.X, FHem.Y - 3, dHemW)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' One side of the sleeve cap, from the bicep dBicepX out from the centre line up to the top:
    ''' a hollow (dHollow in from the chord) on the lower half and a crown (dCrown out) on the
    ''' upper half.
    ''' </summary>
    Private Sub GetCapCurve(ByVal Top As Point2d, ByVal dBicepX As Double, ByVal dHollow As Double, ByVal dCrown As Double,
                            ByRef Bicep As Point2d, ByRef LowMid As Point2d, ByRef CapMid As Point2d, ByRef UpMid As Point2d)
        Dim dTurn As Double = If(dBicepX < 0, -RightAngle, RightAngle)

        Bicep.X = Top.X + dBicepX : Bicep.Y = 0
        LocateMid(Bicep, Top, CapMid)
        LocateMid(Bicep, CapMid, LowMid)
        LinePt(LowMid, Top, dHollow, dTurn, LowMid)
        LocateMid(CapMid, Top, UpMid)
        LinePt(UpMid, Top, dCrown, -dTurn, UpMid)

    End Sub

    ''' <summary>
    ''' The cuff alone (no sleeve in the style): drafted on a fresh drawing for the sleeve's hem
    ''' width.
    ''' </summary>
    Friend Sub DrawSleeveCuff()
        Try
            gActiveCAD.ClearDrawing()
            DrawCuffPiece(0, 0, If(udtSetting.SleeveHemCir > 0, udtSetting.SleeveHemCir, gdWristCir + 2))
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Cuff on layer 111 centred at dCentreX below dTop: the hem width plus a button overlap long,
    ''' twice SleeveCuffWidth deep with the fold marked, and the button marked on the overlap.
    ''' </summary>
    Private Sub DrawCuffPiece(ByVal dCentreX As Double, ByVal dTop As Double, ByVal dHemW As Double)
        Dim dLen As Double = dHemW + udtSetting.ButtonWidth * 2
        Dim dDepth As Double = udtSetting.SleeveCuffWidth * 2

        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colUSleeve)
        DrawRectangle(dCentreX - dLen / 2, dTop, dCentreX + dLen / 2, dTop - dDepth)
        dpP0.X = dCentreX - dLen / 2 : dpP0.Y = dTop - dDepth / 2
        dpP1.X = dCentreX + dLen / 2 : dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)
        dpP0.X = dCentreX + dLen / 2 - udtSetting.ButtonWidth : dpP0.Y = dTop - dDepth / 4
        DrawXMarking(dpP0)
        dpP0.X = dCentreX - 1 : dpP0.Y = dTop - dDepth / 4
        gsPieceName = "Cuff" : DrawText(dpP0, 111)
        If udtSetting.SeamAll > 0 Then AddSeams(111, colUSleeve, True)

    End Sub

    Private Sub DrawRectangle(ByVal dX0 As Double, ByVal dY0 As Double, ByVal dX1 As Double, ByVal dY1 As Double)
        Dim C0 As Point2d, C1 As Point2d, C2 As Point2d, C3 As Point2d

        C0.X = dX0 : C0.Y = dY0
        C1.X = dX1 : C1.Y = dY0
        C2.X = dX1 : C2.Y = dY1
        C3.X = dX0 : C3.Y = dY1
        AddLineBP(C0, C1)
        AddLineBP(C1, C2)
        AddLineBP(C2, C3)
        AddLineBP(C3, C0)

    End Sub

    ''' <summary>
    ''' Collar on layer 116, centre back on the fold at X = 0, for the neck lengths of the body
    ''' (gdBNeckLength, gdFNeckLength; worked out from the chart when no body was drafted): a band
    ''' collar CollarBandHeight high (band neckline, collar styles 9 and 10), or a turned collar CollarWidth wide whose neck edge rises
    ''' toward the front (more for a flat collar, CollarRollType 1) and whose point reaches
    ''' CollarSpread out and CollarPoint up from the neck end; a collar band under it when chosen.
    ''' </summary>
    Friend Sub DrawCollar()
        Dim CfNeckPt As Point2d, CbNeckPt As Point2d, FEnd As Point2d, CollarPt As Point2d
        Dim dBack As Double, dNeck As Double, dRise As Double

        Try
            If gActiveCAD IsNot moBodyCAD Or udtStyleText.UStyle <> "Raglan" Then gActiveCAD.ClearDrawing()
            If udtStyle.CollarStyle = CollarEnum.clNone Then Exit Sub
            If gdFNeckLength = 0 Then
                CalcNeckline()
                CalcNeckShoulderPoints()
                GetCfNeckPoint(CfNeckPt)
                GetCbNeckPoint(CbNeckPt)
                CalcNeckLength(CfNeckPt, CbNeckPt)
            End If
            dBack = gdBNeckLength
            dNeck = gdBNeckLength + gdFNeckLength
            gActiveCAD.SetLayer(-1, 116)
            gActiveCAD.SetColor(-1, colUCollar)

            If udtStyle.FNeckline = NecklineEnum.fnBandcollar Or udtStyle.CollarStyle = 9 Or udtStyle.CollarStyle = 10 Then
                DrawCollarBand(0, dBack, dNeck, udtSetting.CollarBandHeight)
                gsPieceName = "Collar"
            Else
                dRise = If(udtStyle.CollarRollType = 1, 1.5, 0.5)
                FEnd.X = dNeck : FEnd.Y = dRise
                dpP1.X = dBack + (dNeck - dBack) / 2 : dpP1.Y = dRise / 4
                AddLineBP(New Point2d With {.X = 0, .Y = 0}, New Point2d With {.X = dBack, .Y = 0})
                AddArcBP(New Point2d With {.X = dBack, .Y = 0}, dpP1, FEnd)
                CollarPt.X = FEnd.X + udtSetting.CollarSpread : CollarPt.Y = FEnd.Y + udtSetting.CollarPoint
                dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
                dpP2.X = dBack : dpP2.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP2)
                LocateMid(dpP2, CollarPt, dpP1)
                LinePt(dpP1, CollarPt, 0.25, RightAngle, dpP1)
                AddArcBP(dpP2, dpP1, CollarPt)
                AddLineBP(FEnd, CollarPt)
                DrawCB(New Point2d With {.X = 0, .Y = 0}, dpP0)
                dpP0.X = 0.25 : dpP0.Y = udtSetting.CollarWidth / 2
                DrawPlaceOnFoldText(dpP0, RightAngle)
                gsPieceName = "Collar"
                If udtStyle.CollarBand Then
                    gActiveCAD.SetLayer(-1, 117)
                    gActiveCAD.SetColor(-1, colCollarPlacket)
                    DrawCollarBand(-udtSetting.CollarWidth - 3, dBack, dNeck, udtSetting.CollarBandHeight)
                    dpP0.X = dNeck / 2 : dpP0.Y = -udtSetting.CollarWidth - 3 + udtSetting.CollarBandHeight / 2
                    gsPieceName = "Collar Band" : DrawText(dpP0, 117)
                    If udtSetting.SeamAll > 0 Then AddSeams(117, colCollarPlacket, True)
                    gActiveCAD.SetLayer(-1, 116)
                    gActiveCAD.SetColor(-1, colUCollar)
                    gsPieceName = "Collar"
                End If
            End If
            dpP0.X = dNeck / 2 : dpP0.Y = udtSetting.CollarWidth / 2
            DrawText(dpP0, 116)
            If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Band (stand) of the neck length dNeck from centre back at X = 0, its lower edge at dBase
    ''' rising half an inch from dBack to the front end, dHeight high, the front end rounded.
    ''' </summary>
    Private Sub DrawCollarBand(ByVal dBase As Double, ByVal dBack As Double, ByVal dNeck As Double, ByVal dHeight As Double)
        Dim CbLow As Point2d, BackLow As Point2d, FrontLow As Point2d, CbTop As Point2d, BackTop As Point2d, FrontTop As Point2d

        CbLow.X = 0 : CbLow.Y = dBase
        BackLow.X = dBack : BackLow.Y = dBase
        FrontLow.X = dNeck : FrontLow.Y = dBase + 0.5
        CbTop.X = 0 : CbTop.Y = dBase + dHeight
        BackTop.X = dBack : BackTop.Y = CbTop.Y
        FrontTop.X = dNeck - dHeight / 2 : FrontTop.Y = FrontLow.Y + dHeight
        AddLineBP(CbLow, BackLow)
        dpP1.X = (dBack + dNeck) / 2 : dpP1.Y = dBase + 0.125
        AddArcBP(BackLow, dpP1, FrontLow)
        AddLineBP(CbTop, BackTop)
        dpP1.Y = dpP1.Y + dHeight
        AddArcBP(BackTop, dpP1, FrontTop)
        dpP1.X = dNeck + 0.125 : dpP1.Y = FrontLow.Y + dHeight / 2
        AddArcBP(FrontLow, dpP1, FrontTop)
        DrawCB(CbLow, CbTop)

    End Sub

    ''' <summary>
    ''' Every chosen pocket of the style (Pocket1 to Pocket8 with their PktWidth/PktHeight) as a
    ''' patch pocket on its own layer (151 to 158), side by side, with the turned-down facing
    ''' marked; by the pick's text, Round rounds the lower corners and Pointed, Vee Patch, Chevron
    ''' and Triangle point the bottom. The integrated
    ''' lower pocket (LPocket) is a pocket bag LPocketWidth by LPocketHeight plus BagDepth on 159.
    ''' Drawn for the print layout (CADPocket), each piece is made a block, as the other components
    ''' are, so that the layout's NonOverlapSymbols moves it clear of the others.
    ''' </summary>
    Friend Sub DrawPocket()
        Dim aiStyle() As Integer = {udtStyle.Pocket1, udtStyle.Pocket2, udtStyle.Pocket3, udtStyle.Pocket4, udtStyle.Pocket5, udtStyle.Pocket6, udtStyle.Pocket7, udtStyle.Pocket8}
        Dim asStyle() As String = {udtStyleText.Pocket1, udtStyleText.Pocket2, udtStyleText.Pocket3, udtStyleText.Pocket4, udtStyleText.Pocket5, udtStyleText.Pocket6, udtStyleText.Pocket7, udtStyleText.Pocket8}
        Dim adWidth() As Double = {udtSetting.PktWidth1, udtSetting.PktWidth2, udtSetting.PktWidth3, udtSetting.PktWidth4, udtSetting.PktWidth5, udtSetting.PktWidth6, udtSetting.PktWidth7, udtSetting.PktWidth8}
        Dim adHeight() As Double = {udtSetting.PktHeight1, udtSetting.PktHeight2, udtSetting.PktHeight3, udtSetting.PktHeight4, udtSetting.PktHeight5, udtSetting.PktHeight6, udtSetting.PktHeight7, udtSetting.PktHeight8}
        Dim dX As Double, i As Integer

        Try
            gActiveCAD.ClearDrawing()
            For i = 0 To 7
                If aiStyle(i) > 0 Then
                    DrawPatchPocket(151 + i, dX, adWidth(i), adHeight(i), asStyle(i), "Pocket " & (i + 1).ToString)
                    dX = dX - adWidth(i) - 3
                End If
            Next
            If udtStyle.LPocket > 0 Then
                DrawPatchPocket(159, dX, udtSetting.LPocketWidth, udtSetting.LPocketHeight + udtSetting.BagDepth, "Patch", "Pocket Bag")
            End If
            If gActiveCAD Is CADPocket Then CreateBlocks(gActiveCAD)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub DrawPatchPocket(ByVal iLayerNum As Integer, ByVal dRight As Double, ByVal dWidth As Double, ByVal dHeight As Double, ByVal sStyle As String, ByVal sName As String)
        Dim TopR As Point2d, TopL As Point2d, LowR As Point2d, LowL As Point2d
        Dim dFacing As Double = 1.25

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colUFront)
        TopR.X = dRight : TopR.Y = dFacing
        TopL.X = dRight - dWidth : TopL.Y = dFacing
        LowR.X = dRight : LowR.Y = -dHeight
        LowL.X = TopL.X : LowL.Y = -dHeight
        AddLineBP(TopR, TopL)
        Select Case sStyle
            Case "Round"
                dpP0.X = dRight : dpP0.Y = -dHeight + 1
                dpP1.X = dRight - 1 : dpP1.Y = -dHeight
                dpP2.X = dRight - 0.3 : dpP2.Y = -dHeight + 0.3
                AddLineBP(TopR, dpP0) : AddArcBP(dpP0, dpP2, dpP1)
                dpP0.X = TopL.X : dpP0.Y = -dHeight + 1
                dpP2.X = TopL.X + 1 : dpP2.Y = -dHeight
                AddLineBP(dpP1, dpP2)
                dpP1.X = TopL.X + 0.3 : dpP1.Y = -dHeight + 0.3
                AddArcBP(dpP2, dpP1, dpP0) : AddLineBP(dpP0, TopL)
            Case "Pointed", "Vee Patch", "Chevron", "Triangle"
                dpP0.X = dRight - dWidth / 2 : dpP0.Y = -dHeight - dWidth / 4
                AddLineBP(TopR, LowR) : AddLineBP(LowR, dpP0) : AddLineBP(dpP0, LowL) : AddLineBP(LowL, TopL)
            Case Else
                AddLineBP(TopR, LowR) : AddLineBP(LowR, LowL) : AddLineBP(LowL, TopL)
        End Select
        dpP0.X = dRight : dpP0.Y = 0
        dpP1.X = TopL.X : dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        dpP0.X = dRight - dWidth / 2 : dpP0.Y = -1
        dpP1.X = dpP0.X : dpP1.Y = -dHeight + 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = TopL.X + 0.25 : dpP0.Y = -dHeight / 2
        gsPieceName = sName : DrawText(dpP0, iLayerNum)
        If udtSetting.SeamAll > 0 Then AddSeams(iLayerNum, colUFront, True)

    End Sub

#End Region

#Region "Technical drawings"

    ''' <summary>
    ''' The technical drawings of the current style: the front view in CAD2 and the back view in
    ''' CAD3, put together from the symbols that LoadDrawingSymbolFiles loaded, one for the body
    ''' (named as the pattern editor saves them: style_Front_darts, style_Back_darts) and one for
    ''' each chosen option (neckline or collar with its closure, sleeve with its treatment, hem
    ''' shape, pockets); an option with no symbol in the libraries adds nothing.
    ''' </summary>
    Friend Sub GetShirtDrawing()
        PlaceTechDrawing(UpperFrontSymbols(), UpperBackSymbols())
    End Sub

    Friend Sub GetJacketDrawing()
        GetShirtDrawing()
    End Sub

    Friend Sub GetJumpsuitDrawing()
        Dim sFront As List(Of String) = UpperFrontSymbols()
        Dim sBack As List(Of String) = UpperBackSymbols()

        sFront.AddRange(LowerSymbols("Front"))
        sBack.AddRange(LowerSymbols("Back"))
        PlaceTechDrawing(sFront, sBack)
    End Sub

    Friend Sub GetPantsDrawing()
        PlaceTechDrawing(LowerSymbols("Front"), LowerSymbols("Back"))
    End Sub

    Friend Sub GetSloperDrawing()
        PlaceTechDrawing(New List(Of String) From {udtStyleText.UStyle & "_Front"}, New List(Of String) From {udtStyleText.UStyle & "_Back"})
    End Sub

    Friend Sub GetAccessoriesDrawing()
        PlaceTechDrawing(New List(Of String) From {udtStyleText.UStyle, udtStyleText.UStyle & "_Front"}, New List(Of String) From {udtStyleText.UStyle & "_Back"})
    End Sub

    Private Function UpperFrontSymbols() As List(Of String)
        With udtStyleText
            Return New List(Of String) From {.UStyle & "_Front_" & .FDarts,
                If(udtStyle.CollarStyle = 0, .FNeckline, .CollarStyle) & "_" & .UClosure,
                .SleeveStyle & "_" & .SleeveTreatment, .SleeveCuff, .HemShape & "_Front", .Pocket1}
        End With
    End Function

    Private Function UpperBackSymbols() As List(Of String)
        With udtStyleText
            Return New List(Of String) From {.UStyle & "_Back_" & .BDarts, .BNeckline & "_" & .BClosure,
                .SleeveStyle & "_" & .SleeveTreatment & "_Back", .HemShape & "_Back"}
        End With
    End Function

    Private Function LowerSymbols(ByVal sView As String) As List(Of String)
        With udtStyleText
            Return New List(Of String) From {.LStyle & "_" & sView & "_", .LWaistline & "_" & sView,
                .PantLegStyle & "_" & sView, .PantsHemline & "_" & sView, .LPocket & "_" & sView}
        End With
    End Function

    Private Sub PlaceTechDrawing(ByVal sFront As List(Of String), ByVal sBack As List(Of String))
        Try
            For Each sName As String In sFront
                CAD2.AddSymbol(sName, 0, 0)
            Next
            For Each sName As String In sBack
                CAD3.AddSymbol(sName, 0, 0)
            Next
            CAD2.RedrawTool()
            CAD3.RedrawTool()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

#End Region

End Module
