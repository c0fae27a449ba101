''' <summary>
''' Draws the leg-opening side seam, centre line and crotch line of leotard front and back pattern
''' pieces in the active CAD drawing, with the curve shape chosen by udtStyle.LeotardLegStyle. Front
''' routines put centre front at X = 0 and build toward negative X, while back routines put centre
''' back at X = -gdBodyWidth and measure widths inward from there; Y falls from 0 to -Crotch at the
''' crotch line. Each routine draws the side seam first, stores the leg-opening curve length in
''' gdFLegLength or gdBLegLength, then draws the centre line and a horizontal crotch line to the
''' inseam. The maillot routines handle styles 1–4, the other two only 1–3. All four share the
''' module-level points as scratch, so a routine's second Select block reads values its first block
''' left behind.
''' </summary>
Module modLeotardLegStyles
    ''' <summary>
    ''' Scratch points and lengths shared by all four routines; each call overwrites what it uses,
    ''' and style 4 in the maillot routines relies on MidHip surviving from the first Select block
    ''' into the second.
    ''' </summary>
    Dim Inseam As Point2d
    Dim Ss As Point2d
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CrotchInt As Point2d
    Dim MidHip As Point2d
    Dim MidCrotch As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim CrotchPt As Point2d
    ''' <summary>
    ''' Holds an intermediate arc length: the full waist-to-hip arc that style 2 halves, or one
    ''' segment of the back leg curve before it is added to TempLegLength.
    ''' </summary>
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim TempLegLength As Double
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Front maillot: side seam for styles 1–4, then either the slanted style-4 line to MidHip or,
    ''' for any other style, the centre front plus the crotch line to -FInseam.
    ''' </summary>
    Sub MaillotFrontLegCut(ByVal BWaistPt As Point2d, ByVal FWaist As Double, ByVal FHip As Double,
                           ByVal nHipDepth As Double, ByVal FInseam As Double, ByVal Crotch As Double)

        Select Case udtStyle.LeotardLegStyle
            Case 1
                ' The side line will be a single curve between hip and waist, and hip and inseam
                ' Draw the curve between HIP and WAIST
                dpP1.X = -FHip
                ' Both hip points sit at X = -FHip, 0.5 and 0.125 above hip depth; with FHip 9 and
                ' nHipDepth 8 they are (-9, -7.5) and (-9, -7.875).
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                ' Draw the curve between HIP and INSEAM
                dpP0.X = -FHip
                dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -FInseam
                ' The lower arc ends at (-FInseam, -Crotch) with its middle point 0.25 above on
                ' the same X, and only this hip-to-inseam arc is counted in gdFLegLength.
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            Case 2
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                ' The waist-to-hip arc is measured only to split it: P0 lies halfway along and P1
                ' 0.25 before it, so the drawn upper arc stops at mid-length and the leg curve
                ' starts from P0; a 6-long arc gives P0 at 3 and P1 at 2.75.
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)

            Case 3
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                ' Locate receives dpP2, dpP1 and a signed distance -(gdCrotchDepth - HipDepth); P1
                ' uses 0.25 less in magnitude, so gdCrotchDepth 10 and HipDepth 8 give -2 and
                ' -1.75.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y - 0.05
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 4
                ' Style 4 cuts the leg past centre front: FCrotchExt = FHip * gdFCrotch - 0.5, so
                ' FHip 9 and gdFCrotch 0.25 give 1.75, Inseam lands at X = 0.25 (the double
                ' negation leaves FCrotchExt - 1.5) and 3 below crotch level, and Ss sits 0.5
                ' inside the hip at crotch level.
                FCrotchExt = FHip * gdFCrotch - 0.5
                Inseam.X = -(-(FCrotchExt - 1.5))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(FHip - 0.5)
                Ss.Y = -Crotch
                ' The side line will be a single curve between hip and waist, and hip and inseam
                ' The hip curve
                dpP1.X = -FHip
                ' These hip points are 0.25 above and exactly at hip depth, so the following
                ' straight line starts at the arc's end point.
                dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -FHip
                dpP2.Y = -nHipDepth
                ' Draw the curve between HIP and WAIST
                AddArcBP(BWaistPt, dpP1, dpP2)
                ' Draw a vertical line between HIP and SKIRTSLTPT
                dpP0.X = -FHip
                dpP0.Y = -nHipDepth
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = FCrotchExt
                dpP1.Y = -Crotch
                ' Straight edge from Inseam to the crotch extension point (FCrotchExt, -Crotch).
                AddLineBP(Inseam, dpP1)
                dpP1.X = Ss.X + 0.25
                dpP1.Y = Ss.Y
                ' The leg curve runs from Ss to Inseam with its middle point 0.25 toward positive
                ' X at crotch level; this arc alone becomes gdFLegLength.
                AddArcBP(Ss, dpP1, Inseam)
                gdFLegLength = LENGTHOFARC(Ss, dpP1, Inseam)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = -(Crotch + FCrotchExt)
                dpP2.X = FCrotchExt
                dpP2.Y = -Crotch
                P0.X = FCrotchExt - 0.25
                P0.Y = -Crotch
                ' FindInt receives the centre-front line from (0,0) down to Crotch + FCrotchExt
                ' below, and a 0.25-long horizontal segment at Y = -Crotch ending at the crotch
                ' extension; CrotchInt is its output.
                FindInt(dpP0, dpP1, dpP2, P0, CrotchInt)
                ' MidHip is the midpoint of the lower centre-front end and CrotchInt, then raised
                ' by 3, so that the arc to the crotch extension and the style-4 centre line meet
                ' there.
                LocateMid(dpP1, CrotchInt, MidHip)
                LocateMid(dpP2, CrotchInt, MidCrotch)
                MidHip.Y = MidHip.Y + 3
                dpP0.X = FCrotchExt
                dpP0.Y = -Crotch
                dpP1.X = MidHip.X
                dpP1.Y = MidHip.Y - 0.25
                ' Arc from MidHip to the crotch extension, its middle point 0.25 below MidHip on
                ' the same X.
                AddArcBP(MidHip, dpP1, dpP0)
        End Select

        ' This block must follow the first because style 4 reads MidHip set there.
        Select Case (udtStyle.LeotardLegStyle)
            Case 4
                dpP0.X = 0
                dpP0.Y = 0
                AddLineBP(dpP0, MidHip)
            Case Else
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = -Crotch
                ' UClosure 0 gives a plain centre-front line; any other value draws it through
                ' DrawCF and tags it as a mirror line.
                Select Case udtStyle.UClosure
                    Case 0
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        DrawCF(dpP0, dpP1)
                        ' XData is attached to glEHandle0 only when gActiveCAD.Last returns True.
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal = True Then
                            SetMirrorLineXData(glEHandle0)
                        End If
                        ' With a seam allowance a second centre-front line runs SeamAll further
                        ' down, e.g. Crotch 12 and SeamAll 0.5 end it at Y = -12.5.
                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = 0
                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                            DrawCF(dpP0, dpP1)
                        End If
                End Select
                dpP0.X = 0
                dpP0.Y = -Crotch
                dpP1.X = -FInseam
                dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
        End Select
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Back maillot: same structure as the front, but a back width W appears at X = -(gdBodyWidth -
    ''' W); gdBodyWidth 20 and BHip 9 put the hip at X = -11.
    ''' </summary>
    Sub MaillotBackLegCut(ByVal BWaistPt As Point2d, ByVal BWaist As Double, ByVal BHip As Double,
                          ByVal nHipDepth As Double, ByVal BInseam As Double, ByVal Crotch As Double)

        Select Case udtStyle.LeotardLegStyle
            Case 1
                ' The side line will be a single curve between hip and waist, and hip and inseam
                ' Draw the curve between HIP and WAIST
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                ' Draw the curve between HIP and INSEAM
                dpP0.X = -(gdBodyWidth - (BHip))
                dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -(gdBodyWidth - (BHip - 2))
                dpP1.Y = -(nHipDepth + 1.75)
                dpP2.X = -(gdBodyWidth - (BHip - 3.75))
                dpP2.Y = -(nHipDepth + 2.5)
                AddArcBP(dpP0, dpP1, dpP2)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - (BHip - 3.75))
                dpP0.Y = -(nHipDepth + 2.5)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength

            Case 2
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)
                ' As in the front, the waist-to-hip arc is measured only so P0 (half length) and
                ' P1 (0.25 earlier) end the drawn upper arc at mid-length.
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                ' LocateMid overwrites P1 with the midpoint of the inseam end and P0, splitting
                ' the leg curve into a short arc back up to P0 and a longer arc down to the
                ' inseam; both lengths go into gdBLegLength.
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                ' The inseam arc's middle point sits 0.125 further from centre back and 0.25 above
                ' the crotch; style 3 uses 0.25.
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength

            Case 3
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.25))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 4
                ' Back style 4 extends past centre back by BCrotchExt = BHip * gdBCrotch with no
                ' 0.5 reduction; BHip 10 and gdBCrotch 0.3 put CrotchPt 3 beyond centre back and
                ' Inseam 1.5 beyond, 3 below crotch level.
                BCrotchExt = BHip * gdBCrotch
                Inseam.X = -(gdBodyWidth + (BCrotchExt - 1.5))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(gdBodyWidth - BHip + 0.5)
                Ss.Y = -Crotch
                ' The side line will be a single curve between hip and waist, and hip and inseam
                ' The hip curve
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -nHipDepth
                ' Draw the curve between HIP and WAIST
                AddArcBP(BWaistPt, dpP1, dpP2)
                ' Draw a vertical line between HIP and SKIRTSLTPT
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -nHipDepth
                AddLineBP(dpP0, Ss)

                ' You don't need the skirtslit so draw a straight line
                CrotchPt.X = -(gdBodyWidth + BCrotchExt)
                CrotchPt.Y = -Crotch
                ' Straight edge CrotchPt to Inseam, then the leg arc Inseam to Ss with its middle
                ' point 0.5 toward centre back; only that arc becomes gdBLegLength.
                AddLineBP(CrotchPt, Inseam)
                dpP1.X = Ss.X - 0.5
                dpP1.Y = Ss.Y
                AddArcBP(Inseam, dpP1, Ss)
                gdBLegLength = LENGTHOFARC(Inseam, dpP1, Ss)
                dpP1.X = CrotchPt.X + 0.25
                dpP1.Y = CrotchPt.Y
                dpP2.X = -gdBodyWidth
                dpP2.Y = -nHipDepth
                P0.X = -gdBodyWidth
                P0.Y = -(nHipDepth - 0.25)
                ' FindInt receives a 0.25 horizontal segment from CrotchPt at crotch level and a
                ' centre-back segment between hip depth and 0.25 above it; CrotchInt is the
                ' result.
                FindInt(CrotchPt, dpP1, dpP2, P0, CrotchInt)
                LocateMid(CrotchPt, CrotchInt, MidCrotch)
                ' Locate a midpoint between the flat section at the crotch
                'and the flat section at the hip
                LocateMid(dpP2, CrotchInt, MidHip)
                ' Adding a third of the X gap moves MidCrotch 5/6 of the way from CrotchInt to
                ' CrotchPt: CrotchInt.X -20 and CrotchPt.X -23 move the midpoint from -21.5 to
                ' -22.5.
                MidCrotch.X = MidCrotch.X + (CrotchPt.X - CrotchInt.X) / 3
                P1.X = MidCrotch.X + 0.25
                P1.Y = MidCrotch.Y
                ' Seat curve from MidCrotch to MidHip with its middle point 0.25 toward positive
                ' X; the next line closes the gap back to CrotchPt.
                AddArcBP(MidCrotch, P1, MidHip)
                AddLineBP(CrotchPt, MidCrotch)
        End Select

        Select Case (udtStyle.LeotardLegStyle)
            Case 4
                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                dpP1.X = -gdBodyWidth
                dpP1.Y = -Crotch
                ' Style 4 draws centre back only from (-gdBodyWidth, 0) to MidHip.
                AddLineBP(dpP0, MidHip)
            Case Else
                ' BClosure 1 or 2 gives a plain centre-back line; any other value uses DrawCB with
                ' mirror-line XData, plus a second DrawCB extended by SeamAll when there is an
                ' allowance.
                Select Case udtStyle.BClosure
                    Case 1, 2
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = 0
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = -Crotch
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = 0
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = -Crotch
                        DrawCB(dpP0, dpP1)
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal = True Then
                            SetMirrorLineXData(glEHandle0)
                        End If
                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = -gdBodyWidth
                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                            DrawCB(dpP0, dpP1)
                        End If
                End Select
                ' Crotch line from centre back across to the back inseam width.
                dpP0.X = -gdBodyWidth
                dpP0.Y = -Crotch
                dpP1.X = -(gdBodyWidth - BInseam)
                dpP1.Y = -Crotch
                AddLineBP(dpP0, dpP1)
        End Select
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Non-maillot front: only styles 1–3 draw a side seam, so any other style leaves gdFLegLength
    ''' as it was; the centre front is drawn through DrawCF for every style.
    ''' </summary>
    Sub FrontLegCut(ByVal BWaistPt As Point2d, ByVal CFront As Double, ByVal FWaist As Double, ByVal FHip As Double,
                        ByVal nHipDepth As Double, ByVal FInseam As Double, ByVal Crotch As Double)

        Select Case udtStyle.LeotardLegStyle
            Case 1
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -FHip
                dpP2.Y = -nHipDepth
                AddArcBP(BWaistPt, dpP1, dpP2)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip
                dpP0.Y = -nHipDepth
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                ' Style 1 here starts the leg arc exactly at hip depth, and only that arc is
                ' stored.
                AddArcBP(dpP0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            Case 2
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                ' Unlike the maillot version, the arc is measured from BWaistPt itself rather than
                ' from (-FWaist, 0).
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 3
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y - 0.05
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
        End Select

        dpP0.X = 0
        ' Centre front spans both seam allowances: CFront 2, SeamAll 0.5 and Crotch 12 run it from
        ' Y = 2.5 to Y = -12.5.
        dpP0.Y = CFront + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -(Crotch + udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If
        dpP0.X = 0
        dpP0.Y = -Crotch
        dpP1.X = -FInseam
        dpP1.Y = -Crotch
        AddLineBP(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Back counterpart of FrontLegCut, with X measured from centre back at -gdBodyWidth.
    ''' </summary>
    Sub BackLegCut(ByVal BWaistPt As Point2d, ByVal CBack As Double, ByVal BWaist As Double, ByVal BHip As Double,
                       ByVal nHipDepth As Double, ByVal BInseam As Double, ByVal Crotch As Double)

        Select Case (udtStyle.LeotardLegStyle)
            Case 1
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -nHipDepth
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -nHipDepth
                dpP1.X = -(gdBodyWidth - (BHip - 2))
                dpP1.Y = -(nHipDepth + 1.75)
                dpP2.X = -(gdBodyWidth - (BHip - 3.75))
                dpP2.Y = -(nHipDepth + 2.5)
                AddArcBP(dpP0, dpP1, dpP2)
                ' gdBLegLength covers the two lower arcs, hip to turn point and turn point to
                ' inseam, but not the waist arc.
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - (BHip - 3.75))
                dpP0.Y = -(nHipDepth + 2.5)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 2
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                ' P1 is reused as the midpoint between the inseam end and P0, where the two lower
                ' arcs meet.
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 3
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.25))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
        End Select

        dpP0.X = -gdBodyWidth
        ' Centre back is drawn through DrawCB whatever BClosure is and extends SeamAll beyond
        ' CBack above and beyond the crotch below.
        dpP0.Y = CBack + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = -(Crotch + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If
        dpP0.X = -gdBodyWidth
        dpP0.Y = -Crotch
        dpP1.X = -(gdBodyWidth - BInseam)
        dpP1.Y = -Crotch
        AddLineBP(dpP0, dpP1)
    End Sub

End Module
