''' <summary>
''' Draws the centre-back edge of a back pattern piece, either as a fixed layout of lines or through
''' one of four closure subs picked by the closure code. DrawCenterBack and DrawAlternateCenterBack
''' set the layer and colour, place the centre-back hem point on x = -gdBodyWidth, and then call
''' DrawBackNoClosure, DrawBackZipperClosure, DrawBackPlacketClosure or DrawBackOverlapClosure for
''' closure codes 0 to 4. The closure subs add the edge lines, dart legs, labels and seam-allowance
''' corners, and some of them write shared globals such as gdFinCBLength and gdBStartButton. The
''' module-level points are working coordinates that these subs overwrite before each drawing call.
''' </summary>
Module modNecklineClosuresBack
    ''' <summary>
    ''' Working points shared by every sub here; each draw sets the coordinates it needs just before
    ''' passing them on.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d
    ''' <summary>
    ''' Midpoint of the two back-dart points, used as the starting point for relocating the shoulder
    ''' dart apex.
    ''' </summary>
    Private dpMidDart As Point2d
    ''' <summary>
    ''' Results of the point-location helpers in the overlap and zipper subs.
    ''' </summary>
    Private P1 As Point2d, P0 As Point2d, P2 As Point2d

    ''' <summary>
    ''' Computes the hem point and records gdCBLength, then either draws the CbBackStyle 2 layout
    ''' directly or hands off to the closure sub that matches BClosure.
    ''' </summary>
    Friend Sub DrawCenterBack(BackFinLength As Double, HemAllowance As Double, BExtension As Double,
                              iLayerNum As Integer, LayerColor As Color)

        Dim Tmp1 As Point2d, CBNeckPoint As Point2d, CBHem As Point2d

        ' The caller's layer stays active on return unless the seam-allowance branch below resets
        ' it to layer 100.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(CBNeckPoint)
        ' With HemShape 4 the passed allowance is replaced by HemWidth for everything below,
        ' including the closure subs.
        If udtStyle.HemShape = 4 Then HemAllowance = udtSetting.HemWidth
        ' The hem point lies on the centre-back line; for example, a body width of 10 and a
        ' finished length of 20 give (-10, 20).
        CBHem.X = -gdBodyWidth
        CBHem.Y = BackFinLength
        ' Measured before any branch, so gdCBLength is the full neck-to-hem length whatever layout
        ' follows.
        gdCBLength = LINELENGTH(CBNeckPoint, CBHem)
        If udtStyle.CbBackStyle = 2 Then
            Select Case udtStyle.BDarts
                Case 4
                    AddLineBP(gdpCbNeck, gdpRightBackDt)
                    dpP0.X = CBNeckPoint.X
                    ' The point lies 55% of the way from the shoulder Y toward Cb/2 and is then
                    ' shifted by Armdrop; with shoulder Y 2, Cb 16 and Armdrop 1: 2 - (2 - 8) *
                    ' 0.55 - 1 = 4.3.
                    dpP0.Y = (gdpBShldPt.Y - ((gdpBShldPt.Y - (udtMeas.Cb / 2)) * 0.55)) - udtSetting.Armdrop
                    AddLineBP(dpP0, gdpLeftBackDt)
                    LocateMid(gdpRightBackDt, gdpLeftBackDt, Tmp1)
                    ' Locate writes its result back into gdpBShoulderDtPt, so the apex moves
                    ' before both dart legs are drawn to it.
                    Locate(Tmp1, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                    DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                    DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                    dpP0.X = CBNeckPoint.X
                    dpP0.Y = (gdpBShldPt.Y - ((gdpBShldPt.Y - (udtMeas.Cb / 2)) * 0.55)) - udtSetting.Armdrop
                    ' The meeting point sits 0.5 in from the centre-back line at y = 0, e.g. x =
                    ' -9.5 for a body width of 10.
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    AddLineBP(CBNeckPoint, dpP1)
                Case Else
                    ' Neck and hem both join the point 0.5 inside centre back at y = 0, and the
                    ' label goes 0.125 in and one unit up from the neck.
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = 0
                    AddLineBP(CBNeckPoint, dpP1)
                    AddLineBP(CBHem, dpP1)
                    dpP0.X = CBNeckPoint.X + 0.125
                    dpP0.Y = CBNeckPoint.Y - 1
                    DrawCBText(dpP0)
            End Select

            ' Draws an L-shaped seam corner; with hem (-10, 20), SeamAll 0.5 and allowance 1.5 it
            ' runs (-10.5, 20) to (-10.5, 18.5), then across to (-10, 18.5).
            If udtSetting.SeamAll > 0 Then
                dpP0.X = CBHem.X - udtSetting.SeamAll
                dpP0.Y = CBHem.Y
                dpP1.X = CBHem.X - udtSetting.SeamAll
                dpP1.Y = CBHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = CBHem.X
                dpP0.Y = CBHem.Y - HemAllowance
                dpP1.X = CBHem.X - udtSetting.SeamAll
                dpP1.Y = CBHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                gActiveCAD.SetLayer(-1, 100)   'Standard Default Layer colour
                gActiveCAD.SetColor(-1, colUFront)
            End If
        Else
            ' Seated figures get centre-back darts first; closure codes outside 0 to 4 draw no
            ' centre-back edge at all.
            If udtMeas.SeatedFigure Then DrawCenterBackDarts(CBNeckPoint)
            Select Case udtStyle.BClosure
                Case 0 : DrawBackNoClosure(CBNeckPoint, CBHem, HemAllowance)
                Case 1, 2 : DrawBackZipperClosure(CBNeckPoint, CBHem, HemAllowance)
                Case 3 : DrawBackPlacketClosure(BExtension, CBNeckPoint, CBHem, HemAllowance)
                Case 4 : DrawBackOverlapClosure(BExtension, CBNeckPoint, CBHem, HemAllowance)
            End Select
            ' The box pleat is left out for component flag 2.
            If udtStyle.CbBoxPleat And giComponentFlag <> 2 Then DrawCenterBackBoxPleat(CBNeckPoint, CBHem, HemAllowance)
        End If
 
    End Sub


    ''' <summary>
    ''' Draws a centre-back edge with no opening, choosing between a shortened line, a single line,
    ''' the split dart layout, or a line with labels and seam corners.
    ''' </summary>
    Friend Sub DrawBackNoClosure(CbNeckPt As Point2d, CbHem As Point2d, HemAllowance As Double)
        Dim bNoClosure As Boolean = True
        If giComponentFlag = 2 Then
            ' For component flag 2 the line is pulled in by SeamAll at both ends, e.g. hem Y 20
            ' becomes 19.5 and neck Y 1 becomes 1.5, and then the sub returns.
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            dpP1.X = CbNeckPt.X
            dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
            dpP0.X = CbNeckPt.X + 0.125
            dpP0.Y = CbNeckPt.Y - 1
            DrawCBText(dpP0)
            Exit Sub
        End If
        If giGarmentType = 5 Then 'tailed shirt
            ' Leotards with leg style 4 and every non-leotard style get a plain line; other
            ' leotards get the DrawCB line.
            Select Case udtStyleText.UStyle
                Case "Leotard"
                    Select Case udtStyle.LeotardLegStyle
                        Case 4
                            AddLineBP(CbNeckPt, CbHem)
                        Case Else
                            DrawCB(CbNeckPt, CbHem)
                    End Select
                Case Else
                    AddLineBP(CbNeckPt, CbHem)
            End Select
        Else
            Select Case udtStyle.BDarts
                Case 4
                    ' The centre back is split into a neck-to-right-dart segment and a
                    ' hem-to-left-dart segment, with the dart legs meeting at the relocated
                    ' shoulder apex.
                    AddLineBP(gdpCbNeck, gdpRightBackDt)
                    AddLineBP(CbHem, gdpLeftBackDt)
                    LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                    Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                    DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                    DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                    If giComponentFlag <> 2 Then TrueBackShoulderDart()
                    ' Same seam corner as in DrawCenterBack, drawn from the outer vertical inward.
                    If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case Else
                    ' bNoClosure is always True, so its case matches when BKickPleat is True, and
                    ' a kick-pleat back gets a plain line instead of DrawCB.
                    Select Case udtStyle.BKickPleat
                        Case False
                            Select Case udtStyle.UClosure
                                ' UClosure 12 on garment type 3 uses a plain line; every other
                                ' combination uses DrawCB.
                                Case 12
                                    If giGarmentType = 3 Then
                                        AddLineBP(CbNeckPt, CbHem)
                                    Else
                                        DrawCB(CbNeckPt, CbHem)
                                    End If
                                Case Else
                                    DrawCB(CbNeckPt, CbHem)
                            End Select
                        Case bNoClosure
                            AddLineBP(CbNeckPt, CbHem)
                    End Select
                    ' The label sits 0.125 inside centre back and one unit up from the neck Y.
                    dpP0.X = -(gdBodyWidth - 0.125)
                    dpP0.Y = CbNeckPt.Y - 1
                    DrawCBText(dpP0)
                    ' The fold note appears only without a kick pleat, and not for UClosure 12 on
                    ' garment type 3 or for box-pleated backs under other closures.
                    If Not udtStyle.BKickPleat Then
                        Select Case udtStyle.UClosure
                            Case 12
                                If giGarmentType <> 3 Then
                                    dpP0.X = -(gdBodyWidth - 0.25)
                                    dpP0.Y = CbHem.Y + 1
                                    DrawPlaceOnFoldText(dpP0, gdRAngle)
                                End If
                            Case Else
                                If Not udtStyle.CbBoxPleat Then
                                    dpP0.X = -(gdBodyWidth - 0.25)
                                    dpP0.Y = CbHem.Y + 1
                                    DrawPlaceOnFoldText(dpP0, gdRAngle)
                                End If
                        End Select
                    End If
                    ' Seam additions are skipped for garment type 1 and when SeamAll is 0.
                    If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                        If giGarmentType <> 5 Then
                            ' A short DrawCB segment runs from the neck to SeamAll past the neck Y
                            ' at the hem's X; it is omitted for type 5, box pleats, kick pleats
                            ' and HemShape 2.
                            If Not udtStyle.CbBoxPleat And Not udtStyle.BKickPleat And udtStyle.HemShape <> 2 Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                                DrawCB(CbNeckPt, dpP1)
                            End If
                        End If
                        ' With no hemline treatment, shapes 1, 3 and 4 extend the edge by the hem
                        ' allowance (e.g. 1.5) and other shapes by SeamAll (e.g. 0.5); any other
                        ' treatment extends it by SeamAll as a hemline seam.
                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                If udtStyle.CbBoxPleat = False Then
                                    Select Case udtStyle.HemShape
                                        Case 1, 3, 4
                                            If Not udtStyle.BKickPleat And giGarmentType <> 5 Then
                                                dpP1.X = CbHem.X
                                                dpP1.Y = CbHem.Y - HemAllowance
                                                DrawCB(CbHem, dpP1)
                                            End If
                                        Case Else
                                            dpP1.X = CbHem.X
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawCB(CbHem, dpP1)
                                    End Select
                                End If
                            Case Else
                                If udtStyle.CbBoxPleat = False Then
                                    dpP1.X = CbHem.X
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawHemlineSeam(CbHem, dpP1)
                                End If
                        End Select
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws the centre back plus a rectangular extension outside it, and stores the finished
    ''' centre-back length and the neck Y as the button start.
    ''' </summary>
    Friend Sub DrawBackPlacketClosure(BExtension As Double, CbNeckPt As Point2d, CbHem As Point2d, HemAllowance As Double)
        DrawCB(CbNeckPt, CbHem)
        gdFinCBLength = LINELENGTH(CbNeckPt, CbHem)
        gdBStartButton = CbNeckPt.Y
        ' The extension's outer edge is at -(gdBodyWidth + BExtension), e.g. -11 for width 10 and
        ' extension 1, spanning neck Y to hem Y.
        dpP0.X = -(gdBodyWidth + BExtension)
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbHem.Y
        AddLineBP(dpP0, dpP1)
        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbNeckPt.Y
        AddLineBP(CbNeckPt, dpP1)
        dpP1.X = -(gdBodyWidth + BExtension)
        dpP1.Y = CbHem.Y
        ' Uses the numeric HemlineTreatment field, unlike the text field tested below; treated
        ' hems and component flag 2 get a plain bottom edge instead of a hemline.
        If udtStyle.HemlineTreatment > 0 Or giComponentFlag = 2 Then
            AddLineBP(CbHem, dpP1)
        Else
            DrawHemline(CbHem, dpP1)
        End If
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = CbNeckPt.Y - 1
        DrawCBText(dpP0)
        ' The seam corner wraps the extension, e.g. at x = -(10 + 1 + 0.5) = -11.5; HemShape 2
        ' uses SeamAll as the allowance.
        If udtSetting.SeamAll > 0 And giComponentFlag <> 2 Then
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = CbHem.Y
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws a centre-back edge for closure codes 1 and 2, with special shapes for garment type 1
    ''' and the same split dart layout as the no-closure edge.
    ''' </summary>
    Friend Sub DrawBackZipperClosure(CbNeckPt As Point2d, CbHem As Point2d, HemAllowance As Double)
        ' Garment type 1 is handled entirely here and returns; type-1 styles other than the two
        ' named draw nothing.
        If giGarmentType = 1 Then
            Select Case udtStyleText.UStyle
                Case "Fitting Shirt"
                    AddLineBP(CbNeckPt, CbHem)
                    If udtSetting.SeamAll > 0 Then
                        ' Draws a SeamAll-wide strip beside the centre back: a parallel edge from
                        ' hem to neck level, closed across the top and bottom.
                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbNeckPt.Y
                        DrawCB(dpP0, dpP1)
                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbNeckPt.Y
                        DrawCB(dpP0, CbNeckPt)
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y
                        DrawCB(CbHem, dpP1)
                    End If
                Case "Fitting Leotard"
                    ' Vertical line at the neck's X from the neck down to hem level.
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = CbHem.Y
                    AddLineBP(dpP0, CbNeckPt)
            End Select
            Exit Sub
        End If
        ' For component flag 2 only the plain edge is drawn.
        If giComponentFlag = 2 Then
            AddLineBP(CbNeckPt, CbHem)
            Exit Sub
        End If
        Select Case udtStyle.BDarts    'back darts
            Case 4
                AddLineBP(gdpCbNeck, gdpRightBackDt)
                AddLineBP(CbHem, gdpLeftBackDt)
                LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                If giComponentFlag <> 2 Then TrueBackShoulderDart()
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Case Else
                AddLineBP(CbNeckPt, CbHem) 'centre back zip
                ' Closure code 2 adds a circle marking Cb/2 along the centre back from the neck,
                ' e.g. 8 units for Cb 16.
                If udtStyle.BClosure = 2 Then
                    Locate(CbNeckPt, CbHem, udtMeas.Cb / 2, P0)
                    CircleMarking(P0)
                End If
                If giGarmentType = 1 Then 'shirt
                    Select Case udtStyleText.UStyle
                        Case "Fitting Shirt"
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbNeckPt.Y
                            DrawCB(dpP0, dpP1)
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbNeckPt.Y
                            DrawCB(dpP0, CbNeckPt)
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y
                            DrawCB(CbHem, dpP1)
                    End Select
                End If
                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CbNeckPt.Y - 1
                DrawCBText(dpP0)
                If udtSetting.SeamAll > 0 Then
                    If giGarmentType <> 1 Then 'not shirt
                        ' HemShape 2 uses SeamAll as the allowance, and the corner is drawn only
                        ' for garment types other than 1, 3 and 5.
                        If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                        If giGarmentType <> 3 And giGarmentType <> 5 Then ' not straight skirt or tailed shirt
                            dpP0.X = CbNeckPt.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CbNeckPt.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws an overlap extension whose outline is built from the back neck and shoulder points
    ''' mirrored across the centre back.
    ''' </summary>
    Friend Sub DrawBackOverlapClosure(BExtension As Double, CbNeckPt As Point2d, CbHem As Point2d, HemAllowance As Double)
        Dim BNeckpoint As Point2d, BShldpoint As Point2d

        ' Mirrors across x = -gdBodyWidth: width 10 and neck X -7 (3 inside) give -13 (3 outside).
        BNeckpoint.X = -(gdBodyWidth + (gdBodyWidth - (Math.Abs(gdpBNeckPt.X))))
        BNeckpoint.Y = gdpBNeckPt.Y
        BShldpoint.X = -(gdBodyWidth + (gdBodyWidth - (Math.Abs(gdpBShldPt.X))))
        BShldpoint.Y = gdpBShldPt.Y

        ' The label is placed 0.125 right of the neck, at half the neck's Y.
        DrawCB(CbNeckPt, CbHem)
        dpP0.X = CbNeckPt.X + 0.125
        dpP0.Y = CbNeckPt.Y / 2
        DrawCBText(dpP0)
        ' An arc is added from the neck through a point 0.25 to its left, ending at P0, which is
        ' located 0.5 from the mirrored neck; P2 uses 0.5 plus SeamAll.
        dpP1.X = CbNeckPt.X - 0.25
        dpP1.Y = CbNeckPt.Y
        LocatePtArc(BNeckpoint, dpP1, CbNeckPt, 0.5, P0)
        AddArcBP(CbNeckPt, dpP1, P0)
        LocatePtArc(CbNeckPt, dpP1, BNeckpoint, 0.5 + udtSetting.SeamAll, P2)
        ' P1 is located 0.5 from the mirrored shoulder, moved with LinePt at gdRAngle, and then
        ' overwritten by Locate at gdFShLth from P0; P0 to P1 forms the upper edge.
        Locate(BShldpoint, BNeckpoint, 0.5, P1)
        LinePt(P1, BShldpoint, 0.5, gdRAngle, P1)
        Locate(P0, P1, gdFShLth, P1)
        AddLineBP(P0, P1)
        ' The extension must reach at least one unit past P1; for width 10 and P1.X -12.5 it
        ' becomes at least 3.5.
        If BExtension < -(P1.X + gdBodyWidth) + 1 Then BExtension = -(P1.X + gdBodyWidth) + 1
        ' Both branches curve from P1 to the hem corner through a point 0.25 past the hem Y;
        ' ULength 1 always closes the hem with a plain line.
        Select Case udtStyle.ULength
            Case 1
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)
                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                AddLineBP(CbHem, dpP1)
            Case Else
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)
                ' A hemline is drawn only when there is no hemline treatment and no CbExtension.
                If udtStyleText.HemlineTreatment = "None" And udtSetting.CbExtension = 0 Then
                    DrawHemline(CbHem, dpP0)
                Else
                    AddLineBP(CbHem, dpP0)
                End If
        End Select
        ' Same extension seam corner as in DrawBackPlacketClosure.
        If udtSetting.SeamAll > 0 And giComponentFlag <> 2 Then 'hemline extension
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = CbHem.Y
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub

    'allows to draw front and back on another layer
    Friend Sub DrawAlternateCenterBack(CbNeckPt As Point2d, BackFinLength As Double, HemAllowance As Double,
                                       BExtension As Double, iLayerNum As Integer, LayerColor As Color)

        ' Uses a caller-supplied neck point and skips the CbBackStyle 2 layout, so only the
        ' closure subs draw the edge.
        Dim CBHem As Point2d

        ' With a finished length of 20, FrontHemDepth 1 for HemShape 5 and CbExtension 0.5, the
        ' hem Y becomes 18.5.
        If udtStyle.HemShape = 5 Then BackFinLength -= udtSetting.FrontHemDepth
        CBHem.X = -gdBodyWidth
        CBHem.Y = BackFinLength - udtSetting.CbExtension
        ' Garment type 3 uses SeamAll as its hem allowance here.
        If giGarmentType = 3 Then HemAllowance = udtSetting.SeamAll
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        ' Seated-figure darts are drawn only on yoked backs with yoke seam 2, 3 or 4.
        If udtStyle.BYoke Then
            Select Case udtStyle.YokeSeam
                Case 2, 3, 4
                    If udtMeas.SeatedFigure Then DrawCenterBackDarts(CbNeckPt)
            End Select
        End If
        Select Case udtStyle.BClosure
            Case 0 : DrawBackNoClosure(CbNeckPt, CBHem, HemAllowance)
            Case 1, 2 : DrawBackZipperClosure(CbNeckPt, CBHem, HemAllowance)
            Case 3 : DrawBackPlacketClosure(BExtension, CbNeckPt, CBHem, HemAllowance)
            Case 4 : DrawBackOverlapClosure(BExtension, CbNeckPt, CBHem, HemAllowance)
        End Select
        ' The box pleat is drawn here regardless of component flag, unlike in DrawCenterBack.
        If udtStyle.CbBoxPleat Then DrawCenterBackBoxPleat(CbNeckPt, CBHem, HemAllowance)
        ' gdCBLength is updated only for the Jeans style, and only after drawing.
        If udtStyleText.UStyle <> "Jeans" Then Exit Sub
        gdCBLength = LINELENGTH(CbNeckPt, CBHem)
    End Sub

End Module
