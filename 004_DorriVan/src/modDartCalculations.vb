' Computes panel widths and back dart geometry for torso pattern drafting. It reads body
' measurements from udtMeas, settings from udtSetting and style choices from udtStyle, and writes
' its results into shared globals (gd..., gdp..., gb...). The width routines take a quarter of
' each circumference plus ease, then move width between front and back by SideArmPoint, publishing
' values such as gdFrontChest and gdBackHip. The Calc...Darts routines need gdpBNeckPt,
' gdpBShldPt, gdFShLth and gdBodyWidth already set, and they build a dart into gdpBShoulderDtPt,
' gdpLeftBackDt and gdpRightBackDt. The True... routines read those same globals to draw the dart,
' so they must run after one of the Calc routines.
Option Strict Off
Option Explicit On

Imports CADEngine_Cameo.NET
Imports PLUSManaged

Module modDartCalculations
    ''' <summary>
    ''' Receives the result code that FindArcInt writes in CalcBackArmscyeDarts.
    ''' </summary>
    Dim lReturnVal As Long = 0
    ''' <summary>
    ''' Module-level scratch values shared by every method and overwritten on each call, so nothing
    ''' here survives between calls in a meaningful way.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim MidShlth As Point2d
    Dim BShLth, LegLength As Double
    Dim dAngle As Double
    Dim NewBShldArm As Point2d
    Dim Int1 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    ''' <summary>
    ''' GetChest's parameters shadow FChest and BChest, so its hip results land in these fields;
    ''' GetHip's parameters shadow FHip and BHip instead, and GetWaist uses all four as scratch.
    ''' </summary>
    Dim FChest, BChest, FHip, BHip As Double
    ''' <summary>
    ''' Front quarter chest and hip for a straight torso, shifted by SideArmPoint and then both set
    ''' to the larger value plus a quarter of ChestEase. Example: ChestCir 36, HipCir 40,
    ''' SideArmPoint 0.5, ChestEase 2 give chest 9.5 and hip 10.5; hip is larger, so both become 11
    ''' and go to the ByRef arguments and to gdFrontChest and gdFrontHip.
    ''' </summary>
    Friend Sub GetFrontChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = udtMeas.ChestCir / 4 + udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 + udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = udtMeas.ChestCir / 4 + udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 + udtSetting.SideArmPoint
        End If
        ' Chest and hip are made equal so the side seam runs straight; the equal case gives the
        ' same result as Chest > Hip.
        If Hip > Chest Then
            Hip = Hip + udtSetting.ChestEase / 4
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        Else
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        End If
        gdFrontChest = Chest
        gdFrontHip = Hip
    End Sub
    ''' <summary>
    ''' Back counterpart of GetFrontChestHipStraight, with SideArmPoint subtracted. With the same
    ''' example, chest 8.5 and hip 9.5 both become 10; the front's 11 plus this 10 is 21, which is
    ''' half of HipCir 40 plus half of ChestEase 2.
    ''' </summary>
    Friend Sub GetBackChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = udtMeas.ChestCir / 4 - udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = udtMeas.ChestCir / 4 + Math.Abs(udtSetting.SideArmPoint)
            Hip = udtMeas.HipCir / 4 + Math.Abs(udtSetting.SideArmPoint)
        End If
        If Hip > Chest Then
            Hip = Hip + udtSetting.ChestEase / 4
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        Else
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        End If
        gdBackChest = Chest
        gdBackHip = Hip
    End Sub
    ''' <summary>
    ''' Width of each front dart. One dart takes half of DartWidth and two darts take a quarter
    ''' each, so DartWidth 2 gives 1 or 0.5. Any other count, including 0, gives 0.
    ''' </summary>
    Friend Function GetFrontDartWidth() As Double
        Select Case udtStyle.NumFTorsoDarts
            Case 1
                Return udtSetting.DartWidth / 2
            Case 2
                Return udtSetting.DartWidth / 4
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Same rule as GetFrontDartWidth, counted by NumBTorsoDarts.
    ''' </summary>
    Friend Function GetBackDartWidth() As Double
        Select Case udtStyle.NumBTorsoDarts
            Case 1
                Return udtSetting.DartWidth / 2
            Case 2
                Return udtSetting.DartWidth / 4
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Builds a back shoulder dart that takes up how much longer the back shoulder is than the
    ''' front shoulder gdFShLth, and sets gdBShldDiff, gbBackShoulderDart and the three dart
    ''' globals.
    ''' </summary>
    Friend Sub CalcBackShoulderDarts()
        Select Case giGarmentType
            Case 4
                ' For garment type 4 the back shoulder point moves 0.25 in Y. It is then re-placed
                ' gdFShLth + 0.5 from the neck point, so the shoulder difference measured below is
                ' about 0.5.
                gdpBShldPt.Y = gdpBShldPt.Y + 0.25
                Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + 0.5, gdpBShldPt)
        End Select

        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' Example: back length 5.8 and gdFShLth 5.5 give a 0.3 dart. A difference of 0.1 is raised
        ' to the 0.25 minimum. A difference of zero or less also becomes 0.25, and the shoulder
        ' point is pulled in to the front length.
        gdBShldDiff = Math.Round(BShLth, 2) - gdFShLth
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        ElseIf gdBShldDiff <= 0 Then
            gbBackShoulderDart = True
            gdBShldDiff = 0.25
            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If

        If gbBackShoulderDart = True Then
            With dpP0
                .X = -gdBodyWidth
                .Y = 0
            End With
            ' The apex is placed BShoulderDartLength from the shoulder midpoint, using
            ' (-gdBodyWidth, 0) to set the direction.
            Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

            ' The leg ends sit gdBShldDiff/2 either side of MidShlth, one toward the neck and one
            ' toward the shoulder point, so they are gdBShldDiff apart.
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)

            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            ' The right leg end is re-placed at the left leg's length from the apex, so both legs
            ' are equal before the opening angle is measured.
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            ' dAngle is the opening between the legs at the apex. The shoulder point is swung
            ' through it to NewBShldArm, and the left leg end moves to where the
            ' neck-to-NewBShldArm line meets the left leg. The right leg is then reset to match
            ' the new left-leg length.
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

        End If
    End Sub
    ''' <summary>
    ''' Uses the same dart build as CalcBackShoulderDarts, but with a strict &gt; 0.25 test; a
    ''' difference of exactly 0.25 still ends as 0.25. The dart is then moved into the neckline,
    ''' with the result in BShoulderNeck and the leg ends and apex re-placed around DartPoint.
    ''' </summary>
    Friend Sub CalcBackNecklineDarts(ByRef DartPoint As Point2d, ByRef Cb As Double, ByRef BShoulderNeck As Point2d)
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth
        If gdBShldDiff > 0.25 Then
            gbBackShoulderDart = True
        ElseIf gdBShldDiff <= 0 Then
            gbBackShoulderDart = True
            gdBShldDiff = 0.25
            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If

        If gbBackShoulderDart = False Then
            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y
        Else
            With dpP0
                .X = -gdBodyWidth
                .Y = 0
            End With
            Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            ' Measured from left leg to right leg, this angle swings the neck point about the apex
            ' into BShoulderNeck.
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, dAngle, BShoulderNeck)

            With dpP0
                .X = -gdBodyWidth
                .Y = Cb
            End With
            With dpP1
                .X = -gdBodyWidth + 0.5
                .Y = Cb
            End With
            ' The left leg end is re-placed by LocateMidArc from two points 0.5 apart at height Cb
            ' and the current neck point.
            LocateMidArc(dpP0, dpP1, gdpBNeckPt, gdpLeftBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg end is the new left leg end swung through dAngle about the apex, so
            ' the opening keeps its size.
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, dAngle, gdpRightBackDt)

            LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
            ' The apex is set BShoulderDartLength from the leg-end midpoint toward the caller's
            ' DartPoint.
            Locate(P0, DartPoint, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
        End If
    End Sub
    ''' <summary>
    ''' Armscye variant: the first apex is a fixed 3 from MidShlth rather than the setting. Unlike
    ''' the shoulder variant, a difference between 0 and 0.25 also pulls the shoulder point in to
    ''' the front length.
    ''' </summary>
    Friend Sub CalcBackArmscyeDarts()
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        ElseIf gdBShldDiff <= 0 Then
            gbBackShoulderDart = True
            gdBShldDiff = 0.25
            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        End If

        If gbBackShoulderDart = True Then
            With dpP0
                .X = -gdBodyWidth
                .Y = 0
            End With
            Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)

            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            ' The angle is now measured from left leg to right leg, and gdpBShldPt itself is swung
            ' through its negative about the apex.
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, -dAngle, gdpBShldPt)

            With dpP0
                ' Two points with the same X, 1.5 apart in Y, guide FindArcInt. Example: shoulder
                ' at (-3, 15) with BChestWidth 7, BChestLevel 0 and Armdrop 1 gives (3.5, 9) and
                ' (3.5, 7.5).
                .X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
                .Y = gdpBShldPt.Y - 5 + udtSetting.BChestLevel - udtSetting.Armdrop
            End With
            With dpP1
                .X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
                .Y = gdpBShldPt.Y - 6.5 + udtSetting.BChestLevel - udtSetting.Armdrop
            End With
            ' P0 is a reference at apex height passed with the apex. FindArcInt writes the new
            ' left leg end into gdpLeftBackDt and a second result back into P0.
            P0.X = 0
            P0.Y = gdpBShoulderDtPt.Y
            FindArcInt(gdpBShoulderDtPt, P0, gdpBShldPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg end is the new left leg end swung through -dAngle about the apex.
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)

            Dim TempP0 As New Point2d
            ' The final apex sits BShoulderDartLength from the leg-end midpoint, measured toward
            ' the earlier apex.
            LocateMid(gdpLeftBackDt, gdpRightBackDt, TempP0)
            Locate(TempP0, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
        End If
    End Sub
    ''' <summary>
    ''' Centre-back variant: any difference below 0.25, including a negative one, becomes 0.25 and
    ''' the shoulder point is not moved. The dart built at the shoulder is then turned about its
    ''' apex into the centre-back line.
    ''' </summary>
    Friend Sub CalcBackCenterDarts(ByRef Cb As Double, ByRef BShoulderNeck As Point2d)
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If


        If gbBackShoulderDart = False Then
            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y
        Else
            With dpP0
                .X = -gdBodyWidth
                .Y = 0
            End With
            Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)

            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            ' The neck point, the centre-back neck at height Cb (gdpCbNeck) and a point 0.5 inside
            ' it (gdpBDartMidNeck) are all swung through the same angle about the apex.
            LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, dAngle, gdpBNeckPt)

            With dpP0
                .X = -gdBodyWidth
                .Y = Cb
            End With
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpCbNeck)

            With dpP0
                .X = -gdBodyWidth + 0.5
                .Y = Cb
            End With
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpBDartMidNeck)

            With dpP0
                .X = -gdBodyWidth
                .Y = gdpBShoulderDtPt.Y
            End With
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            ' The right leg end is the centre-back point at apex height after swinging, and the
            ' left leg end is that same point unswung. This puts the dart's opening on the line X
            ' = -gdBodyWidth.
            LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpRightBackDt)

            gdpLeftBackDt.X = -gdBodyWidth
            gdpLeftBackDt.Y = gdpBShoulderDtPt.Y

        End If

    End Sub
    ''' <summary>
    ''' Draws the back dart built by a Calc routine. P0 is the midpoint of the leg ends. P1 is the
    ''' apex swung about the left leg end by half a turn plus the angle to the neck. Int1 is where
    ''' the apex-to-midpoint line meets the left-leg-end-to-P1 line, and it becomes the point both
    ''' legs are drawn to.
    ''' </summary>
    Friend Sub TrueBackShoulderDart()
        LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        dAngle = CalcAngle(gdpLeftBackDt, dpP1, gdpBShoulderDtPt)
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, 3.14159265358979 + dAngle, P1)
        FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)
        DrawDartCenter(gdpBShoulderDtPt, Int1)
        ' Flat patterns with BDarts = 2 draw each leg with DrawMarkings; all other cases draw
        ' plain lines with AddLineBP.
        Select Case giGarmentType
            Case 1 ' Flat Pattern
                If udtStyle.BDarts = 2 Then 'Double pts
                    DrawMarkings(gdpLeftBackDt, Int1)
                    DrawMarkings(gdpRightBackDt, Int1)
                Else
                    AddLineBP(gdpLeftBackDt, Int1)
                    AddLineBP(gdpRightBackDt, Int1)
                End If
            Case Else
                AddLineBP(gdpLeftBackDt, Int1)
                AddLineBP(gdpRightBackDt, Int1)
        End Select
    End Sub
    ''' <summary>
    ''' Draws a waist dart from caller-supplied points: the centre line from the dart point, then
    ''' each leg end to the centre.
    ''' </summary>
    Friend Sub TrueWaistDartEnd(ByRef WaistDartPt As Point2d, ByRef WaistDartCenter As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)
        DrawDartCenter(WaistDartPt, WaistDartCenter)
        AddLineBP(WaistRightDart, WaistDartCenter)
        AddLineBP(WaistLeftDart, WaistDartCenter)
    End Sub
    ''' <summary>
    ''' Quarter chest and hip with ease, scaled by StretchReduction. Example: ChestCir 36 and
    ''' ChestEase 4 at 0.9 give (40/4)×0.9 = 9. WaistFit 3 sets both to the larger value.
    ''' SideArmPoint then moves chest width only, so the hip globals stay unshifted.
    ''' </summary>
    Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If
        End If

        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    ''' <summary>
    ''' Writes no globals. Under WaistFit 3 the waist is replaced by the larger of chest and hip,
    ''' and keeps its own value when the two are equal. Only half of SideArmPoint is moved: 0.5 adds
    ''' 0.25 to the front and takes 0.25 from the back.
    ''' </summary>
    Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction

        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FWaist = FHip
                BWaist = BHip
            ElseIf FChest > FHip Then
                FWaist = FChest
                BWaist = BChest
            End If
        End If
        If udtSetting.SideArmPoint > 0 Then
            FWaist = FWaist + udtSetting.SideArmPoint / 2
            BWaist = BWaist - udtSetting.SideArmPoint / 2
        ElseIf udtSetting.SideArmPoint < 0 Then
            FWaist = FWaist + udtSetting.SideArmPoint / 2
            BWaist = BWaist + Math.Abs(udtSetting.SideArmPoint / 2)
        End If
    End Sub
    ''' <summary>
    ''' Same as GetChest, except that SideArmPoint shifts the hip values; the chest globals are
    ''' published unshifted.
    ''' </summary>
    Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction

        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If
        End If

        If udtSetting.SideArmPoint > 0 Then
            FHip = FHip + udtSetting.SideArmPoint
            BHip = BHip - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FHip = FHip + udtSetting.SideArmPoint
            BHip = BHip + Math.Abs(udtSetting.SideArmPoint)
        End If
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    ''' <summary>
    ''' Finds Int1 in the same way as TrueBackShoulderDart. The drawn centre line starts at
    ''' BShldDartPt, placed FacingWidth from Int1 toward the apex, and both legs are drawn with
    ''' AddLineBP for every garment type.
    ''' </summary>
    Friend Sub TrueFacingBackShoulderDart(ByRef BShldDartPt As Point2d)

        LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
        dAngle = CalcAngle(gdpLeftBackDt, gdpBNeckPt, gdpBShoulderDtPt)
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, 3.14159265358979 + dAngle, P1)
        FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)
        Locate(Int1, gdpBShoulderDtPt, udtSetting.FacingWidth, BShldDartPt)
        DrawDartCenter(BShldDartPt, Int1)
        AddLineBP(gdpLeftBackDt, Int1)
        AddLineBP(gdpRightBackDt, Int1)
    End Sub
    ''' <summary>
    ''' Sets the front side-waist point, at negative X with Y 0, and publishes gdFrontWaist.
    ''' Example: relaxed fit, FHip 10, one front dart and DartWidth 2 give X = -9.25 and
    ''' gdFrontWaist 8.25. A WaistFit outside 1 to 3 leaves X and gdFrontWaist unchanged.
    ''' </summary>
    Friend Sub GetFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As Point2d)

        ' DartWidth stays 0 when there are no front darts, so the relaxed and no-waist widths lose
        ' nothing.
        Dim DartWidth As Double
        If udtStyle.NumFTorsoDarts > 0 Then
            DartWidth = GetFrontDartWidth()
        End If

        Select Case udtStyle.WaistFit
            Case 1
                ' Fitted Waistline
                If udtStyle.NumFTorsoDarts > 0 Then
                    FSideWaist.X = -(FHip - 0.75)
                Else
                    FSideWaist.X = -FWaist
                End If
                gdFrontWaist = FWaist
            Case 2
                ' Relaxed Waistline
                FSideWaist.X = -(FHip - 0.75)
                gdFrontWaist = FHip - 0.75 - DartWidth
            Case 3
                ' No Waistline
                Select Case giGarmentType
                    Case 6 ' Straight
                        FSideWaist.X = -FHip
                        gdFrontWaist = FHip
                    Case Else
                        FSideWaist.X = -FChest
                        gdFrontWaist = FChest - DartWidth
                End Select
        End Select
        FSideWaist.Y = 0
    End Sub
    ''' <summary>
    ''' Back counterpart of GetFrontSideWaist, measured in from the centre-back line at
    ''' -gdBodyWidth. Example: gdBodyWidth 20 and BHip 10 with a fitted waist and back darts give X
    ''' = -(20 - 9.25) = -10.75, which is 9.25 from centre back.
    ''' </summary>
    Friend Sub GetBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)

        Dim DartWidth As Double
        If udtStyle.NumBTorsoDarts > 0 Then
            DartWidth = GetBackDartWidth()
        End If
        Select Case udtStyle.WaistFit
            Case 1
                ' Fitted Waistline
                If udtStyle.NumBTorsoDarts > 0 Then
                    BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If
                gdBackWaist = BWaist
            Case 2
                ' Relaxed Waistline
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                gdBackWaist = BHip - 0.75 - DartWidth
            Case 3
                ' No Waistline
                Select Case giGarmentType
                    Case 6 'Straight Torso
                        BSideWaist.X = -(gdBodyWidth - BHip)
                        gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = -(gdBodyWidth - BChest)
                        gdBackWaist = BChest - DartWidth
                End Select
        End Select
        BSideWaist.Y = 0
    End Sub
End Module
