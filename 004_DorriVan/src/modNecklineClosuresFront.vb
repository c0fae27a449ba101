' Draws the centre-front edge of a front pattern piece, together with its closure extension, fold
' and placement markings, CF text and hem seam lines, on a given CAD layer and colour.
' DrawCenterFront and DrawAlternateCenterFront build a neck point and a hem point that share one
' X, then dispatch on udtStyle.UClosure to one closure routine, each of which reads the style,
' setting and garment globals to choose lines, markings or hemlines. All routines reuse the
' module-level scratch points dpP0, dpP1 and dpP2, overwriting them before each use, so no value
' in them lasts from one call to the next. Several routines also write shared results such as
' gdFinCFLength, gdStartButton and gdpMidFCenterPt.
Option Explicit On

Imports CADEngineCameoLib

Module modNecklineClosuresFront
  ''' <summary>
  ''' Scratch points reused by every routine in this module; each drawing step assigns both
  ''' coordinates it needs before passing them on, because earlier steps leave other values behind.
  ''' </summary>
  Private dpP0 As Point2d
  Private dpP1 As Point2d
  Private dpP2 As Point2d
  ''' <summary>
  ''' Distance from the neck point to the derived leg point, kept only long enough to pass a third
  ''' of it to Locate.
  ''' </summary>
  Private LegLength As Double
  ''' <summary>
  ''' Result of gActiveCAD.Last, used to decide whether the just-drawn CF entity can be tagged as a
  ''' mirror line.
  ''' </summary>
  Private bReturnVal As Boolean

  ''' <summary>
  ''' Entry point: FinLength becomes the hem Y on the same vertical as the neck point, and the
  ''' closure code picks the routine that draws the rest.
  ''' </summary>
  Friend Sub DrawCenterFront(ByVal FinLength As Double, ByVal FExtension As Double, ByVal HemAllowance As Double,
                             ByVal iLayerNum As Integer, ByVal LayerColor As Color)

    ' Layer and colour are set before dispatch, so any closure code with no matching Case still
    ' leaves the CAD on this layer without drawing anything.
    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    Dim CfNeckPt As Point2d

    'UPPER NECK
    GetCfNeckPoint(CfNeckPt)

    'ESTABLISH LOCATION FOR FRONT HEM
    Dim dpFNeckPt As New Point2d With {.X = gdpFNeckPt.X, .Y = gdpFNeckPt.Y}
    Dim CfHem As Point2d
    CfHem.X = CfNeckPt.X
    CfHem.Y = FinLength
    ' gdCFLength is stored before any closure routine runs, so it is recorded even for closure
    ' codes that draw nothing.
    gdCFLength = LINELENGTH(CfNeckPt, CfHem)

    'check closure style
    Select Case udtStyle.UClosure
      ' Code 16 is handled as no closure here, but DrawAlternateCenterFront omits it and draws
      ' nothing for that code.
      Case 0, 6, 16 'no closure
        DrawFrontNoClosure(CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 1 To 2 'single and double breasted
        DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 4 ' button placket closure
        DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 5 ' hidden placket
        DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 10 ' surplice
        ' Surplice gets the front neck point rather than CfNeckPt, since its wrap line starts at
        ' the neckline and not at centre front.
        DrawSurpliceClosure(FExtension, dpFNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 12 ' diagonal
        DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 3, 14 ' zippers
        DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

    End Select

  End Sub

  ''' <summary>
  ''' Draws a plain centre front with no extension. FNeckline 16 draws a rectangle offset to X = 3;
  ''' otherwise the result depends on garment type 5, FDarts and the bust-dart length, followed by
  ''' seam extensions and an optional collar marking.
  ''' </summary>
  Friend Sub DrawFrontNoClosure(ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
    ' Derived CF leg target Y, used only by the FDarts 4 split; e.g. Cf = 16 and Cb = 15 give 16 -
    ' 5 - 1 = 10.
    Dim dCLength As Double = udtMeas.Cf - udtMeas.Cb / 3 - 1

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)
    ' FNeckline 16 builds a closed outline: a vertical at X = 3 from neck to hem plus horizontals
    ' joining it back to the neck and hem points.
    If udtStyle.FNeckline = 16 Then
      gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

      'DRAW CENTER FRONT
      dpP0.X = 3
      dpP0.Y = CfNeckPt.Y
      dpP1.X = 3
      dpP1.Y = CfHem.Y
      DrawCF(dpP0, dpP1)

      'DRAW FRONT NECK LINE
      AddLineBP(CfNeckPt, dpP0)

      'DRAW FRONT HEM LINE
      AddLineBP(dpP1, CfHem)


      'DRAW SEAM ALLOWANCE
      If udtSetting.SeamAll > 0 Then

        'DRAW SEAM ALLOW ON CF
        dpP0.X = 3
        ' Seam allowance here extends the X = 3 line by SeamAll past both the neck and the hem;
        ' the hem side uses SeamAll, not HemAllowance.
        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
        dpP1.X = 3
        dpP1.Y = CfNeckPt.Y
        DrawCF(dpP0, dpP1)

        'DRAW FRONT HEM SEAM ALLOW
        dpP0.X = 3
        dpP0.Y = CfHem.Y - udtSetting.SeamAll
        dpP1.X = 3
        dpP1.Y = CfHem.Y
        DrawCF(dpP0, dpP1)
      End If
    Else
      ' For this style the hem extension below is only SeamAll deep instead of the supplied hem
      ' allowance.
      If udtStyleText.UStyle = "Bike Shirt" Then
        HemAllowance = udtSetting.SeamAll
      End If
      'DRAW CF BRANCH
      If giGarmentType = 5 Then
        ' Garment type 5 branch: neckline 13 gets only the CF line, with no seam extensions and no
        ' CF text.
        Select Case udtStyle.FNeckline
          Case 13
            DrawCF(CfHem, CfNeckPt)
          Case Else
            Select Case udtStyle.ULength
              ' ULength 1 draws the CF and then, when seam allowance is on, short CF extensions
              ' SeamAll past the neck and HemAllowance past the hem.
              Case 1
                DrawCF(CfHem, CfNeckPt)
                If udtSetting.SeamAll > 0 Then

                  dpP1.X = CfNeckPt.X
                  dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                  DrawCF(CfNeckPt, dpP1)


                  dpP1.X = CfHem.X
                  dpP1.Y = CfHem.Y - HemAllowance
                  DrawCF(CfHem, dpP1)
                End If
              Case Else
                ' Leotard leg style 4 and non-leotard styles draw a plain boundary line instead of
                ' a CF-styled line.
                If udtStyleText.UStyle = "Leotard" Then
                  Select Case udtStyle.LeotardLegStyle
                    Case 4
                      AddLineBP(CfHem, CfNeckPt)
                    Case Else
                      DrawCF(CfHem, CfNeckPt)
                  End Select
                Else
                  AddLineBP(CfHem, CfNeckPt)
                End If
            End Select

            ' CF text sits just left of centre front at half the neck point's Y.
            dpP0.X = -0.125
            dpP0.Y = CfNeckPt.Y / 2
            DrawCFText(dpP0)

        End Select
      Else
        ' Non-type-5 garments: FDarts 4 splits the CF at a point on the leg; FDarts 2 depends on
        ' the bust-dart length; other FDarts values draw no CF line in this block, leaving only
        ' the seam and marking steps below.
        Select Case udtStyle.FDarts
          Case 4
            'Calc leg length
            dpP1.X = 0
            dpP1.Y = dCLength
            LegLength = LINELENGTH(CfNeckPt, dpP1)
            ' Locate receives one third of the neck-to-leg-point length and writes the shared
            ' gdpMidFCenterPt, which later drawing reads.
            Locate(CfNeckPt, dpP1, LegLength / 3, gdpMidFCenterPt)

            'DRAW SIDE FRONT NORMAL SIZES
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            DrawCF(CfNeckPt, gdpMidFCenterPt)

            'DRAW DART FRONT AND BACK NORMAL SIZES
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            DrawCF(gdpMidFCenterPt, CfHem)

            'PUT TEXT ON CF
            dpP0.X = -0.125
            dpP0.Y = CfNeckPt.Y / 2
            DrawCFText(dpP0)

          Case 2
            Select Case udtStyle.FBustDartLength
              Case 3
                ' A leotard with ULength 0 and leg style 4 gets a plain line; every other case
                ' draws the CF and tags it as a mirror line.
                If udtStyleText.UStyle = "Leotard" And udtStyle.ULength = 0 And udtStyle.LeotardLegStyle = 4 Then
                  AddLineBP(CfHem, CfNeckPt) 'YZ-305
                Else
                  DrawCF(CfHem, CfNeckPt)
                  ' Last must run straight after DrawCF so the handle it returns belongs to the
                  ' line just drawn; the mirror XData is attached only when that lookup succeeds.
                  bReturnVal = gActiveCAD.Last(glEHandle0)
                  If bReturnVal Then
                    SetMirrorLineXData(glEHandle0)
                  End If
                End If

              ' Other bust-dart lengths draw no CF line, only CF text and place-on-fold text; for
              ' component flag 2 the CF text sits 1 below the neck instead of at mid-height.
              Case Else
                'DRAW CF
                If giComponentFlag = 2 Then
                  dpP0.X = -0.125
                  dpP0.Y = CfNeckPt.Y - 1
                Else
                  dpP0.X = -0.125
                  dpP0.Y = CfNeckPt.Y / 2
                End If
                DrawCFText(dpP0)
                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y - 2
                DrawPlaceOnFoldText(dpP0, gdRAngle)
            End Select
        End Select

        If udtSetting.SeamAll > 0 Then
          ' Seam extensions are skipped for garment type 1 and for leotard leg style 4.
          If giGarmentType <> 1 And udtStyle.LeotardLegStyle <> 4 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)

            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - HemAllowance
            DrawCF(CfHem, dpP1)
          End If
        End If

        ' With no closure and collar style 10, an L-shaped marking is drawn: a vertical at X =
        ' -(ButtonWidth + 0.5) / 2 from SeamAll above the neck to 6 below it, and a horizontal
        ' back to CF at 6 below. With ButtonWidth 0.5 the vertical sits at X = -0.5.
        If udtStyle.UClosure = 0 And udtStyle.CollarStyle = 10 Then

          dpP0.X = -((udtSetting.ButtonWidth + 0.5) / 2)
          dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
          dpP1.X = -((udtSetting.ButtonWidth + 0.5) / 2)
          dpP1.Y = CfNeckPt.Y - 6
          DrawMarkings(dpP0, dpP1)
          dpP0.X = 0
          dpP0.Y = CfNeckPt.Y - 6 'YZ-295
          dpP1.X = -((udtSetting.ButtonWidth + 0.5) / 2)
          dpP1.Y = CfNeckPt.Y - 6
          DrawMarkings(dpP0, dpP1)

        End If
      End If

    End If
  End Sub


  ''' <summary>
  ''' Draws a centre front with a button extension of width FExtension: CF line, extension edge at X
  ''' = FExtension, top and hem edges, then a hem seam for plain hems. FNeckline 16 instead draws an
  ''' offset rectangle with a button marking.
  ''' </summary>
  Friend Sub DrawSingleBreastedClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                       ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

    Dim dCLength As Double = udtMeas.Cf - udtMeas.Cb / 3 - 1

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    If udtStyle.FNeckline = 16 Then
      ' Marking offset past the extension; e.g. ButtonWidth 1 gives 0.5 + 0.5 = 1, so with
      ' FExtension 1 the marking sits at X = 2.
      Dim ButtonExt As Double = (udtSetting.ButtonWidth / 2) + 0.5

      DrawCF(CfNeckPt, CfNeckPt)
      gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

      'DRAW CENTER FRONT
      dpP0.X = 3
      dpP0.Y = CfNeckPt.Y
      dpP1.X = 3
      dpP1.Y = CfHem.Y
      ' Unlike the no-closure case, these outline edges are drawn as plain lines, not CF lines.
      AddLineBP(dpP0, dpP1)

      'DRAW FRONT NECK LINE
      AddLineBP(CfNeckPt, dpP0)

      'DRAW FRONT HEM LINE
      AddLineBP(dpP1, CfHem)

      dpP0.X = FExtension + ButtonExt
      dpP0.Y = CfHem.Y
      dpP1.X = dpP0.X
      dpP1.Y = CfNeckPt.Y
      DrawMarkings(dpP0, dpP1)
    Else
      Select Case udtStyle.FDarts
        ' FDarts 4: CF and extension are split at gdpMidFCenterPt; the part above it goes on layer
        ' 102, or on layer 100 when component flag is 2.
        Case 4
          'Calculate leg length
          dpP1.X = 0
          dpP1.Y = dCLength
          LegLength = LINELENGTH(CfNeckPt, dpP1)

          'locate middle/center point
          Locate(CfNeckPt, dpP1, LegLength / 3, gdpMidFCenterPt)
          gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
          ' Buttons start at the neck Y; this value is set only in this branch and in the
          ' standard-hem branch further down.
          gdStartButton = CfNeckPt.Y

          If giComponentFlag <> 2 Then
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
          Else
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
          End If

          'DRAW CF NORMAL SIZES
          DrawCF(CfNeckPt, gdpMidFCenterPt)

          ' Extension edge from the split level up to the neck, then the top edge from the neck
          ' across to the extension.
          dpP0.X = FExtension
          dpP0.Y = gdpMidFCenterPt.Y
          dpP1.X = FExtension
          dpP1.Y = CfNeckPt.Y
          AddLineBP(dpP0, dpP1)

          dpP1.X = FExtension
          dpP1.Y = CfNeckPt.Y
          AddLineBP(CfNeckPt, dpP1)

          'DRAW BACK AND DART START HEM 2
          dpP0.X = FExtension
          dpP0.Y = gdpMidFCenterPt.Y
          AddLineBP(dpP0, gdpMidFCenterPt)


          'DRAW 3 LINES FOR BUST GRAPH
          gActiveCAD.SetLayer(-1, 100)
          gActiveCAD.SetColor(-1, colUFront)
          Select Case udtStyle.HemShape
            ' HemShape 4 stops the straight CF and extension 3 above the hem, and passes three
            ' points to AddArcBP: the extension corner and two points left of CF on the hem line.
            Case 4
              dpP0.X = CfHem.X
              dpP0.Y = CfHem.Y + 3
              DrawCF(dpP0, gdpMidFCenterPt)

              dpP0.X = 0
              dpP0.Y = gdpMidFCenterPt.Y
              dpP1.X = FExtension
              dpP1.Y = gdpMidFCenterPt.Y
              AddLineBP(dpP0, dpP1)

              dpP0.X = FExtension
              dpP0.Y = CfHem.Y + 3
              dpP1.X = FExtension
              dpP1.Y = gdpMidFCenterPt.Y

              AddLineBP(dpP0, dpP1)

              dpP0.X = FExtension
              dpP0.Y = CfHem.Y + 3
              dpP1.X = -2.75
              dpP1.Y = CfHem.Y

              dpP2.X = -3
              dpP2.Y = CfHem.Y

              AddArcBP(dpP0, dpP1, dpP2)
            Case Else

              ' Other hem shapes run the lower CF straight to the hem and close the extension with
              ' DrawHemline.
              DrawCF(gdpMidFCenterPt, CfHem)

              dpP0.X = -0.125
              dpP0.Y = CfNeckPt.Y / 2
              DrawCFText(dpP0)
              dpP0.X = FExtension
              dpP0.Y = CfHem.Y
              dpP1.X = FExtension
              dpP1.Y = gdpMidFCenterPt.Y
              AddLineBP(dpP0, dpP1)

              dpP0.X = 0
              dpP0.Y = gdpMidFCenterPt.Y
              dpP1.X = FExtension
              dpP1.Y = gdpMidFCenterPt.Y
              AddLineBP(dpP0, dpP1)

              dpP0.X = FExtension
              dpP0.Y = CfHem.Y
              DrawHemline(dpP0, CfHem)
          End Select

        Case Else
          ' Layer 131 always gets a straight hem and CF text and ignores hem shape; gdFinCFLength
          ' and gdStartButton are not updated here.
          If iLayerNum = 131 Then
            DrawCF(CfHem, CfNeckPt)

            dpP0.X = FExtension
            dpP0.Y = CfHem.Y
            dpP1.X = FExtension
            dpP1.Y = CfNeckPt.Y
            AddLineBP(dpP0, dpP1)

            dpP1.X = FExtension
            dpP1.Y = CfNeckPt.Y
            ' Necklines 10 and 11 draw the top edge as a marking instead of a cut line.
            Select Case udtStyle.FNeckline
              Case 10, 11
                DrawMarkings(CfNeckPt, dpP1)
              Case Else
                AddLineBP(CfNeckPt, dpP1)
            End Select

            dpP0.X = FExtension
            dpP0.Y = CfHem.Y
            AddLineBP(dpP0, CfHem)

            dpP0.X = -0.125 'put cf text
            dpP0.Y = CfNeckPt.Y / 2
            DrawCFText(dpP0)
          Else
            Select Case udtStyle.HemShape
              ' HemShape 4 mirrors the FDarts 4 arc geometry but draws no CF text and leaves
              ' gdFinCFLength unchanged.
              Case 4
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y + 3
                DrawCF(dpP0, CfNeckPt)

                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y

                AddLineBP(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3
                dpP1.X = -2.75
                dpP1.Y = CfHem.Y

                dpP2.X = -3
                dpP2.Y = CfHem.Y

                AddArcBP(dpP0, dpP1, dpP2)

                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                Select Case udtStyle.FNeckline
                  Case 10, 11
                    DrawMarkings(CfNeckPt, dpP1)
                  Case Else
                    AddLineBP(CfNeckPt, dpP1)
                End Select

              Case Else
                'DRAW CF
                DrawCF(CfHem, CfNeckPt)

                dpP0.X = FExtension
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)

                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                Select Case udtStyle.FNeckline
                  Case 10, 11
                    DrawMarkings(CfNeckPt, dpP1)
                  Case Else
                    AddLineBP(CfNeckPt, dpP1)
                End Select

                'DRAW HEMLINE
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y

                ' A shaped hemline is drawn only for HemShape 1 when the style is not in the
                ' listed set, the garment type is not 5 and the component flag is not 2; every
                ' other case closes the hem with a straight line.
                Select Case udtStyle.HemShape
                  Case 1
                    Select Case udtStyleText.UStyle
                      Case "Classic Vest", "Formal Vest", "Oversized", "Oversized Shirt", "Bodysuit", "Sweatshirt"
                        AddLineBP(dpP0, CfHem)
                      Case Else
                        If giGarmentType = 5 Then
                          AddLineBP(dpP0, CfHem)
                        Else
                          If giComponentFlag = 2 Then
                            AddLineBP(dpP0, CfHem)
                          Else
                            DrawHemline(dpP0, CfHem)
                          End If
                        End If
                    End Select
                  Case Else
                    AddLineBP(dpP0, CfHem)
                End Select

                gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
                gdStartButton = CfNeckPt.Y


                'DRAW CF TEXT
                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y / 2
                DrawCFText(dpP0)

            End Select
          End If
      End Select

      'DRAW SEAM ALLOWANCE
      If udtSetting.SeamAll > 0 Then
        Select Case udtStyleText.UStyle
          Case "Classic Vest", "Formal Vest", "Oversized", "Oversized Shirt", "Bodysuit"

          Case Else
            If udtStyleText.UStyle <> "Bodysuit" And giComponentFlag <> 2 Then
              If udtStyle.HemlineTreatment = 0 Then
                Select Case udtStyle.HemShape
                  ' Hem seam for plain hems: a horizontal HemAllowance past the hem from CF to
                  ' FExtension + SeamAll, and a vertical at that X. With hem Y 20, HemAllowance
                  ' 1.5, FExtension 1 and SeamAll 0.5, it runs at Y 18.5 from X 0 to 1.5.
                  Case 1
                    'DRAW HEM SEAM
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    'DRAW SIDE FRONT HEM/CUT SEAM
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = CfHem.Y
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End Select
              End If
            End If
        End Select
      End If
    End If

  End Sub


  ''' <summary>
  ''' Draws a zipper front using plain boundary lines rather than CF lines, adds a seam strip along
  ''' CF for garment type 1, and adds a side hem seam for plain hems on other garment types.
  ''' </summary>
  Friend Sub DrawFrontZipperClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                    ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

    Dim dCLength As Double = udtMeas.Cf - udtMeas.Cb / 3 - 1

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    If udtStyle.FNeckline = 16 Then
      gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

      'DRAW CENTER FRONT
      dpP0.X = 3
      dpP0.Y = CfNeckPt.Y
      dpP1.X = 3
      dpP1.Y = CfHem.Y
      AddLineBP(dpP0, dpP1)

      'DRAW FRONT NECK LINE
      AddLineBP(CfNeckPt, dpP0)

      'DRAW FRONT HEM LINE
      AddLineBP(dpP1, CfHem)
    Else
      Select Case udtStyle.FDarts
        Case 4
          'Calc leg length
          dpP1.X = 0
          dpP1.Y = dCLength
          LegLength = LINELENGTH(CfNeckPt, dpP1)

          'Locate center point
          Locate(CfNeckPt, dpP1, LegLength / 3, gdpMidFCenterPt)

          'DRAW CF NORMAL SIZES
          gActiveCAD.SetLayer(-1, 102)
          gActiveCAD.SetColor(-1, colUSFront)
          ' FDarts 4 splits the line at gdpMidFCenterPt as in the other closures, but draws plain
          ' lines on layers 102 and 100.
          AddLineBP(CfNeckPt, gdpMidFCenterPt)

          'DRAW BACK LINE AND SKIP SDART START TO HEM
          gActiveCAD.SetLayer(-1, 100)
          gActiveCAD.SetColor(-1, colUFront)
          Select Case udtStyle.HemShape
            ' HemShape 4 draws only the CF piece ending 3 above the hem and the arc, with no
            ' extension edge and no CF text.
            Case 4
              dpP0.X = CfHem.X
              dpP0.Y = CfHem.Y + 3
              AddLineBP(dpP0, gdpMidFCenterPt)

              dpP0.X = FExtension
              dpP0.Y = CfHem.Y + 3
              dpP1.X = -2.75
              dpP1.Y = CfHem.Y

              dpP2.X = -3
              dpP2.Y = CfHem.Y

              AddArcBP(dpP0, dpP1, dpP2)
            Case Else
              AddLineBP(gdpMidFCenterPt, CfHem)

              'PUT TEXT ON CF
              dpP0.X = -0.125
              dpP0.Y = CfNeckPt.Y / 2
              DrawCFText(dpP0)
          End Select

        Case Else
          If iLayerNum = 131 Then
            AddLineBP(CfHem, CfNeckPt)
            ' On layer 131, FNeckline 19 adds a circle marking at the neck point.
            If udtStyle.FNeckline = 19 Then
              CircleMarking(CfNeckPt)
            End If
          Else
            'DRAW CF
            Select Case udtStyle.HemShape
              Case 4
                ' Component flag 2 ignores the arc hem shape and draws a straight CF.
                If giComponentFlag = 2 Then
                  AddLineBP(CfHem, CfNeckPt)
                Else
                  dpP0.X = CfHem.X
                  dpP0.Y = CfHem.Y + 3
                  AddLineBP(dpP0, CfNeckPt)

                  dpP0.X = FExtension
                  dpP0.Y = CfHem.Y + 3
                  dpP1.X = -2.75
                  dpP1.Y = CfHem.Y

                  dpP2.X = -3
                  dpP2.Y = CfHem.Y

                  AddArcBP(dpP0, dpP1, dpP2)
                End If
              Case Else
                AddLineBP(CfHem, CfNeckPt)
            End Select
          End If

          ' Stored in every non-FDarts-4 case, including layer 131.
          gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)

          'PUT TEXT ON CF
          If giComponentFlag = 2 Then
            dpP0.X = -0.125
            dpP0.Y = CfNeckPt.Y - 1
          Else
            dpP0.X = -0.125
            dpP0.Y = CfNeckPt.Y / 2
          End If
          DrawCFText(dpP0)
      End Select

      ' Garment type 1 gets a strip SeamAll wide to the right of CF: a parallel CF line plus top
      ' and bottom connectors.
      If giGarmentType = 1 Then
        If udtSetting.SeamAll > 0 Then
          dpP0.X = CfNeckPt.X + udtSetting.SeamAll
          dpP0.Y = CfNeckPt.Y
          dpP1.X = CfHem.X + udtSetting.SeamAll
          dpP1.Y = CfHem.Y
          DrawCF(dpP0, dpP1)

          dpP1.X = CfNeckPt.X + udtSetting.SeamAll
          dpP1.Y = CfNeckPt.Y
          DrawCF(CfNeckPt, dpP1)

          dpP1.X = CfHem.X + udtSetting.SeamAll
          dpP1.Y = CfHem.Y
          DrawCF(CfHem, dpP1)
        End If
      End If

      'DRAW SIDE FRONT HEM/CUT SEAM
      If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
        Select Case udtStyle.HemShape
          Case 1
            If udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" Then
              dpP0.X = FExtension + udtSetting.SeamAll
              dpP0.Y = CfHem.Y
              dpP1.X = FExtension + udtSetting.SeamAll
              dpP1.Y = CfHem.Y - HemAllowance
              DrawHemlineSeam(dpP0, dpP1)

              'FRONT SIDE HEM SEAM
              dpP0.X = FExtension
              dpP0.Y = CfHem.Y - HemAllowance
              dpP1.X = FExtension + udtSetting.SeamAll
              dpP1.Y = CfHem.Y - HemAllowance
              DrawHemlineSeam(dpP0, dpP1)

            End If
        End Select
      End If
    End If

  End Sub


  ''' <summary>
  ''' Draws a button placket folded from the front: CF line, a fold marking at FExtension, an outer
  ''' cut edge at three times FExtension, a hemline, and a hem seam out to that edge plus seam
  ''' allowance.
  ''' </summary>
  Friend Sub DrawButtonPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                      ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    DrawCF(CfNeckPt, CfHem)

    gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
    gdStartButton = CfNeckPt.Y

    'DRAW CF TEXT
    dpP0.X = 0
    dpP0.Y = CfNeckPt.Y - 2
    DrawCFText(dpP0)

    'DRAW 3 FOLDED LINES
    dpP0.X = FExtension
    dpP0.Y = CfHem.Y
    dpP1.X = FExtension
    dpP1.Y = CfNeckPt.Y
    DrawMarkings(dpP0, dpP1)

    dpP0.X = FExtension
    dpP0.Y = CfNeckPt.Y - 2
    DrawFoldlineText(dpP0)

    ' With FExtension 1 the fold marking is at X = 1 and the outer edge at X = 3.
    dpP0.X = FExtension * 3
    dpP0.Y = CfHem.Y
    dpP1.X = FExtension * 3
    dpP1.Y = CfNeckPt.Y
    AddLineBP(dpP0, dpP1)

    dpP1.X = FExtension * 3
    dpP1.Y = CfNeckPt.Y
    AddLineBP(CfNeckPt, dpP1)

    dpP0.X = FExtension * 3 'hemline
    dpP0.Y = CfHem.Y


    Select Case udtStyle.HemShape
      Case 1
        ' A shaped hemline is used only for HemShape 1 with hem treatment 0, a style outside the
        ' listed crop and oversized styles, and a garment type other than 5.
        If udtStyle.HemlineTreatment = 0 Then
          Select Case udtStyleText.UStyle
            Case "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
              AddLineBP(dpP0, CfHem)
            Case Else
              If giGarmentType = 5 Then
                AddLineBP(dpP0, CfHem)
              Else
                DrawHemline(dpP0, CfHem)
              End If

          End Select
        Else
          AddLineBP(dpP0, CfHem)
        End If

      Case Else
        AddLineBP(dpP0, CfHem)
    End Select


    'DRAW HEM SEAM
    If udtSetting.SeamAll > 0 Then

      If giGarmentType <> 5 Then
        If udtStyle.HemlineTreatment = 0 Then
          ' Hem shapes above 1 replace the hem depth with SeamAll; shapes 0 and 1 keep the
          ' supplied HemAllowance.
          If udtStyle.HemShape > 1 Then
            HemAllowance = udtSetting.SeamAll
          End If
          dpP0.X = CfHem.X
          dpP0.Y = CfHem.Y - HemAllowance
          ' The hem seam reaches SeamAll past the outer placket edge; e.g. FExtension 1 and
          ' SeamAll 0.5 give X = 3.5.
          dpP1.X = FExtension * 3 + udtSetting.SeamAll
          dpP1.Y = CfHem.Y - HemAllowance
          DrawHemlineSeam(dpP0, dpP1)

          dpP0.X = FExtension * 3 + udtSetting.SeamAll
          dpP0.Y = CfHem.Y
          dpP1.X = FExtension * 3 + udtSetting.SeamAll
          dpP1.Y = CfHem.Y - HemAllowance
          DrawHemlineSeam(dpP0, dpP1)
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Draws a hidden placket: CF line and hemline, three fold markings spaced from the button width,
  ''' an outer edge at FExtension, a stepped top edge, and a hem seam for plain hems.
  ''' </summary>
  Friend Sub DrawHiddenPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                                      ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
    Dim dX As Double

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    'Set center front hem x point
    If udtSetting.ButtonWidth < (3 / 4) Then dX = 1 / 4
    If udtSetting.ButtonWidth >= (3 / 4) Then dX = 2 / 4

    'DRAW CF TO FIN FRONT LENGTH
    DrawCF(CfHem, CfNeckPt)
    gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
    gdStartButton = CfNeckPt.Y

    'DRAW CF TEXT
    dpP0.X = -0.125
    dpP0.Y = CfNeckPt.Y / 2
    DrawCFText(dpP0)

    dpP0.X = FExtension
    dpP0.Y = CfHem.Y

    Select Case udtStyle.HemShape
      Case 1
        If giGarmentType = 5 Then
          AddLineBP(dpP0, CfHem)
        Else
          ' The hemline choice tests the text form of the hem treatment ("None"), while the hem
          ' seam below tests the numeric udtStyle.HemlineTreatment.
          If udtStyleText.HemlineTreatment = "None" Then
            DrawHemline(dpP0, CfHem)
          Else
            AddLineBP(dpP0, CfHem)
          End If


        End If
      Case Else
        AddLineBP(dpP0, CfHem)

    End Select

    'DRAW 3 FOLDED LINES
    dpP0.X = (udtSetting.ButtonWidth / 2) + dX
    dpP0.Y = CfHem.Y
    dpP1.X = (udtSetting.ButtonWidth / 2) + dX
    dpP1.Y = CfNeckPt.Y
    DrawMarkings(dpP0, dpP1)


    dpP0.X = ((udtSetting.ButtonWidth / 2) + dX) * 3
    dpP0.Y = CfHem.Y
    dpP1.X = ((udtSetting.ButtonWidth / 2) + dX) * 3
    ' The second fold marking and the outer edge rise 0.125 above the neck, so the top edge
    ' zigzags between the neck Y and 0.125 above it.
    dpP1.Y = CfNeckPt.Y + 0.125
    DrawMarkings(dpP0, dpP1)


    dpP0.X = ((udtSetting.ButtonWidth / 2) + dX) * 5 - 0.125
    dpP0.Y = CfHem.Y
    dpP1.X = ((udtSetting.ButtonWidth / 2) + dX) * 5 - 0.125
    dpP1.Y = CfNeckPt.Y

    DrawMarkings(dpP0, dpP1)

    ' The outer edge uses FExtension directly, independent of the fold positions derived from w.
    dpP0.X = FExtension
    dpP0.Y = CfHem.Y
    dpP1.X = FExtension
    dpP1.Y = CfNeckPt.Y + 0.125
    AddLineBP(dpP0, dpP1)


    dpP1.X = (udtSetting.ButtonWidth / 2) + dX
    dpP1.Y = CfNeckPt.Y
    AddLineBP(CfNeckPt, dpP1)

    'FRONT HIDDEN PLACKET TOP
    dpP0.X = (udtSetting.ButtonWidth / 2) + dX
    dpP0.Y = CfNeckPt.Y
    dpP1.X = ((udtSetting.ButtonWidth / 2) + dX) * 3
    dpP1.Y = CfNeckPt.Y + 0.125
    AddLineBP(dpP0, dpP1)

    dpP0.X = ((udtSetting.ButtonWidth / 2) + dX) * 3
    dpP0.Y = CfNeckPt.Y + 0.125
    dpP1.X = ((udtSetting.ButtonWidth / 2) + dX) * 5 - 0.125
    dpP1.Y = CfNeckPt.Y
    AddLineBP(dpP0, dpP1)

    dpP0.X = ((udtSetting.ButtonWidth / 2) + dX) * 5 - 0.125
    dpP0.Y = CfNeckPt.Y
    dpP1.X = FExtension
    dpP1.Y = CfNeckPt.Y + 0.125
    AddLineBP(dpP0, dpP1)

    'DRAW HEM SEAM
    If udtSetting.SeamAll > 0 Then
      ' Hem seam only for non-type-5 garments with numeric hem treatment 0 and HemShape 1.
      If giGarmentType <> 5 Then
        If udtStyle.HemlineTreatment = 0 Then

          Select Case udtStyle.HemShape
            Case 1
              dpP0.X = CfHem.X
              dpP0.Y = CfHem.Y - HemAllowance
              dpP1.X = FExtension + udtSetting.SeamAll
              dpP1.Y = CfHem.Y - HemAllowance
              DrawHemlineSeam(dpP0, dpP1)

              dpP0.X = FExtension + udtSetting.SeamAll
              dpP0.Y = CfHem.Y
              dpP1.X = FExtension + udtSetting.SeamAll
              dpP1.Y = CfHem.Y - HemAllowance
              DrawHemlineSeam(dpP0, dpP1)
          End Select
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Draws a surplice front measured from a centre-front origin at (0,0): a CF line only when the
  ''' hem lies below the origin, a wrap line from the front neck to the extension, the extension
  ''' edge, a hemline, and a hem seam for plain hems.
  ''' </summary>
  Friend Sub DrawSurpliceClosure(ByVal FExtension As Double, ByVal FNeckPt As Point2d, ByVal CfHem As Point2d,
                                 ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    ' The caller's centre-front neck point is not used; centre front always starts at the origin
    ' here.
    Dim CfNeckPt As New Point2d With {.X = 0, .Y = 0}
    Select Case giGarmentType
      Case 5 'leotard
        Select Case giComponentFlag
          ' Leotard leg component: a plain line from the hem to the origin, the wrap from
          ' gdpFNeckPt to (FExtension, 0), and an extension edge down to the hem when the hem Y is
          ' negative.
          Case 2 'leg
            dpP1.X = 0
            dpP1.Y = 0
            AddLineBP(CfHem, dpP1)

            dpP1.X = FExtension
            dpP1.Y = 0
            AddLineBP(gdpFNeckPt, dpP1)

            If CfHem.Y < 0 Then
              dpP0.X = FExtension
              dpP0.Y = 0
              dpP1.X = FExtension
              dpP1.Y = CfHem.Y
              AddLineBP(dpP0, dpP1)
            End If


          Case Else
            ' Other leotard components draw the CF from the hem up to Y 8, and the FNeckPt
            ' parameter is used only here, for the wrap line down to the extension at hem level.
            dpP1.X = 0
            dpP1.Y = 8
            DrawCF(CfHem, dpP1)

            dpP1.X = FExtension
            dpP1.Y = CfHem.Y
            AddLineBP(FNeckPt, dpP1)

        End Select
        ' Both leotard cases close the hem with a straight line out to the extension.
        dpP1.X = FExtension
        dpP1.Y = CfHem.Y
        AddLineBP(CfHem, dpP1)

      Case Else


        ' For non-leotards the CF is drawn only when the hem is below the origin; component flag 2
        ' makes it a plain line.
        If giComponentFlag = 2 Then
          If CfHem.Y < 0 Then
            AddLineBP(CfHem, CfNeckPt)
          End If
        Else
          If CfHem.Y < 0 Then
            DrawCF(CfHem, CfNeckPt)
          End If
        End If


        dpP1.X = FExtension
        ' A belted front ends the wrap line at KickPleatHeight on the extension; otherwise it ends
        ' at Y 0. It starts at the global gdpFNeckPt, not at FNeckPt.
        If udtStyle.BeltedFront Then
          dpP1.Y = udtSetting.KickPleatHeight
        Else
          dpP1.Y = 0
        End If
        AddLineBP(gdpFNeckPt, dpP1)

        If CfHem.Y < 0 Then
          dpP0.X = FExtension
          dpP0.Y = 0
          dpP1.X = FExtension
          dpP1.Y = CfHem.Y
          AddLineBP(dpP0, dpP1)
        End If


        'Add dpp1 to cfhem
        dpP1.X = FExtension
        dpP1.Y = CfHem.Y
        ' The hem is straight when a hem treatment is set, the hem is shaped, or the component
        ' flag is 2; only the remaining case gets DrawHemline.
        If udtStyle.HemlineTreatment > 0 Then
          AddLineBP(CfHem, dpP1)
        ElseIf udtStyle.HemShape > 1 Then
          AddLineBP(CfHem, dpP1)
        ElseIf giComponentFlag = 2 Then
          AddLineBP(CfHem, dpP1) 'ZF-276
        Else
          DrawHemline(CfHem, dpP1)
        End If
    End Select

    'DRAW HEM SEAM

    If udtSetting.SeamAll > 0 Then
      ' Garment types 3 and 5 get no hem seam; others need HemShape 1 and the text treatment
      ' "None".
      If giGarmentType <> 3 And giGarmentType <> 5 Then
        Select Case udtStyle.HemShape
          Case 1
            Select Case udtStyleText.HemlineTreatment
              Case "None"
                'FRONT LEFT HEM SEAM

                dpP0.X = FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

                'FRONT RIGHT HEM SEAM
                dpP0.X = 0
                dpP0.Y = CfHem.Y - HemAllowance


                dpP1.X = FExtension
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

                ' FRONT SIDE HEM SEAM
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End Select
        End Select

      End If
    End If

  End Sub

  ''' <summary>
  ''' Draws a diagonal closure: CF line, a short top edge to the extension 0.25 below the neck, a
  ''' diagonal from there back to the CF hem point, and a small hem seam corner at CF.
  ''' </summary>
  Friend Sub DrawDiagonalClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d,
                            ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    DrawCF(CfNeckPt, CfHem)

    dpP1.X = FExtension
    dpP1.Y = CfNeckPt.Y - 0.25
    AddLineBP(CfNeckPt, dpP1)

    dpP0.X = FExtension
    dpP0.Y = CfNeckPt.Y - 0.25
    AddLineBP(dpP0, CfHem)

    ' The hem seam is drawn whenever seam allowance is on, whatever the hem shape or garment type:
    ' a SeamAll-wide horizontal HemAllowance past the hem and a vertical at X = SeamAll. With
    ' SeamAll 0.5, HemAllowance 1 and hem Y 20, it runs at Y 19 from X 0 to 0.5.
    If udtSetting.SeamAll > 0 Then

      dpP0.X = 0
      dpP0.Y = CfHem.Y - HemAllowance
      dpP1.X = udtSetting.SeamAll
      dpP1.Y = CfHem.Y - HemAllowance
      DrawHemlineSeam(dpP0, dpP1)

      dpP0.X = udtSetting.SeamAll
      dpP0.Y = CfHem.Y
      dpP1.X = udtSetting.SeamAll
      dpP1.Y = CfHem.Y - HemAllowance
      DrawHemlineSeam(dpP0, dpP1)
    End If
  End Sub


  ''' <summary>
  ''' Variant entry point that takes the neck point from the caller and shortens the hem by the CF
  ''' extension setting, then dispatches on the closure code in the same way.
  ''' </summary>
  Friend Sub DrawAlternateCenterFront(ByVal CfNeckPt As Point2d, ByVal FrontFinLength As Double,
                            ByVal FExtension As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    ' Hem Y is the finished length minus the CF extension; e.g. 24 - 2 gives 22.
    Dim CfHem As New Point2d With {.X = CfNeckPt.X, .Y = FrontFinLength - udtSetting.CfExtension}
    Dim dpFn As New Point2d With {.X = gdpFNeckPt.X, .Y = gdpFNeckPt.Y}

    'check closure style
    Select Case udtStyle.UClosure
      ' Code 16 is missing here, so that closure code draws nothing on this path.
      Case 0, 6 ' no closure
        DrawFrontNoClosure(CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 1 To 2 'single and double breasted
        DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 4 ' button placket closure
        DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 5 ' hidden placket
        DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 10 ' surplice
        DrawSurpliceClosure(FExtension, dpFn, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 12 ' diagonal
        DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

      Case 3, 14 ' zippers
        DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)

    End Select

    ' gdCFLength is updated only for the Jeans style, and only after the closure has been drawn.
    Select Case udtStyleText.UStyle
      Case "Jeans"
        gdCFLength = LINELENGTH(CfNeckPt, CfHem)
    End Select

  End Sub

End Module
