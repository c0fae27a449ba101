''' <summary>
''' Draws waistband, fly, yoke and belt-loop pattern pieces into the active CAD drawing from the
''' global waist lengths, style and settings. Each sub picks a layer and colour and builds the
''' outline edge by edge with AddLineBP and AddArcBP, with most pieces placed with CF at x = 0 and
''' running toward negative x. Several subs first call WaistbandExtensions to get the overlap past
''' CF and CB, and then add notches, CF/CB lines and diamond marks at positions derived from
''' gdFWaistLength and gdBWaistLength. Once the outline is complete, AddSeams adds allowance when
''' SeamAll is positive, gsPieceName and DrawText label the piece, and SeparatePieces moves the
''' layer using whatever dpP0 holds. All subs share the module's scratch points and extension
''' fields, so values left by one sub are visible to the next. BeltLoops and ElasticBackWaistband
''' are called only after the caller's own piece has been finished.
''' </summary>
Module modWaistlines

    ''' <summary>
    ''' Scratch points reused by every sub for the ends of each line, arc or mark; each drawing call
    ''' gets them right after they are set, and several subs hand dpP0's last value to
    ''' SeparatePieces as the offset.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Overlap past CF and past CB, filled by WaistbandExtensions or GetExtensions and sometimes
    ''' zeroed in place; because these are module fields, their values persist from one sub to the
    ''' next.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    ''' <summary>
    ''' Upper-arc points for ContouredWaistband; P0 and P1 are written through LocatePtArc and
    ''' LinePt before the arc through P2 is drawn.
    ''' </summary>
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last, which decides whether the entity just added gets XData.
    ''' </summary>
    Dim bReturnVal As Boolean


#Region "Straight Waistband"

    '************************************************************************************
    'Subroutine - Creates a straight waistband
    '************************************************************************************
    Friend Sub PantWaistband()

        ' Everything drawn until the next SetLayer lands on layer 135, and AddSeams, DrawText and
        ' SeparatePieces later address the piece by that same number, so the four must agree.
        gActiveCAD.SetLayer(-1, 135) 'Waistband (Construction)
        gActiveCAD.SetColor(-1, colWaistband)

        'To get the extension at F of CF and B of CF
        WaistbandExtensions(FExtension, BExtension)

        'Create a rectangle
        dpP0.X = FExtension
        dpP0.Y = 0
        ' The band is twice the sum of the front and back waist lengths plus BExtension past the
        ' far end; with F = 8, B = 9 and BExtension = 2, the bottom edge runs from FExtension to
        ' -(2 + 34) = -36.
        dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Last fills glEHandle0 with the entity just added and returns whether it did; only this
        ' first edge is tagged with SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        ' The top edge sits at twice WaistbandWidth, so the band is drafted at double height and
        ' its middle lies at one WaistbandWidth.
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        'Mark C/F to C/B
        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        ' A marking line along the full length at one WaistbandWidth marks that middle.
        dpP0.Y = udtSetting.WaistbandWidth
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth
        Call DrawMarkings(dpP0, dpP1)

        ' Garment type 1 has one fixed layout; every other type branches on the left closure code,
        ' which decides whether F or B is measured from x = 0 and where the extensions end.
        Select Case giGarmentType
            Case 1
                ' Resetting the shared field means any later reader in this module sees 0 until
                ' WaistbandExtensions runs again.
                FExtension = 0
                'B waist - CB to SS
                dpP0.X = -gdBWaistLength
                ' Notches are 1/4 ticks up from the bottom edge; this one sits gdBWaistLength from
                ' x = 0, e.g. at -9 for B = 9.
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)
                'F waist - SS to CF
                dpP0.X = -(gdFWaistLength + gdBWaistLength) * 2 + gdBWaistLength
                ' The second notch is the back length measured in from the far end, -(2(F+B) - B):
                ' with F = 8 and B = 9 that is -25.
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength) * 2 + gdBWaistLength
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)
                'SS notch
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                ' The side-seam notch at -(F+B), half the band, crosses the full double height
                ' instead of being a 1/4 tick.
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth * 2
                Call DrawNotch(dpP0, dpP1)

                'CF
                dpP0.X = 0
                dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                ' The label is anchored 1/8 left of x = 0 and 1/4 above the mid-height line.
                dpP0.X = -1 / 8
                dpP0.Y = udtSetting.WaistbandWidth + 1 / 4
                Call DrawCBText(dpP0)
                'CB
                dpP0.X = -(gdFWaistLength + gdBWaistLength) * 2
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength) * 2
                dpP1.Y = udtSetting.WaistbandWidth * 2
                ' The CB line sits at -2(F+B), and the end edge drawn next lies BExtension farther
                ' out.
                Call DrawCB(dpP0, dpP1)
                'Waistband side seams
                dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
                dpP0.Y = 0
                dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
                dpP1.Y = udtSetting.WaistbandWidth * 2
                Call AddLineBP(dpP0, dpP1)

            Case Else
                ' The closure code is compared as a number here, while SuspenderWaistband and
                ' ContouredWaistband switch on its text form in udtStyleText.
                Select Case udtStyle.LClosure
                    ' In this branch the end lines are drawn at x = 0 and -2(F+B), not at the
                    ' extension positions used by the top and bottom edges.
                    Case modConstants.NO_CLOSURE
                        'B waist - CB to SS
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        ' The first diamond reuses dpP0.X from the notch because only Y is
                        ' reassigned; with B = 9 the three diamonds fall at -9, -4.5 and -13.5.
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -gdBWaistLength / 2
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -(gdBWaistLength + gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'F waist - SS to CF
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) * 2 + gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength) * 2 + gdBWaistLength
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            ' This set mirrors the first about the far end: with F = 8 and B = 9
                            ' the diamonds fall at -25, -29.5 and -20.5.
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdBWaistLength + gdBWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'SS notch
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawNotch(dpP0, dpP1)

                        ' One more diamond at mid-height on the side seam, so belt loops give
                        ' seven diamonds in all.
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'CF
                        dpP0.X = 0
                        ' Both end lines here are plain edges, with no CF or CB marker.
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)
                        'CB
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) * 2
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength) * 2
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)
                    ' Codes 1 and 2 measure F from x = 0 instead of B, close the outline at
                    ' FExtension, and mark the true CF separately at x = 0.
                    Case 1, 2
                        'F waist - CF to SS
                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -gdFWaistLength / 2
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            ' Front diamonds fall at the notch, half of F and one and a half F,
                            ' e.g. -8, -4 and -12 for F = 8.
                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'B waist - SS to CB
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            ' The back-side diamonds are measured from the far end with F: for F =
                            ' 8 and B = 9 they fall at -26 (the notch), -30 and -22.
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength) / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'SS notch
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If
                        'CF seamline, text and marking
                        dpP0.X = FExtension
                        ' The outline closes at FExtension, while the DrawCF line at x = 0 keeps
                        ' the actual centre visible inside the overlap.
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call DrawCF(dpP0, dpP1)
                        dpP0.X = -1 / 8
                        dpP0.Y = 1 / 8
                        Call DrawCFText(dpP0)
                        'Waistband side seam
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        ' The far edge includes BExtension, and the CB line drawn after it marks
                        ' -2(F+B) inside that overlap.
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)

                        'CB seamline and marking
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawCF(dpP0, dpP1)
                        ' The label moves 1/8 from the far-end line toward x = 0 and sits 1/8
                        ' above the bottom edge.
                        dpP0.X = dpP0.X + 1 / 8
                        dpP0.Y = 1 / 8
                        Call DrawCFText(dpP0)
                    ' The front-zipper layout matches codes 1 and 2 except that the far end is a
                    ' plain edge at -2(F+B), with no BExtension and no far marker.
                    Case modConstants.FRONT_ZIPPER
                        'F waist - CF to SS
                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -gdFWaistLength / 2
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'B waist - SS to CB
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength) / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'SS notch
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'CF seamline
                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        'CF seamline and marking
                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call DrawCF(dpP0, dpP1)
                        dpP0.X = -1 / 8
                        dpP0.Y = 1 / 8
                        Call DrawCFText(dpP0)
                        'Waistband side seam
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)

                    ' A back zipper measures B from x = 0, ends at x = 0 with no front overlap,
                    ' and runs BExtension past a DrawCB line at the far end.
                    Case modConstants.BACK_ZIPPER
                        'F waist - CF to SS
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -gdBWaistLength / 2
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -(gdBWaistLength + gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                        End If

                        'B waist - SS to CB
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        ' The far notch sits B in from the far end, e.g. -25 for F = 8 and B = 9.
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdBWaistLength + gdBWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'SS notch
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If
                        'CF
                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        'Waistband side seam
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)

                        'CB seamline and marking
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawCB(dpP0, dpP1)
                        dpP0.X = -1 / 8
                        dpP0.Y = udtSetting.WaistbandWidth + 1 / 4
                        Call DrawCBText(dpP0)

                    ' Any other closure measures F from x = 0, but its far notch sits B in from
                    ' the far end, e.g. -8 and -25 for F = 8 and B = 9.
                    Case Else
                        'F waist - CF to SS
                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -gdFWaistLength / 2
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)
                        End If

                        'B waist - SS to CB
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP1.Y = 1 / 4
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            ' These diamonds use F from the far end: with F = 8 and B = 9 they
                            ' fall at -25 (reused X), -30 and -22.
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                        End If

                        'SS notch
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then

                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            Call DrawDiamondMarking(dpP0)

                        End If

                        'CF
                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        ' The CF line runs SeamAll past both edges, so it spans the allowance
                        ' AddSeams adds later.
                        dpP0.Y = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll
                        dpP1.X = 0
                        dpP1.Y = -udtSetting.SeamAll
                        Call DrawCF(dpP0, dpP1)
                        dpP0.X = -1 / 8
                        dpP0.Y = 1 / 8
                        Call DrawCFText(dpP0)
                        'Waistband side seam
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)
                End Select

        End Select

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        ' The text anchor sits 4 in from x = 0 at mid-height.
        dpP0.X = -4
        dpP0.Y = udtSetting.WaistbandWidth
        ' The name goes through the shared gsPieceName, set just before DrawText, which takes only
        ' the point and the layer.
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        ' Only garment types 1, PAJAMA and 4 get an explicit offset; for any other type dpP0 still
        ' holds the text anchor when it reaches SeparatePieces.
        Select Case giGarmentType
            Case 1, modConstants.PAJAMA
                dpP0.X = 0
                ' These pieces move up by the side-seam length plus 7; type 4 moves down by the
                ' finished length plus 6.
                dpP0.Y = gdSideseam + 7
            Case 4
                dpP0.X = 0
                dpP0.Y = -(udtSetting.FinLength + 6)
        End Select

        Call SeparatePieces(135, dpP0)

        ' BeltLoops draws a separate piece on its own layer, and it starts only after this
        ' waistband has been seamed and moved.
        If udtStyle.BeltLoops = True Then Call BeltLoops()

    End Sub

    '************************************************************************************
    'Subroutine - Creates a suspender waistband. This includes button slots.
    '************************************************************************************
    Friend Sub SuspenderWaistband()

        ' The suspender band is drafted at single width, dWidth, and its top edge rises into four
        ' button tabs.
        Dim dWidth As Double
        Dim dLength As Double
        Dim dButtonWidth As Double
        Dim dButtonLength As Double

        dWidth = udtSetting.WaistbandWidth 'Width of the waistband
        ' Tab height and tab half-width are both ButtonWidth + 1/2: a 3/4 button gives tabs 1.25
        ' high and 2.5 wide.
        dButtonWidth = udtSetting.ButtonWidth + 1 / 2 'Suspender button width
        dButtonLength = udtSetting.ButtonWidth + 1 / 2 'Suspender button length

        gActiveCAD.SetLayer(-1, 135) 'Waistband (Construction)
        gActiveCAD.SetColor(-1, colWaistband)

        'Get F and B extensions
        WaistbandExtensions(FExtension, BExtension)

        ' dLength is half the band, F + B; with F = 8 and B = 9 it is 17, and the full length is
        ' 34 plus the extensions.
        dLength = gdFWaistLength + gdBWaistLength

        dpP0.X = FExtension
        dpP0.Y = 0
        ' The bottom edge is one straight line from FExtension to BExtension past -2·dLength.
        dpP1.X = -(BExtension + dLength * 2)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'F


        dpP0.X = -(BExtension + dLength * 2)
        ' The top edge at dWidth is split into pieces that stop at each tab's sides.
        dpP0.Y = dWidth
        ' The first piece stops at the tab centred at -(2·dLength - B/2), which is -29.5 for F = 8
        ' and B = 9.
        dpP1.X = -(dLength * 2 - gdBWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth
        Call AddLineBP(dpP0, dpP1)

        ' Each tab is three lines, a top at dWidth + dButtonWidth and two sides rising from
        ' dWidth, so the band edge stays open under each tab.
        dpP0.X = -(dLength * 2 - gdBWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth + dButtonWidth
        dpP1.X = -(dLength * 2 - gdBWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength * 2 - gdBWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength * 2 - gdBWaistLength / 2 - dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength * 2 - gdBWaistLength / 2 + dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength * 2 - gdBWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        '1

        dpP0.X = -(dLength + gdFWaistLength / 2 + dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength * 2 - gdBWaistLength / 2 - dButtonLength)
        dpP1.Y = dWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength + gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth + dButtonWidth
        dpP1.X = -(dLength + gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength + gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength + gdFWaistLength / 2 - dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength + gdFWaistLength / 2 + dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength + gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength + gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength - gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength - gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth + dButtonWidth
        dpP1.X = -(dLength - gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength - gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength - gdFWaistLength / 2 - dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength - gdFWaistLength / 2 + dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(dLength - gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength - gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth + dButtonWidth
        dpP1.X = -(gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdFWaistLength / 2 - dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(gdFWaistLength / 2 - dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdFWaistLength / 2 + dButtonLength)
        dpP0.Y = dWidth
        dpP1.X = -(gdFWaistLength / 2 + dButtonLength)
        dpP1.Y = dWidth + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        'To F
        dpP0.X = -(gdFWaistLength / 2 - dButtonLength)
        ' The last piece closes the top edge from the fourth tab out to FExtension.
        dpP0.Y = dWidth
        dpP1.X = FExtension
        dpP1.Y = dWidth
        Call AddLineBP(dpP0, dpP1)

        'CF
        dpP0.X = -dLength
        ' A marking across the full band width at -dLength marks half the band length.
        dpP0.Y = 0
        dpP1.X = -dLength
        dpP1.Y = dWidth
        Call DrawMarkings(dpP0, dpP1)

        ' The closure is matched by its display text; any text not listed falls to Case Else.
        Select Case udtStyleText.LClosure
            Case "No Closure"
                'F
                dpP0.X = -gdBWaistLength
                ' With no closure, B is measured from each end and both ends are plain edges at 0
                ' and -2·dLength, leaving out the extensions.
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'B
                dpP0.X = -(dLength * 2 - gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2 - gdBWaistLength)
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'CF
                dpP0.X = 0
                dpP0.Y = dWidth
                dpP1.X = 0
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                'CB
                dpP0.X = -(dLength * 2)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2)
                dpP1.Y = dWidth
                Call AddLineBP(dpP0, dpP1)
            ' The front-opening group measures F from each end and closes at FExtension, with a
            ' DrawCF line and label at x = 0.
            Case "Front Zipper", "Side Zipper", "Side Gusset", "Side Button"
                'F
                dpP0.X = -gdFWaistLength
                dpP0.Y = 0
                dpP1.X = -gdFWaistLength
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'B
                dpP0.X = -(dLength * 2 - gdFWaistLength)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2 - gdFWaistLength)
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'F
                dpP0.X = FExtension
                dpP0.Y = dWidth
                dpP1.X = FExtension
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                'CF
                dpP0.X = 0
                dpP0.Y = dWidth
                dpP1.X = 0
                dpP1.Y = 0
                Call DrawCF(dpP0, dpP1)
                dpP0.X = -1 / 8
                dpP0.Y = 1 / 8
                Call DrawCFText(dpP0)

                'CB
                dpP0.X = -(dLength * 2)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2)
                dpP1.Y = dWidth
                Call AddLineBP(dpP0, dpP1)

            ' A back zipper measures B from each end, ends at x = 0 with no front overlap, and
            ' adds BExtension past a DrawCB line.
            Case "Back Zipper"
                'F
                dpP0.X = -gdBWaistLength
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'B
                dpP0.X = -(dLength * 2 - gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2 - gdBWaistLength)
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'CF
                dpP0.X = 0
                dpP0.Y = dWidth
                dpP1.X = 0
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                'CB
                dpP0.X = -(BExtension + dLength * 2)
                dpP0.Y = 0
                dpP1.X = -(BExtension + dLength * 2)
                dpP1.Y = dWidth
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = -(dLength * 2)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2)
                dpP1.Y = dWidth
                Call DrawCB(dpP0, dpP1)
                dpP0.X = -1 / 8
                dpP0.Y = dWidth + 1 / 4
                Call DrawCBText(dpP0)

            ' Other closures measure F from x = 0 but B from the far end, and extend the CF line
            ' by SeamAll on both sides.
            Case Else
                'F
                dpP0.X = -gdFWaistLength
                dpP0.Y = 0
                dpP1.X = -gdFWaistLength
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'B
                dpP0.X = -(dLength * 2 - gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2 - gdBWaistLength)
                dpP1.Y = 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'F
                dpP0.X = FExtension
                dpP0.Y = dWidth
                dpP1.X = FExtension
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                'CF
                dpP0.X = 0
                ' The CF line runs SeamAll beyond both edges, so it spans the allowance added
                ' below.
                dpP0.Y = dWidth + udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = -udtSetting.SeamAll
                Call DrawCF(dpP0, dpP1)
                dpP0.X = -1 / 8
                dpP0.Y = 1 / 8
                Call DrawCFText(dpP0)

                dpP0.X = -(dLength * 2)
                dpP0.Y = 0
                dpP1.X = -(dLength * 2)
                dpP1.Y = dWidth
                Call AddLineBP(dpP0, dpP1)
        End Select

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        'Text and marking
        dpP0.X = -4
        ' The text sits at half of dWidth because this band is single width, unlike PantWaistband.
        dpP0.Y = dWidth / 2
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        ' Only PAJAMA gets an explicit offset; for other types SeparatePieces gets the text anchor
        ' still in dpP0.
        Select Case giGarmentType
            Case modConstants.PAJAMA
                dpP0.X = 0
                dpP0.Y = gdSideseam + 7
        End Select

        Call SeparatePieces(135, dpP0)

    End Sub


    '************************************************************************************
    'Subroutine - Creates a straight waistband
    '************************************************************************************
    Friend Sub BuckleWaistband()

        ' The buckle band is dWidth high and 2(F+B) long, and each end tapers into a narrow tongue
        ' that runs out to its extension.
        Dim dButtonWidth As Double
        Dim dWidth As Double
        Dim dLength As Double

        dWidth = udtSetting.WaistbandWidth
        ' One sixth of dWidth on each side of the middle makes the tongue the middle third: with
        ' dWidth = 1.5 it spans y = 0.5 to 1.0.
        dButtonWidth = dWidth / 3 / 2
        dLength = (gdFWaistLength + gdBWaistLength) * 2

        gActiveCAD.SetLayer(-1, 135) 'Waistband (Construction)
        gActiveCAD.SetColor(-1, colWaistband)

        'Get F and B extensions
        WaistbandExtensions(FExtension, BExtension)

        'Rectangle
        dpP0.X = 0
        ' The top and bottom edges stop at x = 0 and -dLength, so the extensions appear only as
        ' the tongues.
        dpP0.Y = 0
        dpP1.X = -dLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -dLength
        dpP0.Y = dWidth
        dpP1.X = 0
        dpP1.Y = dWidth
        Call AddLineBP(dpP0, dpP1)

        'F F
        dpP0.X = FExtension
        ' The flat tips of the tongues sit at FExtension and at BExtension past -dLength.
        dpP0.Y = dWidth / 2 + dButtonWidth
        dpP1.X = FExtension
        dpP1.Y = dWidth / 2 - dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + dLength)
        dpP0.Y = dWidth / 2 + dButtonWidth
        dpP1.X = -(BExtension + dLength)
        dpP1.Y = dWidth / 2 - dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        'Tapered
        dpP0.X = 0
        ' Each corner slopes to a point one third of the extension out at the tongue edge, then
        ' runs straight to the tip; with FExtension = 1.5 the slope ends at x = 0.5.
        dpP0.Y = dWidth
        dpP1.X = FExtension / 3
        dpP1.Y = dWidth / 2 + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension / 3
        dpP0.Y = dWidth / 2 + dButtonWidth
        dpP1.X = FExtension
        dpP1.Y = dWidth / 2 + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = FExtension / 3
        dpP1.Y = dWidth / 2 - dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension / 3
        dpP0.Y = dWidth / 2 - dButtonWidth
        dpP1.X = FExtension
        dpP1.Y = dWidth / 2 - dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        ' The back tongue repeats the same construction with BExtension, mirrored toward negative
        ' x.
        dpP0.X = -dLength
        dpP0.Y = dWidth
        dpP1.X = -(dLength + BExtension / 3)
        dpP1.Y = dWidth / 2 + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength + BExtension)
        dpP0.Y = dWidth / 2 + dButtonWidth
        dpP1.X = -(dLength + BExtension / 3)
        dpP1.Y = dWidth / 2 + dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -dLength
        dpP0.Y = 0
        dpP1.X = -(dLength + BExtension / 3)
        dpP1.Y = dWidth / 2 - dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength + BExtension)
        dpP0.Y = dWidth / 2 - dButtonWidth
        dpP1.X = -(dLength + BExtension / 3)
        dpP1.Y = dWidth / 2 - dButtonWidth
        Call AddLineBP(dpP0, dpP1)

        'CF
        dpP0.X = 0
        ' The CF line covers the full width at x = 0, inside the front tongue.
        dpP0.Y = dWidth
        dpP1.X = 0
        dpP1.Y = 0
        Call DrawCF(dpP0, dpP1)

        dpP0.X = -1 / 8
        dpP0.Y = 1 / 8
        Call DrawCFText(dpP0)
        'CB

        dpP0.X = -dLength
        dpP0.Y = dWidth
        dpP1.X = -dLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' F is notched in from each end, e.g. at -8 and -26 for F = 8 and B = 9.
        dpP0.X = -gdFWaistLength
        dpP0.Y = 0
        dpP1.X = -gdFWaistLength
        dpP1.Y = 1 / 4
        Call DrawNotch(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP1.Y = 1 / 4
        Call DrawNotch(dpP0, dpP1)

        ' The side-seam notch crosses the full band at -(F+B).
        dpP0.X = -(gdFWaistLength + gdBWaistLength)
        dpP0.Y = 0
        dpP1.X = -(gdFWaistLength + gdBWaistLength)
        dpP1.Y = dWidth
        Call DrawNotch(dpP0, dpP1)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        'Text and marking
        dpP0.X = -4
        dpP0.Y = dWidth / 2
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        ' PAJAMA pieces move up and type 4 moves down; other types pass the text anchor in dpP0 to
        ' SeparatePieces.
        Select Case giGarmentType
            Case modConstants.PAJAMA
                dpP0.X = 0
                dpP0.Y = gdSideseam + 7
            Case 4
                dpP0.X = 0
                dpP0.Y = -(udtSetting.FinLength + 6)
        End Select

        Call SeparatePieces(135, dpP0)

    End Sub

#End Region

#Region "Double Front Fly with cutons"

    '************************************************************************************
    'Subroutine - Creates MF fly layer	
    '************************************************************************************
    Friend Sub FlyFront()

        ' The fly is drawn on layer 102 with CF at x = 0, hanging downward from the waist at y =
        ' 0.
        gActiveCAD.SetLayer(-1, 102) 'MF Fly
        gActiveCAD.SetColor(-1, colUSFront)

        Dim dCrotchdepth As Double
        Dim c As Double

        ' c is the fly width, so every straight vertical edge sits at x = 0 or at x = -1.5.
        c = 1.5
        ' The fly length is crotch depth less the CF drop: gdCrotchDepth = 11 with CfDrop = 1
        ' gives 10, and the left edge stops at y = -8.
        dCrotchdepth = gdCrotchDepth - udtSetting.CfDrop

        'CF
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -c
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Closure code 9 tags the top edge with a copy count of 3 through XData.
        If udtStyle.LClosure = 9 Then
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
        End If

        'Left and right side
        dpP0.X = -c
        ' The left edge stops 2 short of the full length, and the curve below takes over from
        ' there.
        dpP0.Y = -(dCrotchdepth - 2)
        dpP1.X = -c
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Top
        dpP0.X = 0
        dpP0.Y = -dCrotchdepth
        dpP1.X = 0
        dpP1.Y = 0
        ' This edge leaves dpP0 at (0, -dCrotchdepth), and CircleMarking uses it next, marking the
        ' bottom of the CF edge where the curve ends.
        Call AddLineBP(dpP0, dpP1)

        'Crotch CurveMark
        Call CircleMarking(dpP0)

        'Bottom
        dpP0.X = -c
        dpP0.Y = -(dCrotchdepth - 2)
        dpP1.X = -1 / 4
        dpP1.Y = -(dCrotchdepth - 1 / 10)
        dpP2.X = 0
        dpP2.Y = -dCrotchdepth
        ' The three-point arc runs from the end of the left edge, through a point 1/4 in and 1/10
        ' above the bottom, to the bottom of the CF edge, closing the outline.
        Call AddArcBP(dpP0, dpP1, dpP2)
        'lengthwise marking

        dpP0.X = -c
        dpP0.Y = 0
        dpP1.X = -c
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -dCrotchdepth
        dpP1.X = 0
        dpP1.Y = -dCrotchdepth
        Call AddLineBP(dpP0, dpP1)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

        ' FlipSelected runs on layer 102 after AddSeams, so the allowance has already been added
        ' when it runs.
        Call FlipSelected(102)

        dpP0.X = -1
        dpP0.Y = -1
        gsPieceName = "Fly"
        DrawText(dpP0, 102)


        ' Boxers use a fixed offset and other styles of types 5 and PAJAMA use the side-seam
        ' length; any other type passes the text anchor (-1, -1).
        Select Case giGarmentType
            Case 5, modConstants.PAJAMA
                Select Case udtStyleText.LStyle
                    Case "Boxers"
                        dpP0.X = 9
                        dpP0.Y = 15
                    Case Else
                        dpP0.X = 6
                        dpP0.Y = gdSideseam
                End Select
        End Select

        Call SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Adds a cut-on fly to the front: from the caller's CF waist point it steps c = 1.5 toward
    ''' positive x, runs down to 1.5 above the mid-hip level, and curves back into FMidHip, all on
    ''' layer 108.
    ''' </summary>
    Friend Sub CutOnFlyFront(CfWaistPt As modStructures.Point2d, FMidHip As modStructures.Point2d)

        Dim c As Double
        c = 1.5

        gActiveCAD.SetLayer(-1, 108) 'F Fly
        gActiveCAD.SetColor(-1, colLFront)

        'SS
        dpP1.X = CfWaistPt.X + c
        ' The waist step is horizontal, starting at CfWaistPt itself.
        dpP1.Y = CfWaistPt.Y
        Call AddLineBP(CfWaistPt, dpP1)
        'SS
        dpP0.X = CfWaistPt.X + c
        dpP0.Y = CfWaistPt.Y
        ' The outer edge stops 1.5 above FMidHip: with CF waist at (0, 0) and FMidHip at (0.5, -7)
        ' it runs from (1.5, 0) to (2, -5.5).
        dpP1.X = FMidHip.X + c
        dpP1.Y = FMidHip.Y + 1.5
        Call AddLineBP(dpP0, dpP1)
        'SS
        dpP0.X = FMidHip.X + c
        dpP0.Y = FMidHip.Y + 1.5
        dpP1.X = FMidHip.X + c
        dpP1.Y = FMidHip.Y + 1
        dpP1.X = FMidHip.X + 1 / 4
        dpP1.Y = FMidHip.Y
        ' The arc receives dpP1 as last assigned, so it passes through (FMidHip.X + 1/4,
        ' FMidHip.Y) and ends on FMidHip.
        Call AddArcBP(dpP0, dpP1, FMidHip)

    End Sub

