''' <summary>
''' Draws hemline finishing pieces on the active CAD drawing: ribbing strips, a pant hem band, a
''' center-back gusset, a hem band and a godet or gore. Each routine sets its layer and colour,
''' draws the outline with the module-level scratch points dpP0 to dpP2, names the piece through the
''' shared gsPieceName before DrawText, adds seams when SeamAll is positive, and finally calls
''' SeparatePieces with an offset. The points are overwritten before every drawing call, so the
''' steps must stay in order.
''' </summary>
Module modHemlineTreatments
    ''' <summary>
    ''' GetExtensions fills this and BExtension in HemBand, and FExtension then lengthens both ends
    ''' of the band.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last in TriangleGodet.
    ''' </summary>
    Private bReturnVal As Boolean

    '*** Ribbing Hem
    Friend Sub RibbingHem()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        ' A zero width is written back into the shared settings as 2, so later routines see 2 as
        ' well.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        ' The strip is 90% of the front plus back hemline; for example, 20 + 20 gives 36. The
        ' factor (1) changes nothing.
        gdRuffleLength = (gdFHemline + gdBHemline) * (1) * 0.9
        Dim dXLen = gdRuffleLength, dYLen = udtSetting.RuffleWidth

        ' The center-back line runs past both long edges by SeamAll, so it reaches the outer edge
        ' of the seam allowance; it also forms the strip's left edge, so only three sides are
        ' drawn below.
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = udtSetting.RuffleWidth + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dXLen : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = dXLen : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dXLen : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dXLen : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = 1
        gsPieceName = "Front and Back Ribbing"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle)
        ' Garment types 5 and 6 get a fixed offset; the others move left by the body width plus 4
        ' and down by the finished length plus three strip widths.
        Select Case giGarmentType
            Case 5, 6
                dpP0.X = 6 : dpP0.Y = -5
                SeparatePieces(142, dpP0)
            Case Else
                dpP0.X = -(gdBodyWidth + 4) : dpP0.Y = -(udtSetting.FinLength + udtSetting.RuffleWidth * 3)
                SeparatePieces(142, dpP0)
        End Select
    End Sub
    '*** Pant/Legging Ribbing
    Friend Sub PantRibbingHem()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        ' Pant ribbing is 80% of the combined hemlines; for example, 20 + 20 gives 32.
        gdRuffleLength = (gdFHemline + gdBHemline) * (0.8)
        Dim dXLen = gdRuffleLength, dYLen = udtSetting.RuffleWidth

        ' Unlike RibbingHem, the left edge is a plain outline, with no center-back marking.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dXLen : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = dXLen : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dXLen : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dXLen : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = 1
        gsPieceName = "Ribbing"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle)
        Select Case giGarmentType
            Case 5, 6
                dpP0.X = 6 : dpP0.Y = -5
                SeparatePieces(142, dpP0)
            Case Else
                dpP0.X = -(gdBodyWidth + 4) : dpP0.Y = -(udtSetting.FinLength + udtSetting.RuffleWidth * 3)
                SeparatePieces(142, dpP0)
        End Select
    End Sub

    '*** Pant hemline band
    Friend Sub DrawPantHemBand()
        Dim dCBSeam As Double

        ' The two tests cover every width, so dCBSeam is 0.25 below 0.75 and 0.5 otherwise.
        If udtSetting.ButtonWidth < 0.75 Then dCBSeam = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dCBSeam = 0.5

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        ' These locals hide the module-level points, so this routine leaves the shared points as
        ' they were.
        Dim dpP0 As Point2d, dpP1 As Point2d
        Dim dCBLen As Double, dHemCir As Double
        '*** Keep ruffles inside seamline
        Dim dBHalf = ((udtSetting.RuffleWidth) * 2)
        ' For sweat pants the hem is a third of hip plus ease; for example, (40 + 2) / 3 gives 14.
        ' Other styles use the stored pant hem circumference.
        Select Case udtStyleText.LStyle
            Case "Sweat Pants"
                dHemCir = (udtMeas.HipCir + udtSetting.HipEase) / 3
            Case Else
                dHemCir = udtSetting.PantHemCir
        End Select
        dCBLen = (udtSetting.ButtonWidth / 2) + dCBSeam
        ' The marking runs across the middle of the band, which is twice the ruffle width tall.
        dpP0.X = 0 : dpP0.Y = (dBHalf / 2)
        dpP1.X = dHemCir : dpP1.Y = (dBHalf / 2)
        DrawMarkings(dpP0, dpP1)

        dpP0.X = dHemCir : dpP0.Y = 0
        dpP1.X = dHemCir : dpP1.Y = dBHalf
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dHemCir : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dHemCir : dpP0.Y = dBHalf
        dpP1.X = 0 : dpP1.Y = dBHalf
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = dBHalf
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2 : dpP0.Y = dBHalf - 1
        gsPieceName = "Band"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle)
        dpP0.X = 6 : dpP0.Y = 0
        SeparatePieces(142, dpP0)
    End Sub

    Friend Sub CenterBackGusset()
        ' The base is fixed at 6 and the height is half the Cb measurement.
        Dim dBase As Double = 6, dHeight As Double = udtMeas.Cb / 2

        gActiveCAD.SetLayer(-1, 118)
        gActiveCAD.SetColor(-1, colCollarPlacket)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -(dBase / 2) : dpP1.Y = dHeight
        dpP2.X = (dBase / 2) : dpP2.Y = dHeight
        ' Locate is given dHeight for both base corners before any side is drawn, so the outline
        ' uses the updated corners.
        Locate(dpP0, dpP1, dHeight, dpP1) : Locate(dpP0, dpP2, dHeight, dpP2)
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP0, dpP2)
        AddLineBP(dpP1, dpP2)
        CircleMarking(dpP0)

        dpP0.X = -1 : dpP0.Y = dHeight - 2
        gsPieceName = "Center Back Gusset"
        DrawText(dpP0, 118)
        If udtSetting.SeamAll > 0 Then AddSeams(118, colCollarPlacket, True)
        dpP0.X = 10 : dpP0.Y = 0
        SeparatePieces(118, dpP0)
    End Sub

    Friend Sub HemBand()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        GetExtensions(FExtension, BExtension)
        '*** Label the ruffler
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            ' For closure types 1 and 2, center-front lines are drawn at both ends of the
            ' unextended band, at x = 0 and x = -2 × (front + back).
            dpP0.X = 0 : dpP0.Y = (udtSetting.RuffleWidth * 2)
            dpP1.X = 0 : dpP1.Y = 0
            DrawCF(dpP0, dpP1)
            dpP0.X = -0.125 : dpP0.Y = 0.125
            DrawCFText(dpP0)

            dpP0.X = -((gdFHemline + gdBHemline) * 2) : dpP0.Y = 0
            dpP1.X = -((gdFHemline + gdBHemline) * 2) : dpP1.Y = (udtSetting.RuffleWidth * 2)
            DrawCF(dpP0, dpP1)
            dpP0.X = -((gdFHemline + gdBHemline) * 2) : dpP0.Y = 0.125
            DrawCFText(dpP0)
        End If
        '*** Just underarm seams
        dpP0.X = FExtension : dpP0.Y = 0
        ' The band runs from FExtension to -(2 × (F + B) + FExtension); for example, F = 10, B =
        ' 12 and an extension of 1 give 1 to -45.
        dpP1.X = -(((gdFHemline + gdBHemline) * 2) + FExtension) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(((gdFHemline + gdBHemline) * 2) + FExtension) : dpP0.Y = 0
        dpP1.X = -(((gdFHemline + gdBHemline) * 2) + FExtension) : dpP1.Y = (udtSetting.RuffleWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(((gdFHemline + gdBHemline) * 2) + FExtension) : dpP0.Y = (udtSetting.RuffleWidth * 2)
        dpP1.X = 0 + FExtension : dpP1.Y = (udtSetting.RuffleWidth * 2)
        AddLineBP(dpP0, dpP1)
        dpP0.X = FExtension : dpP0.Y = (udtSetting.RuffleWidth * 2)
        dpP1.X = FExtension : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Short notches sit at -F and at -(2 × (F + B) - F), and a full-height notch sits at the
        ' midpoint -(F + B); with F = 10 and B = 12 these are -10, -34 and -22.
        dpP0.X = -gdFHemline : dpP0.Y = 0
        dpP1.X = -gdFHemline : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -(((gdFHemline + gdBHemline) * 2) - gdFHemline) : dpP0.Y = 0
        dpP1.X = -(((gdFHemline + gdBHemline) * 2) - gdFHemline) : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -(gdFHemline + gdBHemline) : dpP0.Y = 0
        dpP1.X = -(gdFHemline + gdBHemline) : dpP1.Y = (udtSetting.RuffleWidth * 2)
        DrawNotch(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle)
        dpP0.X = -4 : dpP0.Y = udtSetting.RuffleWidth
        gsPieceName = "Band"
        DrawText(dpP0, 142)

        ' The band is moved straight down by three finished lengths.
        dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength * 3)
        SeparatePieces(142, dpP0)
    End Sub

    Friend Sub TriangleGodet()
        Dim dpTopR As Point2d, dpTopL As Point2d

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight
        dpP1.X = 0 : dpP1.Y = 0
        ' The apex is at (0, GodetHeight) and the hem midpoint is at the origin; the angle comes
        ' from half the godet width.
        Dim dBaseAngRad = INCHtoRAD(dpP0, dpP1, udtSetting.GodetWidth / 2)
        ' Both top corners are placed at the same distance and at equal opposite angles, so the
        ' sides match and the hem becomes an arc through the origin.
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, dBaseAngRad, dpTopR)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, -dBaseAngRad, dpTopL)
        AddLineBP(dpP0, dpTopR)
        ' The handle of the last entity, the right side just drawn, is marked so that its XData is
        ' not copied.
        bReturnVal = gActiveCAD.Last(glEHandle0) : If bReturnVal Then SetDoNotCopyXData(glEHandle0)
        AddLineBP(dpP0, dpTopL)
        AddArcBP(dpTopR, dpP1, dpTopL)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)
        If giGarmentType = 14 Then gsPieceName = "Gore" Else gsPieceName = "Godet"
        dpP0.X = 0 : dpP0.Y = 2
        DrawText(dpP0, 142)

        ' Gores move down by the finished length; asymmetrical styles get a wider sideways offset
        ' of 18.
        Select Case giGarmentType
            Case 14 : dpP0.X = 10 : dpP0.Y = -(udtSetting.FinLength) '*** Gore
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Asymmetrical" : dpP0.X = 18 : dpP0.Y = 0
                    Case Else : dpP0.X = 10 : dpP0.Y = 0
                End Select
        End Select
        SeparatePieces(142, dpP0)
    End Sub

End Module
