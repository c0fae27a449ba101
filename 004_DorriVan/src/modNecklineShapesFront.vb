''' <summary>
''' Draws the front neckline of a bodice pattern into the active CAD drawing, picking the shape from
''' the numeric neckline code in udtStyle.FNeckline, and most shape routines store the resulting
''' seam length in gdFNeckLength. DrawFrontNeckline, DrawRaglanFrontNeckline, DrawYokeFrontNeckline
''' and DrawShirtYokeFrontNeckline set the layer or the center-front geometry, then hand off to the
''' shape routines. The shape routines get the center-front neck point from GetCfNeckPoint and share
''' the module-level working points, which each routine fills in itself. For open-front closures
''' (codes 0 and 7), several routines also draw the center-front edge and, when udtSetting.SeamAll
''' is positive, its seam-allowance outline.
''' </summary>
Module modNecklineShapesFront
    ''' <summary>
    ''' Working points shared by every shape routine; each routine assigns them before it reads
    ''' them, so no value is carried from one call to the next.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim Int1 As Point2d
    ''' <summary>
    ''' Only DrawShirtYokeFrontNeckline sets this, choosing between seam allowance and hem width.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Filled by GetExtensions; only FExtension, the X of the front overlap edge, is read here.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    ''' <summary>
    ''' Holds the outer jewel arc length until the inner arc is added to it.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Used by routines that don't declare their own CfNeckPt; the entry routines declare locals
    ''' and DrawBoatNeckline takes one as a parameter.
    ''' </summary>
    Dim CfNeckPt As Point2d

    ''' <summary>
    ''' FinLength is only passed on to BandNeckline; iLayerNum and LayerColor set the layer unless
    ''' FDarts is 4, and go on to the collar and tunic routines.
    ''' </summary>
    Friend Sub DrawFrontNeckline(ByVal FinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim CfNeckPt As Point2d
        Dim TempPt As Point2d
        Dim ShldPt As Point2d

        ' building front bodice
        GetCfNeckPoint(CfNeckPt)
        ' The neck point is passed on as a copy; DrawJewelNeckline writes its argument back into
        ' gdpFNeckPt when it finishes.
        TempPt.X = gdpFNeckPt.X
        TempPt.Y = gdpFNeckPt.Y
        ShldPt.X = gdpFShldPt.X
        ShldPt.Y = gdpFShldPt.Y

        ' Dart style 4 sends the neckline to layer 102 with colUSFront, overriding the caller's
        ' layer.
        Select Case udtStyle.FDarts
            Case 4
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            Case Else
                gActiveCAD.SetLayer(-1, iLayerNum)
                gActiveCAD.SetColor(-1, LayerColor)
        End Select

        ' Neckline codes not listed here, such as 12 or 17, draw nothing.
        Select Case udtStyle.FNeckline
            Case 1, 3, 14, 16
                DrawJewelNeckline(TempPt)
            Case 4
                DrawScoopNeckline(TempPt)
            Case 2
                DrawJeweledVeeNeckline(TempPt)
            Case 8
                DrawVeeBoatNeckline()
            Case 5
                DrawVeeNeckline(TempPt)
            Case 6
                DrawCurvedVeeNeckline(TempPt)
            Case 9
                DrawSquareNeckline(TempPt)
            Case 7
                DrawBoatNeckline(CfNeckPt)
            Case 13
                ' The band neckline forces a lap-chest closure, and udtStyle keeps that closure
                ' for any code that reads it afterwards.
                udtStyle.UClosure = eClosure.LapChest
                BandNeckline(FinLength)
            Case 15
                ShelleyNeckline(iLayerNum, LayerColor)
            Case 18
                DrawFrontTunicNeckline(TempPt, iLayerNum, LayerColor)
            Case 10
                ' Code 10 covers both revere (notched) and lapel collars; "Formal Vest" selects
                ' vest variants that take no layer arguments.
                Select Case udtStyle.CollarStyle
                    Case eCollarStyle.RevereNotched
                        Select Case udtStyleText.UStyle
                            Case "Formal Vest"
                                RevereVestNeckline()
                            Case Else
                                RevereNeckline(iLayerNum, LayerColor)
                        End Select

                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Formal Vest"
                                LapelVestNeckline()
                            Case Else
                                LapelNeckline(iLayerNum, LayerColor)
                        End Select

                End Select

            Case 11
                ' A shawl type other than these three draws nothing.
                Select Case udtStyle.ShawlType
                    ' open ended shawl collar
                    Case eShawlType.OpenFront
                        Select Case udtStyleText.UStyle
                            Case "Formal Vest"
                                ShawlVestCollar()
                            Case Else
                                ShawlCollar(iLayerNum, LayerColor)
                        End Select

                    Case eShawlType.WingCollar
                        WingShawlCollar(iLayerNum, LayerColor)
                    Case eShawlType.NotchedCollar
                        NotchedShawlCollar(iLayerNum, LayerColor)
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' With FDarts 3, the neckline is split at gdpMidFNeckPt: the outer leg goes on upper-section
    ''' layer 102 (facing layer 129 when giComponentFlag is 2) and the inner leg from center front
    ''' goes on layer 100, with both lengths summed. Otherwise one arc runs from FNeckPt to
    ''' CfNeckPt. Either way gdpFNeckPt ends equal to FNeckPt.
    ''' </summary>
    Friend Sub DrawJewelNeckline(ByVal FNeckPt As Point2d)
        ' Sub create jewel neckline frontpiece and
        ' corresponding raglan sleeve component

        GetCfNeckPoint(CfNeckPt)

        If udtStyle.FDarts = 3 Then
            If giComponentFlag = 2 Then
                gActiveCAD.SetLayer(-1, 129)
                gActiveCAD.SetColor(-1, colFacingFront)
            Else
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            End If

            ' Split point example: with gdpFNeckPt.X = 3 and zero width and height settings, it
            ' sits at X = 3.6875, 0.8125 from center-front neck level.
            gdpMidFNeckPt.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
            gdpMidFNeckPt.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight

            ' Second of the three points that define the outer arc, 0.25 across from the neck
            ' point and 1.75 from center-front neck level.
            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y + 1.75

            AddArcBP(gdpMidFNeckPt, dpP1, gdpFNeckPt)

            LegLength = LENGTHOFARC(gdpMidFNeckPt, dpP1, gdpFNeckPt)

            If giComponentFlag = 2 Then
                gActiveCAD.SetLayer(-1, 129)
                gActiveCAD.SetColor(-1, colFacingFront)
            Else
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            End If

            ' Arc middle point 0.25 beyond X = 0 at center-front neck height; the non-dart branch
            ' uses the same point.
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y


            AddArcBP(CfNeckPt, dpP1, gdpMidFNeckPt)

            gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpMidFNeckPt)

            gdFNeckLength = gdFNeckLength + LegLength
        Else
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y

            ' Adding 1/4" to neckline ease
            If giGarmentType = eGarmentType.Blouse Then
                DrawArcMarkings(FNeckPt, dpP1, CfNeckPt)
            Else
                AddArcBP(FNeckPt, dpP1, CfNeckPt)
            End If

            gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
        End If

        ' When called from DrawRaglanFrontNeckline, this moves the global neck point to the raglan
        ' mid-neck point.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    ''' <summary>
    ''' Arc from the vee point dpP0 (X = -1 + width, Y = Cf - 0.5 + height) to the neck point, then
    ''' a straight edge from the vee point to center front. Only the arc length goes into
    ''' gdFNeckLength.
    ''' </summary>
    Friend Sub DrawJeweledVeeNeckline(ByVal FNeckPt As Point2d)
        ' Sub creates jewel vee neckline

        GetExtensions(FExtension, BExtension)

        GetCfNeckPoint(CfNeckPt)

        dpP0.X = -1 + udtSetting.FNeckWidth
        dpP0.Y = udtMeas.Cf - (0.5) + udtSetting.FNeckHeight
        dpP1.X = FNeckPt.X
        dpP1.Y = FNeckPt.Y - 0.25

        AddArcBP(dpP0, dpP1, FNeckPt)

        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)


        ' Codes 0 and 7 are the open-front closures; flared or Shackets fronts get a plain line
        ' instead of a center-front edge with seam allowance.
        Select Case udtStyle.UClosure
            Case 0, 7

                If giGarmentType = eGarmentType.Shackets Then
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - (0.5) + udtSetting.FNeckHeight

                    AddLineBP(dpP0, CfNeckPt)
                Else
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - (0.5) + udtSetting.FNeckHeight

                    If gbFlareCf Then
                        AddLineBP(dpP0, CfNeckPt)
                    Else
                        DrawCF(dpP0, CfNeckPt)

                        ' P0 and P1 are the two ends of the vee edge, each stepped SeamAll inward
                        ' and then SeamAll sideways, giving a line parallel to the edge. Int1 is
                        ' where that line crosses the vertical X = FExtension. The edge runs in
                        ' the opposite direction to DrawVeeNeckline's, so the angle signs are
                        ' reversed.
                        If udtSetting.SeamAll > 0 Then
                            Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                            LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)

                            Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                            LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, dpP0, dpP1, Int1)

                            DrawHemlineSeam(P0, Int1)

                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            DrawCF(dpP0, Int1)

                            ' The last two segments step SeamAll past P0 and turn a right angle to
                            ' close the allowance corner.
                            Locate(P0, P1, -udtSetting.SeamAll, P1)
                            DrawHemlineSeam(P1, P0)

                            LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            DrawHemlineSeam(P0, P1)
                        End If
                    End If
                End If

            Case Else
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf - (0.5) + udtSetting.FNeckHeight

                AddLineBP(dpP0, CfNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Arc from center front to dpP2, then a straight line from the neck point down to dpP2; the
    ''' length is the sum. With FNeckPt.X = 3 and zero settings, dpP2.X = 3.6875, 1.8125 from
    ''' center-front neck level.
    ''' </summary>
    Friend Sub DrawScoopNeckline(ByVal FNeckPt As Point2d)
        Dim dpP2 As Point2d

        ' Sub creates scoop neckline
        GetCfNeckPoint(CfNeckPt)
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y

        dpP2.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight

        AddArcBP(CfNeckPt, dpP1, dpP2)

        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, dpP2)


        AddLineBP(FNeckPt, dpP2)

        gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, dpP2)

    End Sub

    ''' <summary>
    ''' Open fronts run the vee from the overlap edge at center-front neck level to the neck point;
    ''' other closures run it from CfNeckPt. gdFNeckLength is the straight length in both cases.
    ''' </summary>
    Friend Sub DrawVeeNeckline(ByVal FNeckPt As Point2d)
        ' Sub creates vee neckline

        GetExtensions(FExtension, BExtension)

        GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.UClosure
            ' open front
            Case 0, 7
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                If giGarmentType = eGarmentType.Shackets Then
                    AddLineBP(dpP0, FNeckPt)
                Else
                    ' Shackets get a boundary line; other garments get markings plus the separate
                    ' seam-allowance outline below.
                    DrawMarkings(dpP0, FNeckPt)
                End If
                gdFNeckLength = LINELENGTH(dpP0, FNeckPt)

                ' Same parallel-offset construction as DrawJeweledVeeNeckline, with the edge
                ' running from the overlap up to the neck point.
                If udtSetting.SeamAll > 0 And giGarmentType <> eGarmentType.Shackets Then
                    Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                    LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)

                    Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                    LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = 0
                    FindInt(P0, P1, dpP0, dpP1, Int1)

                    DrawHemlineSeam(P1, Int1)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y
                    DrawCF(dpP0, Int1)

                    Locate(P1, P0, -udtSetting.SeamAll, P0)
                    DrawHemlineSeam(P1, P0)

                    LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                    DrawHemlineSeam(P0, P1)
                End If

            Case Else
                AddLineBP(CfNeckPt, FNeckPt)

                gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' The arc's middle point is offset from its start by (-0.25 + width, 0.25 + height). Open
    ''' fronts start at the overlap edge; other closures start at CfNeckPt.
    ''' </summary>
    Friend Sub DrawCurvedVeeNeckline(ByVal FNeckPt As Point2d)
        ' Sub creates curved vee neckline

        GetExtensions(FExtension, BExtension)

        GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.UClosure
            Case 0, 7
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight

                ' Dart style 4 and Shackets get only the plain arc, with no seam-allowance
                ' outline.
                If udtStyle.FDarts = 4 Or giGarmentType = eGarmentType.Shackets Then
                    AddArcBP(dpP0, dpP1, FNeckPt)
                    gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
                Else
                    DrawArcMarkings(dpP0, dpP1, FNeckPt)
                    gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

                    If udtSetting.SeamAll > 0 And giGarmentType <> eGarmentType.Shackets Then
                        dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                        dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                        ' P2 is found 3 units along the arc and P3 SeamAll short of it; P2 is then
                        ' pushed SeamAll sideways off the arc, giving a point on the offset curve.
                        LocatePtArc(dpP0, dpP1, FNeckPt, 3, P2)

                        LocatePtArc(dpP0, dpP1, FNeckPt, 3 - udtSetting.SeamAll, P3)
                        LinePt(P2, P3, udtSetting.SeamAll, gdRAngle, P2)


                        Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                        LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)

                        Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                        LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)


                        ' Int1 is placed directly, SeamAll from the neck level on the overlap
                        ' edge, instead of by intersection, because the offset edge here is
                        ' curved.
                        Int1.X = FExtension
                        Int1.Y = CfNeckPt.Y + udtSetting.SeamAll

                        DrawHemlineSeamCurve(P1, P2, Int1)

                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        DrawCF(dpP0, Int1)

                        Locate(P1, P0, -udtSetting.SeamAll, P0)
                        DrawHemlineSeam(P1, P0)

                        LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        DrawHemlineSeam(P0, P1)
                    End If
                End If

            Case Else
                dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight

                AddArcBP(CfNeckPt, dpP1, FNeckPt)

                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

                ' Closures 1 and 2 add a level line across the overlap, from center front out to
                ' the extension edge.
                Select Case udtStyle.UClosure
                    Case 1, 2
                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y
                        AddLineBP(CfNeckPt, dpP1)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Two straight lines meet at the corner dpP1, 1 + width across from gdpFNeckPt and height from
    ''' center-front neck level. The corner's X comes from gdpFNeckPt, not from the FNeckPt
    ''' argument. gdFNeckLength is the sum of both lines.
    ''' </summary>
    Friend Sub DrawSquareNeckline(ByVal FNeckPt As Point2d)
        ' Sub creates square neckline

        GetCfNeckPoint(CfNeckPt)
        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight

        AddLineBP(FNeckPt, dpP1)

        gdFNeckLength = LINELENGTH(FNeckPt, dpP1)

        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y

        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        AddLineBP(dpP0, dpP1)

        gdFNeckLength = gdFNeckLength + LINELENGTH(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Arc from dpP0 (X = -1 + width, Y = Cf + 0.5 + height) through a point 0.25 further across to
    ''' gdpFNeckPt, then the center-front edge as in DrawJeweledVeeNeckline. gdFNeckLength is not
    ''' updated here.
    ''' </summary>
    Friend Sub DrawVeeBoatNeckline()
        ' Sub creates vee boat neckline
        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        dpP0.X = -1 + udtSetting.FNeckWidth
        dpP0.Y = udtMeas.Cf + (0.5) + udtSetting.FNeckHeight
        dpP1.X = -1.25 + udtSetting.FNeckWidth
        dpP1.Y = udtMeas.Cf + (0.5) + udtSetting.FNeckHeight

        AddArcBP(dpP0, dpP1, gdpFNeckPt)

        Select Case udtStyle.UClosure
            Case 0, 7
                ' Bodysuits and dart style 4 get a plain line with no seam-allowance outline.
                If udtStyleText.UStyle = "Bodysuit" Or udtStyle.FDarts = 4 Then
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + (0.5) + udtSetting.FNeckHeight

                    AddLineBP(dpP0, CfNeckPt)
                Else
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + (0.5) + udtSetting.FNeckHeight

                    If gbFlareCf Then
                        AddLineBP(dpP0, CfNeckPt)
                    Else
                        DrawCF(dpP0, CfNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                            LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)

                            Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                            LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, dpP0, dpP1, Int1)

                            DrawHemlineSeam(P0, Int1)

                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            DrawCF(dpP0, Int1)

                            Locate(P0, P1, -udtSetting.SeamAll, P1)
                            DrawHemlineSeam(P1, P0)

                            LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            DrawHemlineSeam(P0, P1)
                        End If
                    End If
                End If

            Case Else
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + (0.5) + udtSetting.FNeckHeight

                AddLineBP(dpP0, CfNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Single arc from the given center-front point to gdpFNeckPt; gdFNeckLength is left as it was.
    ''' The yoke routine may pass a center-front point it has moved.
    ''' </summary>
    Friend Sub DrawBoatNeckline(ByVal CfNeckPt As Point2d)
        ' Sub creates boat neckline
        ' adding neckline ease
        dpP1.X = -0.25 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight

        AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
    End Sub

    ''' <summary>
    ''' The neckline ends at gdpRaglanFMidNeck, 1.25 along the jewel arc between gdpFNeckPt and
    ''' CfNeckPt, instead of at the shoulder neck point. The shape routines then draw up to that
    ''' point.
    ''' </summary>
    Friend Sub DrawRaglanFrontNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim TempPt As Point2d
        Dim CfNeckPt As Point2d

        ' Sub creates neckline for raglan bodice front
        GetCfNeckPoint(CfNeckPt)

        TempPt.X = gdpFNeckPt.X
        TempPt.Y = gdpFNeckPt.Y

        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y

        LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, 1.25, gdpRaglanFMidNeck)

        Select Case udtStyle.FNeckline
            Case 1, 3, 14
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, 1.25, gdpRaglanFMidNeck)
                DrawJewelNeckline(gdpRaglanFMidNeck)
                ' By this point DrawJewelNeckline has set gdpFNeckPt to the mid-neck point, so
                ' this measures from center front to the mid-neck point.
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)
            Case 4
                DrawScoopNeckline(gdpRaglanFMidNeck)
            Case 9
                DrawSquareNeckline(gdpRaglanFMidNeck)
            Case 6
                DrawCurvedVeeNeckline(gdpRaglanFMidNeck)
            Case 5
                DrawVeeNeckline(gdpRaglanFMidNeck)
            Case 10
                LapelNeckline(iLayerNum, LayerColor)
        End Select

    End Sub

    ''' <summary>
    ''' Draws on yoke layer 131. This routine's CfNeckPt may be moved, and only DrawBoatNeckline and
    ''' the closure routines receive the moved point; the other shape routines fetch their own.
    ''' </summary>
    Friend Sub DrawYokeFrontNeckline(ByVal YokeDepth As Double)
        Dim TempPt As Point2d
        Dim YokeBottom As Point2d
        Dim CfNeckPt As Point2d

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)

        ' Keeps the neck point past the yoke bottom: with CfNeckPt.Y = 10 and YokeDepth = 12, it
        ' becomes 12.5, giving a center-front length of 0.5.
        If YokeDepth > CfNeckPt.Y Then
            CfNeckPt.Y = YokeDepth + 0.5
        End If

        TempPt.X = gdpFNeckPt.X
        TempPt.Y = gdpFNeckPt.Y
        YokeBottom.X = 0
        YokeBottom.Y = YokeDepth
        gdFinCFLength = LINELENGTH(CfNeckPt, YokeBottom)

        Select Case udtStyle.FNeckline
            Case 1, 3
                DrawJewelNeckline(TempPt)
            Case 2
                DrawJeweledVeeNeckline(TempPt)
            Case 6
                DrawCurvedVeeNeckline(TempPt)
            Case 5
                DrawVeeNeckline(TempPt)
            Case 8
                DrawVeeBoatNeckline()
            Case 4
                DrawScoopNeckline(TempPt)
            Case 7
                DrawBoatNeckline(CfNeckPt)
            Case 9
                DrawSquareNeckline(TempPt)
        End Select

        ' Yoke seam style 4 gets no closure drawn along center front.
        If udtStyle.YokeSeam <> 4 Then
            Select Case udtStyle.UClosure
                Case 1, 2, 5, 12
                    DrawSingleBreastedClosure(FExtension, CfNeckPt, YokeBottom, udtSetting.SeamAll, 131, colYFront)
                Case 4
                    DrawButtonPlacketClosure(FExtension, CfNeckPt, YokeBottom, udtSetting.SeamAll, 131, colYFront)
                Case 3, 14
                    DrawFrontZipperClosure(FExtension, CfNeckPt, YokeBottom, udtSetting.SeamAll, 131, colYFront)
                Case 0, 7
                    DrawFrontNoClosure(CfNeckPt, YokeBottom, udtSetting.SeamAll, 131, colYFront)
            End Select
        End If

        gdFYokeLength = LINELENGTH(CfNeckPt, YokeBottom)
    End Sub

    Friend Sub DrawShirtYokeFrontNeckline(ByVal FNeckPt As Point2d, ByVal FinLength As Double)

        Dim CfNeckPt As Point2d

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' Shaped hems (HemShape above 1) or any hemline treatment use the seam allowance as the
        ' hem allowance; otherwise the hem width is used.
        If udtStyle.HemShape > 1 Or udtStyle.HemlineTreatment <> 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)

        DrawAlternateCenterFront(CfNeckPt, FinLength, FExtension, HemAllowance, 100, colUFront)

        ' Only jewel, jeweled vee and scoop shapes are drawn here; other codes leave just the
        ' center front.
        Select Case udtStyle.FNeckline
            Case 1, 3
                DrawJewelNeckline(FNeckPt)
            Case 2
                DrawJeweledVeeNeckline(FNeckPt)
            Case 4
                DrawScoopNeckline(FNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Tunic slit: an arc from pt1 to the neck point, a marked slit outline pt1 → pt2 → CfNeckPt
    ''' 0.5 in from center front, and a line from pt1 across to center front. Only the arc length is
    ''' stored.
    ''' </summary>
    Friend Sub DrawFrontTunicNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim pt1 As Point2d
        Dim pt2 As Point2d
        Dim LineOffset As Double

        LineOffset = 0.5

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        pt1.X = CfNeckPt.X - LineOffset + udtSetting.FNeckWidth
        pt1.Y = udtMeas.Cf - (0.5) + udtSetting.FNeckHeight
        pt2.X = pt1.X
        pt2.Y = CfNeckPt.Y + LineOffset

        ' For "Raglan", the arc middle point is 0.25 across from pt1; otherwise it is 0.25 off the
        ' neck point in Y.
        Select Case udtStyleText.UStyle
            Case "Raglan"
                dpP1.X = pt1.X - 0.25
                dpP1.Y = pt1.Y
            Case Else
                dpP1.X = FNeckPt.X
                dpP1.Y = FNeckPt.Y - 0.25
        End Select

        AddArcBP(pt1, dpP1, FNeckPt)

        gdFNeckLength = LENGTHOFARC(pt1, dpP1, FNeckPt)

        DrawMarkings(pt1, pt2)

        DrawMarkings(pt2, CfNeckPt)

        dpP0.X = CfNeckPt.X
        dpP0.Y = pt1.Y
        AddLineBP(pt1, dpP0)

        DrawMarkings(CfNeckPt, dpP0)

        ' With a seam allowance, the center-front marking is carried SeamAll past pt1's level.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = pt1.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)

        End If
    End Sub

End Module