#End Region

    '************************************************************************************
    'Subroutine - Creates Elastic waistband with no extensions or seam allowances
    '************************************************************************************
    Friend Sub ElasticWaistband()

        ' X is the length drawn from x = 0 and Y the height for garment type 5; for any type other
        ' than 5 and PAJAMA neither Select matches, X stays 0, and only seams and text run.
        Dim X As Double
        Dim Y As Double

        gActiveCAD.SetLayer(-1, 135) 'Waistband Center
        gActiveCAD.SetColor(-1, colWaistband)

        'To get the extension at F of CF and B of CF
        Call WaistbandExtensions(FExtension, BExtension)
        ' LWaist 5 drops the back extension after WaistbandExtensions has set it, and FExtension
        ' keeps what that call produced.
        If udtStyle.LWaist = 5 Then BExtension = 0

        'CF of waistband
        Select Case giGarmentType
            ' Type 5 drafts only the front length, at a fixed height of 2.
            Case 5
                X = gdFWaistLength
                Y = 2
            Case PAJAMA
                Select Case udtStyle.LWaist
                    ' An elastic or casing waist drafts only F; any other waist drafts the whole
                    ' 2(F+B).
                    Case modConstants.ELASTIC, modConstants.ELASTIC_CASING
                        X = gdFWaistLength
                    Case Else
                        ' With F = 8 and B = 9 this gives X = 34 rather than 8.
                        X = (gdFWaistLength + gdBWaistLength) * 2
                End Select
        End Select

        Select Case giGarmentType
            Case 5
                dpP0.X = -X
                dpP0.Y = 0
                dpP1.X = -X
                dpP1.Y = Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                ' The CF line runs SeamAll past both edges, so it spans the allowance.
                dpP0.Y = Y + udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = -udtSetting.SeamAll
                Call DrawCF(dpP0, dpP1)

                'waistband but tline
                dpP0.X = FExtension
                ' The bottom and top edges run from FExtension out to -X, so the front overlap
                ' lies to the right of CF.
                dpP0.Y = 0
                dpP1.X = -X
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = -X
                dpP0.Y = Y
                dpP1.X = FExtension
                dpP1.Y = Y
                AddLineBP(dpP0, dpP1)

            Case PAJAMA
                Select Case udtStyle.LClosure
                    ' For PAJAMA, no closure gets zero extensions, so this is a plain rectangle X
                    ' long and two waistband widths high.
                    Case modConstants.NO_CLOSURE
                        dpP0.X = -X
                        dpP0.Y = 0
                        dpP1.X = -X
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        'tline
                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = -X
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -X
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' A back zipper marks CB at -X and adds an end edge BExtension farther out,
                    ' with no overlap at x = 0.
                    Case modConstants.BACK_ZIPPER
                        dpP0.X = -X
                        dpP0.Y = 0
                        dpP1.X = -X
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawCB(dpP0, dpP1)

                        ' With X = 8 and BExtension = 2 this end edge sits at -10.
                        dpP0.X = -(X + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -(X + BExtension)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        'tline
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = -(X + BExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(X + BExtension)
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Codes 7, 11 and 13 put FExtension on the far side, past the CB line at -X;
                    ' PAJAMA gets 2 for them, so with X = 8 the edges reach -10.
                    Case 7, 11, 13
                        dpP0.X = -X
                        dpP0.Y = 0
                        dpP1.X = -X
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call DrawCB(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        'tline
                        dpP0.X = 0
                        dpP0.Y = 0
                        ' The edges here run from x = 0, with no overlap at the CF end.
                        dpP1.X = -(X + FExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(X + FExtension)
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        'tline
                        dpP0.X = -(X + FExtension)
                        dpP0.Y = 0
                        dpP1.X = -(X + FExtension)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Front zipper and codes 8 and 9 put the overlap at the CF end, which is 2 for
                    ' a front zipper and 1.5 for 8 and 9 unless LWaist 9 overrides it.
                    Case modConstants.FRONT_ZIPPER, 8, 9
                        dpP0.X = -X
                        dpP0.Y = 0
                        dpP1.X = -X
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        Call DrawCF(dpP0, dpP1)

                        'tline
                        dpP0.X = FExtension
                        ' The extension end edge at FExtension closes the outline, with the DrawCF
                        ' line left at x = 0.
                        dpP0.Y = 0
                        dpP1.X = -X
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = -X
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)

                        'tline
                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        Call AddLineBP(dpP0, dpP1)

                End Select

        End Select

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        'Text and marking
        dpP0.X = -(X - 4)
        ' The text anchor sits 4 in from the far end at -X and 1 below the top edge.
        dpP0.Y = udtSetting.WaistbandWidth * 2 - 1
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        Select Case giGarmentType
            Case PAJAMA
                Select Case udtStyleText.LStyle
                    ' Pull On styles separate only this piece and draw no back waistband.
                    Case "Pull On"
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 5 + 2
                        Call SeparatePieces(135, dpP0)
                    Case Else
                        ' ElasticBackWaistband draws and moves layer 136 and overwrites dpP0 and
                        ' the extension fields, so the offset for layer 135 is set only after it
                        ' returns.
                        Call ElasticBackWaistband()
                        ' Here the front piece moves up by the side-seam length plus 5, 2 less
                        ' than for Pull On.
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 5
                        Call SeparatePieces(135, dpP0)
                End Select

        End Select

    End Sub

    '************************************************************************************
    'Subroutine - Creates Front Sailor waistband for Women's
    '************************************************************************************
    Friend Sub SailorWaistband(ByVal dFWaistLen As Double, ByVal dFSideWaistLen As Double)

        ' Draws two plain rectangles of equal height from the caller's lengths: a front band
        ' 2·dFWaistLen wide on layer 135 and a side band dFSideWaistLen wide on layer 101, each
        ' seamed and labelled before the layer changes.
        gActiveCAD.SetLayer(-1, 135) 'Waistband Center
        gActiveCAD.SetColor(-1, colWaistband)

        Dim dLength As Double

        'Height of waistband for Women's with two front waist darts
        dLength = udtSetting.WaistbandWidth * 2

        'Create rectangle for front waistband
        dpP0.X = -(dFWaistLen * 2)
        ' With dFWaistLen = 5 and WaistbandWidth = 1.25 the front rectangle spans x = 0 to -10 and
        ' is 2.5 high.
        dpP0.Y = 0
        dpP1.X = -(dFWaistLen * 2)
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)
        ' Only the first edge of the front rectangle is tagged with SetDoNotCopyXData; the side
        ' rectangle gets no tag.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = dLength
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(dFWaistLen * 2)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dFWaistLen * 2)
        dpP0.Y = dLength
        dpP1.X = 0
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        'NAME the layer here
        dpP0.X = -(dFWaistLen * 1.5)
        ' The label sits three quarters of the way toward the far end (1.5 of 2·dFWaistLen) and 1
        ' below the top edge.
        dpP0.Y = dLength - 1
        gsPieceName = "Front Waistband"
        DrawText(dpP0, 135)

        'Create the SIDE FRONT
        gActiveCAD.SetLayer(-1, 101)
        ' The layer switches only after AddSeams for layer 135 has run, so the front allowance is
        ' complete before the side piece is drawn over the same origin.
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = -dFSideWaistLen
        dpP0.Y = 0
        dpP1.X = -dFSideWaistLen
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dLength
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -dFSideWaistLen
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -dFSideWaistLen
        dpP0.Y = dLength
        dpP1.X = 0
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, False)

        'Name of the layer
        dpP0.X = -(dFSideWaistLen - 3)
        ' The side label sits 3 in from the far end at -dFSideWaistLen.
        dpP0.Y = dLength - 1
        gsPieceName = "Side Waistband"
        DrawText(dpP0, 101)

        'Separate the waistband layer down a bit
        dpP0.X = 2
        ' The two layers move to different x offsets at the same height, so the pieces no longer
        ' overlap at the origin.
        dpP0.Y = gdSideseam + 5
        Call SeparatePieces(135, dpP0)

        'Separating the side front to the left
        dpP0.X = -10
        dpP0.Y = gdSideseam + 5
        Call SeparatePieces(101, dpP0)


    End Sub

    '************************************************************************************
    'Subroutine - Creates Elastic backwaist band with no extensions or seam allowance
    '************************************************************************************
    Friend Sub SailorBackWaistband()

        ' Draws the back waistband on layer 136 at double WaistbandWidth height: with a back
        ' zipper it is B + BExtension wide with a CB line at -B, and otherwise a plain rectangle
        ' 2B wide.
        Dim dLength As Double

        gActiveCAD.SetLayer(-1, 136) 'Waistband Center
        gActiveCAD.SetColor(-1, colBWaistband)

        'To get extension at F of CF and B of CF
        WaistbandExtensions(FExtension, BExtension)

        'Create rectangle for back waistband
        'Height of waistband for Women's with one back waist dart
        dLength = udtSetting.WaistbandWidth * 2
        ' Only a back zipper reads BExtension; every other closure ignores the extensions just
        ' fetched.
        Select Case udtStyle.LClosure
            Case modConstants.BACK_ZIPPER
                ' For PAJAMA with a back zipper and B = 9, BExtension is 2, so the end edge sits
                ' at -11 and the CB line at -9.
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = dLength
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

                dpP0.X = -gdBWaistLength
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = dLength
                Call DrawCB(dpP0, dpP1)

                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = dLength
                dpP1.X = 0
                dpP1.Y = dLength
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = dLength
                dpP1.X = 0
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)
            Case Else
                ' Without a back zipper the rectangle doubles B, e.g. 18 wide for B = 9.
                dpP0.X = -(gdBWaistLength * 2)
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength * 2)
                dpP1.Y = dLength
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

                dpP0.X = -(gdBWaistLength * 2)
                dpP0.Y = dLength
                dpP1.X = 0
                dpP1.Y = dLength
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength * 2)
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = dLength
                dpP1.X = 0
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)
        End Select


        'Name the Waistband layer
        dpP0.X = -(gdBWaistLength - 4)
        ' The label is anchored at -(B - 4), 1 below the top edge, and is drawn before AddSeams
        ' runs.
        dpP0.Y = dLength - 1
        gsPieceName = "Back Waistband"
        DrawText(dpP0, 136)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(136, colBWaistband, False)

        'Separate the layer
        dpP0.X = -(gdBodyWidth + 2)
        ' The piece moves left by the body width plus 2 and up by the side-seam length plus 5.
        dpP0.Y = gdSideseam + 5
        Call SeparatePieces(136, dpP0)

    End Sub

    '************************************************************************************
    'Subroutine - Creates Elastic backwaist band with no extensions or seam allowance
    '************************************************************************************
    Friend Sub ElasticBackWaistband()

        ' Draws a back waistband on layer 136 at double WaistbandWidth height; ElasticWaistband
        ' calls it, and it leaves dpP0 and the extension fields changed for that caller.
        gActiveCAD.SetLayer(-1, 136) 'Waistband Center
        gActiveCAD.SetColor(-1, colBWaistband)

        ' LWaist 4 zeroes only BExtension and skips WaistbandExtensions, so FExtension keeps its
        ' earlier value.
        If udtStyle.LWaist = 4 Then
            BExtension = 0
        Else
            'To get extension at F of CF and B of CF
            Call WaistbandExtensions(FExtension, BExtension)
        End If

        Select Case udtStyle.LClosure
            Case modConstants.BACK_ZIPPER
                'WAISTBAND Length and width
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = udtSetting.WaistbandWidth * 2
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBWaistLength
                ' The CB line at -B runs SeamAll past both edges, and the real end edge lies
                ' BExtension farther out.
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = -gdBWaistLength
                dpP1.Y = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll
                Call DrawCB(dpP0, dpP1)

                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0
                dpP1.Y = udtSetting.WaistbandWidth * 2
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)
            Case Else
                ' Outside a back zipper the rectangle is B wide, and its far end line at -B is
                ' drawn only for PAJAMA; other types get the remaining three sides.
                Select Case giGarmentType
                    Case PAJAMA
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        Call AddLineBP(dpP0, dpP1)
                End Select

                dpP0.X = -gdBWaistLength
                dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0
                dpP1.Y = udtSetting.WaistbandWidth * 2
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)
        End Select


        ' The label is anchored 4 in from -B and 1 below the top edge.
        dpP0.X = -(gdBWaistLength - 4)
        dpP0.Y = udtSetting.WaistbandWidth * 2 - 1
        gsPieceName = "Waistband"
        DrawText(dpP0, 136)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(136, colBWaistband, False)

        ' Only PAJAMA gets an explicit offset; other types pass the label anchor in dpP0 to
        ' SeparatePieces.
        Select Case giGarmentType
            Case PAJAMA
                dpP0.X = -gdBodyWidth
                dpP0.Y = gdSideseam + 5
        End Select

        Call SeparatePieces(136, dpP0)
    End Sub

    '************************************************************************************
    'Subroutine - Measures F and B Extensions at F of CF and B of CF
    '************************************************************************************	
    Friend Sub WaistbandExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

        ' Sets the overlap past CF and past CB through ByRef parameters that shadow the module
        ' fields inside this sub; callers pass those same fields, so any garment type or closure
        ' not listed leaves the earlier values in place.
        Dim dButtonAddition As Double

        ' The button addition is 1/4 below a 0.75 button width and 1/2 at or above it; only
        ' garment type 4 uses it.
        If udtSetting.ButtonWidth < 0.75 Then dButtonAddition = 1 / 4
        If udtSetting.ButtonWidth >= 0.75 Then dButtonAddition = 1 / 2

        Select Case giGarmentType
            ' Garment type 1 always gets a 2 overlap past CB and none at CF.
            Case 1
                FExtension = 0
                BExtension = 2

            ' For PAJAMA the overlap follows the closure: none gives 0 and 0, back zipper gives 2
            ' past CB, and the front-type codes give an overlap at CF only.
            Case modConstants.PAJAMA
                Select Case udtStyle.LClosure
                    Case modConstants.NO_CLOSURE
                        'no front or back extension
                        FExtension = 0
                        BExtension = 0

                    ' Front zipper and codes 7, 11 and 13 give 2 at CF.
                    Case modConstants.FRONT_ZIPPER, 7, 11, 13
                        'front extension
                        FExtension = 2
                        BExtension = 0

                    Case modConstants.BACK_ZIPPER
                        'back extension
                        FExtension = 0
                        BExtension = 2

                    ' Codes 8 and 9 give a smaller 1.5 at CF.
                    Case 8, 9
                        FExtension = 1.5
                        BExtension = 0

                End Select
            Case 4
                ' The overlap is half the button width plus the addition: 0.625 gives 0.3125 +
                ' 0.25 = 0.5625, and 1 gives 0.5 + 0.5 = 1.
                FExtension = (udtSetting.ButtonWidth / 2) + dButtonAddition 'allowing for button radius
                BExtension = 0
        End Select

        ' LWaist 9 overrides the garment-type result on both sides with three times FDartPosition,
        ' e.g. 0.5 gives 1.5 each.
        Select Case udtStyle.LWaist
            Case 9
                FExtension = udtSetting.FDartPosition * 3
                BExtension = udtSetting.FDartPosition * 3
        End Select
    End Sub

    '************************************************************************************
    'Subroutine - Creates a straight waistband for a Jean Jacket
    '************************************************************************************
    Friend Sub JeansJacketWaistband()

        ' Draws a rectangle two waistband widths high whose two ends both run FExtension past the
        ' 2(F+B) length; the extension values come from GetExtensions.
        gActiveCAD.SetLayer(-1, 135) 'Waistband Center
        gActiveCAD.SetColor(-1, colWaistband)

        'To get extension at F of CF and B of CF
        Call GetExtensions(FExtension, BExtension)

        ' Upper closure codes 1 and 2 mark CF at both x = 0 and -2(F+B), each with a label 1/8
        ' above the bottom.
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            'CF Line and marking
            dpP0.X = 0
            dpP0.Y = udtSetting.WaistbandWidth * 2
            dpP1.X = 0
            dpP1.Y = 0
            Call DrawCF(dpP0, dpP1)
            dpP0.X = -1 / 8
            dpP0.Y = 1 / 8
            Call DrawCFText(dpP0)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP1.Y = udtSetting.WaistbandWidth * 2
            Call DrawCF(dpP0, dpP1)
            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 1 / 8
            Call DrawCFText(dpP0)
        End If

        'Top
        dpP0.X = FExtension
        dpP0.Y = 0
        ' The top spans FExtension to -(2(F+B) + FExtension): with F = 8, B = 9 and FExtension = 1
        ' that is 1 to -35.
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Only this first edge is tagged with SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        'Back CB
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = udtSetting.WaistbandWidth * 2
        Call AddLineBP(dpP0, dpP1)

        'Left Side
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = 0 + FExtension
        dpP1.Y = udtSetting.WaistbandWidth * 2
        Call AddLineBP(dpP0, dpP1)

        'Right Side
        dpP0.X = FExtension
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Mark the front waist portion to it's length
        'F waist - CF to SS
        dpP0.X = -gdFWaistLength
        ' F is notched in from each end, e.g. at -8 and -26 for F = 8 and B = 9, and the side seam
        ' is notched across the full height.
        dpP0.Y = 0
        dpP1.X = -gdFWaistLength
        dpP1.Y = 1 / 4
        Call DrawNotch(dpP0, dpP1)

        'B waist - CB to SS
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP1.Y = 1 / 4
        Call DrawNotch(dpP0, dpP1)

        'SS notch
        dpP0.X = -(gdFWaistLength + gdBWaistLength)
        dpP0.Y = 0
        dpP1.X = -(gdFWaistLength + gdBWaistLength)
        dpP1.Y = udtSetting.WaistbandWidth * 2
        Call DrawNotch(dpP0, dpP1)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        dpP0.X = -4
        dpP0.Y = udtSetting.WaistbandWidth
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        dpP0.X = 0
        ' The piece always moves down by the finished length plus 8, with no garment-type check.
        dpP0.Y = -(8 + udtSetting.FinLength)
        SeparatePieces(135, dpP0)

    End Sub

    '************************************************************************************
    'Subroutine - Creates a straight peplum waistband
    '************************************************************************************
    Friend Sub PeplumWaistband()

        ' Uses the same outline as JeansJacketWaistband but is two BeltWidth high instead of two
        ' waistband widths.
        gActiveCAD.SetLayer(-1, 135) 'Waistband Center
        gActiveCAD.SetColor(-1, colWaistband)

        'To get extension at F of CF and B of CF
        Call GetExtensions(FExtension, BExtension)

        ' Upper closure 12 drops the overlap, so the ends sit exactly at x = 0 and -2(F+B).
        If udtStyle.UClosure = 12 Then FExtension = 0

        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            'CF Line and marking
            dpP0.X = 0
            ' The CF lines, edges, side notch and label all scale with BeltWidth.
            dpP0.Y = udtSetting.BeltWidth * 2
            dpP1.X = 0
            dpP1.Y = 0
            Call DrawCF(dpP0, dpP1)
            dpP0.X = -1 / 8
            dpP0.Y = 1 / 8
            Call DrawCFText(dpP0)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP1.Y = udtSetting.BeltWidth * 2
            Call DrawCF(dpP0, dpP1)
            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 1 / 8
            Call DrawCFText(dpP0)
        End If

        'Top
        dpP0.X = FExtension
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        'Back CB
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = udtSetting.BeltWidth * 2
        Call AddLineBP(dpP0, dpP1)

        'Left Side
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = udtSetting.BeltWidth * 2
        dpP1.X = 0 + FExtension
        dpP1.Y = udtSetting.BeltWidth * 2
        Call AddLineBP(dpP0, dpP1)

        'Right Side
        dpP0.X = FExtension
        dpP0.Y = udtSetting.BeltWidth * 2
        dpP1.X = FExtension
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Mark the front waist portion to it's length
        'F waist - CF to SS
        dpP0.X = -gdFWaistLength
        dpP0.Y = 0
        dpP1.X = -gdFWaistLength
        dpP1.Y = 1 / 4
        Call DrawNotch(dpP0, dpP1)

        'B waist - CB to SS
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP1.Y = 1 / 4
        Call DrawNotch(dpP0, dpP1)

        'SS notch
        dpP0.X = -(gdFWaistLength + gdBWaistLength)
        dpP0.Y = 0
        dpP1.X = -(gdFWaistLength + gdBWaistLength)
        dpP1.Y = udtSetting.BeltWidth * 2
        Call DrawNotch(dpP0, dpP1)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        dpP0.X = -4
        ' The label sits at one BeltWidth, the mid-height of this band.
        dpP0.Y = udtSetting.BeltWidth
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        dpP0.X = 0
        ' The piece moves down by the finished length plus 3, 5 less than the jacket band.
        dpP0.Y = -(3 + udtSetting.FinLength)
        SeparatePieces(135, dpP0)

    End Sub


#Region " Knit Underwear Waistband "

    '*********************************************************************************************
    'Subroutine - Stretch Yoke Front
    '*********************************************************************************************
    Friend Sub StretchYokeFront()

        ' Drafts half a stretch yoke, F + B long and two FYokeDepth high, with the far end marked
        ' as the fold line.
        Dim dLength As Double

        gActiveCAD.SetLayer(-1, 135) 'Waistband (Construction)
        gActiveCAD.SetColor(-1, colWaistband)

        ' With F = 8 and B = 9 the half yoke is 17 wide, and its edge at -17 carries the
        ' mirror-line tag and the place-on-fold text.
        dLength = gdFWaistLength + gdBWaistLength
        'Waistband Marking at CF
        FExtension = 0

        'Rectangle
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -dLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -dLength
        ' The fold line runs SeamAll past both edges, so it spans the allowance added later.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -dLength
        dpP1.Y = udtSetting.FYokeDepth * 2 + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Last picks up the DrawCF line just added, and it is tagged as a mirror line.
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)


        dpP0.X = -(dLength - 1 / 4)
        ' The place-on-fold text sits 1/4 inside the fold at mid-height, turned by gdRAngle.
        dpP0.Y = udtSetting.FYokeDepth
        Call DrawPlaceOnFoldText(dpP0, gdRAngle)

        dpP0.X = -dLength
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = udtSetting.FYokeDepth * 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength - 4)
        dpP0.Y = udtSetting.FYokeDepth * 2 - 1
        gsPieceName = "Stretch Yoke"
        DrawText(dpP0, 135)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        ' Only PAJAMA moves the yoke; for other types it stays where it was drawn.
        Select Case giGarmentType
            Case modConstants.PAJAMA
                dpP0.X = 0
                dpP0.Y = gdSideseam + 5
                Call SeparatePieces(135, dpP0)

        End Select

    End Sub

    '*********************************************************************************************
    'Subroutine - Stretch Yoke Back
    '*********************************************************************************************
    Friend Sub StretchYokeBack()

        ' Draws a B-wide rectangle on layer 136 whose height is twice the front yoke depth
        ' setting.
        gActiveCAD.SetLayer(-1, 136) 'Waistband 
        gActiveCAD.SetColor(-1, colBWaistband)

        'mark B waist at CB and SS
        'CB
        dpP0.X = 0
        ' The edge at x = 0 and the one at -B are the CB and side-seam lines named in the
        ' comments.
        dpP0.Y = 0
        dpP1.X = -gdBWaistLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        'SS
        dpP0.X = -gdBWaistLength
        dpP0.Y = 0
        dpP1.X = -gdBWaistLength
        dpP1.Y = udtSetting.FYokeDepth * 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBWaistLength
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = udtSetting.FYokeDepth * 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBWaistLength - 4)
        dpP0.Y = udtSetting.FYokeDepth * 2 - 1
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 136)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(136, colBWaistband, False)

        Select Case giGarmentType
            Case modConstants.PAJAMA
                ' PAJAMA moves the piece left by a quarter of the hip plus the yoke height, e.g.
                ' HipCir 40 and FYokeDepth 2 give -14.
                dpP0.X = -((udtMeas.HipCir / 4) + (udtSetting.FYokeDepth * 2))
                dpP0.Y = gdSideseam + 5
        End Select

        ' SeparatePieces runs for every type, so non-PAJAMA types pass the label anchor in dpP0.
        Call SeparatePieces(136, dpP0)

    End Sub

#End Region

    '*********************************************************************************************
    'Subroutine - Creates belt loops. The height of the waistband and the measurement of the piece
    '*********************************************************************************************
    Friend Sub BeltLoops()

        ' Draws one strip on layer 143 that is cut into seven belt loops, with positive x toward
        ' the right from the origin.
        Dim dLength As Double
        Dim dWidth As Double
        Dim dAddition As Double

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' The strip height is 1 plus allowance on both long edges, e.g. 2 for SeamAll = 0.5.
        dLength = 1 + udtSetting.SeamAll * 2
        dAddition = 1 / 2
        ' Each loop's length is the waistband width plus 1/2 plus allowance at both ends: 1.5 +
        ' 0.5 + 1 = 3 for WaistbandWidth 1.5 and SeamAll 0.5.
        dAddition = udtSetting.WaistbandWidth + dAddition + udtSetting.SeamAll * 2

        ' Seven loops laid end to end give the strip width, 21 in that example.
        dWidth = dAddition * 7

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only the first edge of the strip is tagged with SetDoNotCopyXData.
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = dLength
        Call AddLineBP(dpP0, dpP1)

        Dim dTopMarkings As Double 'Topside marking
        Dim dIncrease As Double

        'Topside
        dTopMarkings = dWidth / 7
        dIncrease = dTopMarkings
        Dim iPtr As Integer
        ' Six markings at multiples of dWidth/7 split the strip into seven equal loops; with
        ' dWidth = 21 they fall at x = 3, 6, 9, 12, 15 and 18, never on the strip ends.
        For iPtr = 0 To 5
            dpP0.X = dIncrease
            dpP0.Y = dLength
            dpP1.X = dIncrease
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            dIncrease = dIncrease + dTopMarkings
        Next iPtr

        dpP0.X = 1
        dpP0.Y = dLength * 0.6
        gsPieceName = "Belt Loops"
        DrawText(dpP0, 143)

        ' Dojo Pants use a fixed offset above the side seam, while other styles scale the offset
        ' by waistband width; other garment types pass the label anchor.
        Select Case giGarmentType
            Case 5, modConstants.PAJAMA
                Select Case udtStyleText.LStyle
                    Case "Dojo Pants"
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = gdSideseam + 8
                    Case Else
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = gdSideseam + udtSetting.WaistbandWidth * 5
                End Select
        End Select

        Call SeparatePieces(143, dpP0)

    End Sub


    '************************************************************************************
    'Subroutine - Creates a straight waistband
    '************************************************************************************
    Friend Sub RibbingWaistband()

        ' Draws a plain rectangle two waistband widths high whose length reduces the back half.
        gActiveCAD.SetLayer(-1, 135) 'Waistband (Construction)
        gActiveCAD.SetColor(-1, colWaistband)

        Dim dLength As Double

        ' The back length counts at 80 percent: F = 8 and B = 9 give (8 + 7.2)·2 = 30.4 rather
        ' than 34.
        dLength = (gdFWaistLength + gdBWaistLength * 0.8) * 2

        'Create rectangle for front waistband
        dpP0.X = -dLength
        dpP0.Y = 0
        dpP1.X = -dLength
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)
        ' Only the first edge is tagged with SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -dLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dLength
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = 0
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        'Add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        dpP0.X = -(dLength - 4)
        dpP0.Y = udtSetting.WaistbandWidth * 2 - 1
        gsPieceName = "Ribbing Waistband"
        DrawText(dpP0, 135)

        'Separate the waistband layer down a bit
        Select Case giGarmentType
            Case 5, modConstants.PAJAMA

                dpP0.X = 0
                ' Types 5 and PAJAMA move up by the side-seam length plus twice the waistband
                ' width.
                dpP0.Y = gdSideseam + udtSetting.WaistbandWidth * 2
        End Select

        ' Other garment types pass the label anchor in dpP0 as the offset.
        Call SeparatePieces(135, dpP0)

    End Sub


    '************************************************************************************
    'Subroutine - Creates Contoured Waistband with Vee at F of CF and B of CB
    '************************************************************************************
    Friend Sub ContouredWaistband()

        ' dpStart, dpMid and dpEnd define the lower curved edge, and P0, P1 and P2 define the
        ' upper one; the branch below must set P0 and P1 before the upper arc is drawn.
        Dim dpStart, dpEnd, dpMid As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 135) 'Waistband Center
        gActiveCAD.SetColor(-1, colWaistband)

        'To get the extension at F of CF and B of CF
        WaistbandExtensions(FExtension, BExtension)

        'Contoured waistband with vee at F of CF and B of CF
        If udtSetting.CfDrop > 0 And udtSetting.CbDrop > 0 And udtSetting.SsDrop > 0 Then
            ' When CF, CB and side drops are all positive, the ends sit at y = 1 above the
            ' side-seam point at y = 0; otherwise they sit at y = -1 below it, bending the arc the
            ' other way.
            dpStart.X = FExtension
            dpStart.Y = 1
            dpMid.X = -(gdFWaistLength + gdBWaistLength)
            dpMid.Y = 0
            ' The far end sits BExtension past -2(F+B), e.g. -36 for F = 8, B = 9 and BExtension =
            ' 2.
            dpEnd.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
            dpEnd.Y = 1

            Call AddArcBP(dpStart, dpMid, dpEnd)

            'construct a line
            LocatePtArc(dpStart, dpMid, dpEnd, udtSetting.WaistbandWidth, P0)
            ' LocatePtArc is given the arc and WaistbandWidth from dpStart, and LinePt then works
            ' from dpStart through that point with the same width and -gdRAngle; P0 becomes the
            ' inner end of the front end line.
            LinePt(dpStart, P0, udtSetting.WaistbandWidth, -gdRAngle, P0)
            Call AddLineBP(dpStart, P0)

            'construct a line
            LocatePtArc(dpEnd, dpMid, dpStart, udtSetting.WaistbandWidth, P1)
            ' The back end repeats this from dpEnd with +gdRAngle, the opposite turn, because it
            ' lies at the other end of the arc.
            LinePt(dpEnd, P1, udtSetting.WaistbandWidth, gdRAngle, P1)
            Call AddLineBP(dpEnd, P1)

        Else
            'make a double arc starting at F of CF
            dpStart.X = FExtension
            dpStart.Y = -1
            dpMid.X = -(gdFWaistLength + gdBWaistLength)
            dpMid.Y = 0
            dpEnd.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
            dpEnd.Y = -1
            Call AddArcBP(dpStart, dpMid, dpEnd)

            'construct a line
            LocatePtArc(dpStart, dpMid, dpEnd, udtSetting.WaistbandWidth, P0)
            LinePt(dpStart, P0, udtSetting.WaistbandWidth, -gdRAngle, P0)
            Call AddLineBP(dpStart, P0)

            'construct a line
            LocatePtArc(dpEnd, dpMid, dpStart, udtSetting.WaistbandWidth, P1)
            LinePt(dpEnd, P1, udtSetting.WaistbandWidth, gdRAngle, P1)
            Call AddLineBP(dpEnd, P1)
        End If

        P2.X = dpMid.X
        ' The upper arc passes WaistbandWidth above the side-seam point, so the band is one width
        ' high at the side seam.
        P2.Y = udtSetting.WaistbandWidth

        ' Only the upper arc is tagged with SetDoNotCopyXData.
        Call AddArcBP(P0, P2, P1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        ' The closure is matched by display text, and text not listed adds no notches or CF/CB
        ' marks.
        Select Case udtStyleText.LClosure
            Case "No Closure"
                'add outer and inner
                LocatePtArc(dpStart, dpMid, dpEnd, gdFWaistLength + FExtension, dpP0)
                ' Distances from dpStart add FExtension because the arc starts FExtension past CF;
                ' in this case the back distance from dpEnd adds no BExtension.
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                LocatePtArc(dpEnd, dpMid, dpStart, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'F waist - SS to CB
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                Call DrawNotch(dpP0, dpP1)
            Case "Button Front", "Wrap Front"
                'add outer and inner
                LocatePtArc(dpStart, dpMid, dpEnd, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                ' Button and wrap fronts add BExtension to the back distance as well.
                LocatePtArc(dpEnd, dpMid, dpStart, gdBWaistLength + BExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'F waist - SS to CB
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                Call DrawNotch(dpP0, dpP1)


                'mark C/F at F of CF
                LocatePtArc(dpStart, dpMid, dpEnd, FExtension, dpStart)
                ' dpStart is overwritten with the CF point found FExtension along the arc, so
                ' every notch that needs the original arc start has to come before this; the CF
                ' line then rises 1 from it.
                dpP1.X = dpStart.X
                dpP1.Y = dpStart.Y + 1
                Call DrawCF(dpStart, dpP1)
                dpP0.X = dpStart.X
                dpP0.Y = dpStart.Y + 1 / 2
                Call DrawCFText(dpP0)

                'mark C/B at B of CB
                LocatePtArc(dpEnd, dpMid, dpStart, BExtension, dpEnd)
                ' dpEnd is overwritten the same way with the CB point, BExtension in from the far
                ' end, and the CB line rises 1 from it.
                dpP1.X = dpEnd.X
                dpP1.Y = dpEnd.Y + 1
                Call DrawCB(dpEnd, dpP1)
                dpP0.X = dpEnd.X
                dpP0.Y = dpEnd.Y + 1 / 2
                Call DrawCFText(dpP0)
            Case "Front Zipper", "Zipper Fly", "Button Fly"
                'add outer and inner
                LocatePtArc(dpStart, dpMid, dpEnd, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                LocatePtArc(dpEnd, dpMid, dpStart, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)


                'F waist - SS to CB
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                Call DrawNotch(dpP0, dpP1)

                'mark C/F at F of CF
                LocatePtArc(dpStart, dpMid, dpEnd, FExtension, dpStart)
                dpP1.X = dpStart.X
                dpP1.Y = dpStart.Y + 1
                Call DrawCF(dpStart, dpP1)
                dpP0.X = dpStart.X
                dpP0.Y = dpStart.Y + 1 / 2
                Call DrawCFText(dpP0)

            Case "Back Zipper"
                ' A back zipper has its front distance without FExtension and its back distance
                ' with BExtension.
                LocatePtArc(dpStart, dpMid, dpEnd, gdFWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                LocatePtArc(dpEnd, dpMid, dpStart, gdBWaistLength + BExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'SS - notch
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                Call DrawNotch(dpP0, dpP1)

                'mark C/B at B of CB
                LocatePtArc(dpEnd, dpMid, dpStart, BExtension, dpEnd)
                dpP1.X = dpEnd.X
                dpP1.Y = dpEnd.Y + 1
                Call DrawCB(dpEnd, dpP1)
                dpP0.X = dpEnd.X
                dpP0.Y = dpEnd.Y + 1 / 2
                Call DrawCBText(dpP0)

            Case "Side Zipper"
                ' A side zipper measures B plus FExtension from the front end and F from the back
                ' end.
                LocatePtArc(dpStart, dpMid, dpEnd, gdBWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                LocatePtArc(dpEnd, dpMid, dpStart, gdFWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 1 / 4
                Call DrawNotch(dpP0, dpP1)

                'SS notch
                dpP1.X = dpMid.X
                ' The side-seam notch rises the full WaistbandWidth from dpMid, which no closure
                ' branch overwrites.
                dpP1.Y = udtSetting.WaistbandWidth
                Call DrawNotch(dpMid, dpP1)

                'mark C/F at F of CF
                LocatePtArc(dpStart, dpMid, dpEnd, FExtension, dpStart)
                dpP1.X = dpStart.X
                dpP1.Y = dpStart.Y + 1
                Call DrawCF(dpStart, dpP1)
                dpP0.X = dpStart.X
                dpP0.Y = dpStart.Y + 1 / 2

                gsPieceName = "Sideseam"
                ' The angled label uses gsPieceName "Sideseam", which is replaced by "Waistband"
                ' before the next DrawText.
                DrawTextToAngle(dpP0, gdRAngle)

        End Select

        'Seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, False)

        'Note
        dpP0.X = dpMid.X + 1 / 2
        ' The text anchor uses dpMid, so the overwrites of dpStart and dpEnd do not move it.
        dpP0.Y = udtSetting.WaistbandWidth - 1 / 4
        gsPieceName = "Waistband"
        Call DrawText(dpP0, 135)

        ' PAJAMA moves up and type 4 moves down; other types pass the text anchor in dpP0.
        Select Case giGarmentType
            Case modConstants.PAJAMA
                dpP0.X = 0
                dpP0.Y = gdSideseam + 5
            Case 4
                dpP0.X = 0
                dpP0.Y = -(udtSetting.FinLength + 6)
        End Select

        Call SeparatePieces(135, dpP0)

        ' Belt loops come only after this band has been seamed, labelled and moved.
        If udtStyle.BeltLoops = True Then Call BeltLoops()

    End Sub

End Module
