Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports System.Reflection

Module modSetPantsVisible

    ''' <summary>
    ''' This is shared scratch state. It is only meaningful right after the GetGalleryItemIndex call
    ''' that sets it.
    ''' </summary>
    Private iIndex As Integer = 0
  ''' <summary>
  ''' This is shared by the procedures below. Each one reassigns it to group 0 of galleryStyle
  ''' before use, so the initial empty group is never read.
  ''' </summary>
  Private GalleryGrp As New GalleryItemGroup
  ''' <summary>
  ''' This is always False, so every call that passes it hides the item. It has the same effect as
  ''' the literal False used in SetPantsClosureVisibleByWaist.
  ''' </summary>
  Private ReadOnly bVisible As Boolean = False

  'set garment counts based on waistband selection
  Friend Sub SetPantCounts(ByVal sStyleGroup As String)

    Try

      ' These keys use spaced names such as "Pant Leg Style". SetPantStylesVisible uses
      ' "PantLegStyle" instead. An unmatched key does nothing.
      Select Case sStyleGroup

        Case "Dart Style"
          ' Any dart style change forces leg style 1. The numeric udtStyle value and the
          ' udtStyleText label are always set as a pair so they stay in step.
          udtStyle.PantLegStyle = 1
          udtStyleText.PantLegStyle = "Slim Cut"
          LoadPantsOptionCounts()

        Case "Waistline"
          Select Case udtStyle.LWaist
            Case 3, 5, 7, 8 'sailor band, no band, belt loops, sailor
              udtCount.NumFWaistDarts = False
            Case Else
              LoadPantsOptionCounts()
          End Select

          Select Case udtStyle.LWaist
            Case 3, 4, 7, 8 'belt, no waist yoke, belt loops, sailor
              udtCount.NumBWaistDarts = False
            Case Else
              LoadPantsOptionCounts()
          End Select

          ' WaistFit 3 is what later keeps closure item 11 visible in
          ' SetPantsClosureVisibleByWaist. Every other value hides it there.
          Select Case udtStyle.LWaist
            Case 3, 4, 5, 7, 8 'belt, no waist yoke, no band, belt loops, sailor
              udtStyle.WaistFit = 3  'fit to waist
            Case Else
              udtStyle.WaistFit = 1  'no fit options
          End Select

          ' For waistlines 3, 7 and 8, the closure count is switched off and the closure goes to
          ' 0. Otherwise the closure dropdown is rebuilt.
          Select Case udtStyle.LWaist
            Case 3, 7, 8 'belt, belt loops, sailor
              udtCount.LClosure = False
              udtStyle.LClosure = 0
              udtStyleText.LClosure = "No Closure"
            Case Else
              LoadPantsOptionCounts() 'update closure dropdown
          End Select


        Case "Pant Leg Style"
          Select Case udtStyle.PantLegStyle
            Case 3, 5 'chevron, shorts
              udtCount.PantsHemline = False
              udtStyle.PantsHemline = 0
              udtStyleText.PantsHemline = "None"
            Case Else
              LoadPantsOptionCounts()
          End Select

          Select Case udtStyle.PantLegStyle
            Case 3, 4, 5 'chevron, pedal pusher, shorts
              ' Length options 1 to 3 become 5, while 4 and 5 are kept. GetPantLength then
              ' recomputes the length from the new option.
              If udtStyle.PantLenOption < 4 Then
                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
                GetPantLength()
              End If
          End Select

        Case "Hemline"
          Select Case udtStyle.PantsHemline
            Case 1 'sweatbottom
              ' A sweatbottom hemline switches off the length option count and pins the length
              ' option to 5.
              udtCount.PantLenOption = False
              udtStyle.PantLenOption = 5
              udtStyleText.PantLenOption = "Pant" 'turn off long/short option
              GetPantLength()
            Case Else
              LoadPantsOptionCounts()
          End Select

      End Select

    Catch ex As Exception
      ' Reports the name of this procedure to GeneralError.
      Dim sProcName As String = MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  Friend Sub SetPantStylesVisible(ByVal sStyleGroup As String)

    Try
      ' Group 0 is the only group read. A gallery with no groups throws here, and the Catch below
      ' handles it.
      GalleryGrp = CType(galleryStyle.Gallery.Groups(0), GalleryItemGroup) 'design group

      Select Case sStyleGroup
        ' Goes to a procedure with no Try of its own, so its exceptions are caught by this
        ' procedure's handler.
        Case "Waistline" '2 sets these after skirt waistlines visible called
          Call SetPantWaistlinesVisibleByStyle()
        Case "NumFWaistDarts"
          If udtStyle.LDarts = 2 Then 'darts
            SetGalleryItemVisible(GalleryGrp, 0, bVisible) 'one dart
            SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'four darts
            ' Values 0 and 3 are replaced by 1 before the lookup. This keeps the checked item from
            ' landing on those values.
            If udtStyle.NumFWaistDarts = 0 Or udtStyle.NumFWaistDarts = 3 Then udtStyle.NumFWaistDarts = 1
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.NumFWaistDarts)
            GalleryGrp.Items(iIndex).Checked = True
          End If
        Case "Closure"
          ' Only these styles recompute closures. For any other style the closure gallery is left
          ' as it is.
          Select Case udtStyleText.LStyle
            Case "Classic", "Hip Huggers", "Classic Jeans", "Convertible", "Briefs", "Boyfriend", "No Sideseam",
                 "No Ss Boyfriend" 'closure styles
              Call SetPantsClosureVisibleByWaist()
          End Select
        Case "PantLegStyle"
          Select Case udtStyleText.LStyle
            Case "No Sideseam"
              SetGalleryItemVisible(GalleryGrp, 1, bVisible) 'chevron
              SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'slim cut
              SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'pedal pusher
              ' The stored leg style is moved to 2 only when it is one of the values whose items
              ' were just hidden. Other values are kept.
              Select Case udtStyle.PantLegStyle
                Case 1, 3, 5 'slim cut, chevron, pedal pusher
                  udtStyle.PantLegStyle = 2
                  udtStyleText.PantLegStyle = "Tapered" 'change to tapered
              End Select
            Case "Chevron"
              SetGalleryItemVisible(GalleryGrp, 2, bVisible) 'tapered
              SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'pedal pusher
              SetGalleryItemVisible(GalleryGrp, 4, bVisible) 'palazzo
              Select Case udtStyle.PantLegStyle
                Case 2, 4, 5 'tapered, palazzo, pedal pusher
                  udtStyle.PantLegStyle = 1
                  udtStyleText.PantLegStyle = "Slim Cut" 'slim cut
              End Select
          End Select
          ' The lookup runs after any reset, so the item checked is the one for the final value.
          iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.PantLegStyle)
          GalleryGrp.Items(iIndex).Checked = True
        Case "PantLength"
          Select Case udtStyleText.LStyle
            Case "Chevron"
              SetGalleryItemVisible(GalleryGrp, 1, bVisible) 'regular
              SetGalleryItemVisible(GalleryGrp, 2, bVisible) 'long
              SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'short
          End Select
          ' Length options 1 to 3 become 5 only for "Chevron".
          Select Case udtStyle.PantLenOption
            Case 1, 2, 3
              If udtStyleText.LStyle = "Chevron" Then
                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
              End If
          End Select

          Select Case udtStyle.PantLegStyle
            Case 3, 5
              SetGalleryItemVisible(GalleryGrp, 1, bVisible) 'regular
              SetGalleryItemVisible(GalleryGrp, 2, bVisible) 'long
              SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'short

              If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then
                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
                GetPantLength()
                ' CInt rounds to the nearest whole number, with halves going to the even one. For
                ' example, 38.4 × 2 = 76.8 gives "77", but 76.5 gives "76".
                cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
              End If
          End Select

          iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.PantLenOption)
          GalleryGrp.Items(iIndex).Checked = True
        Case "Hemline"
          Call SetPantHemlinesVisibleByStyle()
        Case "IntegratedPocket"
          Call SetIntegratedPantsPocketsVisible()
      End Select

    Catch ex As Exception
      Dim sProcName As String = MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  Friend Sub SetPantWaistlinesVisibleByStyle()
    'control the display and checking of waistlines
    'will DESELECT any waistlines set at 'False' in this procedure
    'index numbers represent waistline gallery positions
    'zero based

    GalleryGrp = CType(galleryStyle.Gallery.Groups(0), GalleryItemGroup) 'design group

    ' Each style hides the waistlines it cannot use. If the current waistline is one of them, it
    ' resets to 1 ("Waistband"), or to 3 ("Full Elastic") for the styles that hide the waistband.
    Select Case udtStyleText.LStyle 'make visible
      Case "Classic Jeans"
        SetGalleryItemVisible(GalleryGrp, 2, bVisible) 'wb zipper
        SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'wb button
        SetGalleryItemVisible(GalleryGrp, 7, bVisible) 'belt loops
        SetGalleryItemVisible(GalleryGrp, 8, bVisible) 'sailor
        SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'casing
        SetGalleryItemVisible(GalleryGrp, 4, bVisible) 'no yoke
        Select Case udtStyle.LWaist
          Case 2, 3, 4, 5, 7, 8 'waistband, sailor band, no band, belt loops, sailor
            udtStyle.LWaist = 1 'set to band
            udtStyleText.LWaistline = "Waistband"
        End Select
      Case "Hip Huggers"
        SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'wb button
        SetGalleryItemVisible(GalleryGrp, 7, bVisible) 'belt loops
        SetGalleryItemVisible(GalleryGrp, 8, bVisible) 'sailor
        SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'casing
        SetGalleryItemVisible(GalleryGrp, 4, bVisible) 'no yoke
        Select Case udtStyle.LWaist
          Case 3, 4, 5, 7, 8 'sailor band, no band, belt loops, sailor
            udtStyle.LWaist = 1 'set to band
            udtStyleText.LWaistline = "Waistband"
        End Select
      Case "Panel", "Running Shorts"
        SetGalleryItemVisible(GalleryGrp, 1, bVisible) 'waistband
        SetGalleryItemVisible(GalleryGrp, 2, bVisible) 'wb zipper
        SetGalleryItemVisible(GalleryGrp, 6, bVisible) 'satin
        SetGalleryItemVisible(GalleryGrp, 8, bVisible) 'sailor
        SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'casing
        SetGalleryItemVisible(GalleryGrp, 4, bVisible) 'no yoke
        SetGalleryItemVisible(GalleryGrp, 9, bVisible) 'wide yoke fringe
        SetGalleryItemVisible(GalleryGrp, 10, bVisible) 'wide yoke beads
        Select Case udtStyle.LWaist
          Case 1, 2, 4, 5, 6, 8, 9, 10 'waistband, wb zipper wide yoke options
            udtStyle.LWaist = 3 'set to elastic
            udtStyleText.LWaistline = "Full Elastic"
        End Select
      Case "Briefs"
        SetGalleryItemVisible(GalleryGrp, 2, bVisible) 'wb zipper
        SetGalleryItemVisible(GalleryGrp, 9, bVisible) 'wide yoke fringe
        SetGalleryItemVisible(GalleryGrp, 10, bVisible) 'wide yoke beads
        Select Case udtStyle.LWaist
          Case 2, 9, 10 'wb zipper wide yoke options
            udtStyle.LWaist = 1 'set to band
            udtStyleText.LWaistline = "Waistband"
        End Select
      Case "Sailor"
        SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'wb button
        SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'casing
        SetGalleryItemVisible(GalleryGrp, 6, bVisible) 'satin
        SetGalleryItemVisible(GalleryGrp, 8, bVisible) 'sailor
        SetGalleryItemVisible(GalleryGrp, 7, bVisible) 'belt loops
        SetGalleryItemVisible(GalleryGrp, 9, bVisible) 'wide yoke fringe
        SetGalleryItemVisible(GalleryGrp, 10, bVisible) 'wide yoke beads
        Select Case udtStyle.LWaist
          Case 3, 5, 6, 7, 8, 9, 10 'waistband options
            udtStyle.LWaist = 1 'set to band
            udtStyleText.LWaistline = "Waistband"
        End Select
    End Select

    ' This runs after the style rules, so with darts (LDarts 2) it can hide more items and reset a
    ' waistline the style rules kept.
    If udtStyle.LDarts = 2 Then 'darts
      SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'no band
      SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'casing
      SetGalleryItemVisible(GalleryGrp, 7, bVisible) 'belt loops
      SetGalleryItemVisible(GalleryGrp, 8, bVisible) 'sailor
      Select Case udtStyle.LWaist
        Case 3, 5, 7, 8 'sailor band, no band, belt loops, sailor
          udtStyle.LWaist = 1 'set to band
          udtStyleText.LWaistline = "Waistband"
      End Select
    End If

    ' Unlike SetPantStylesVisible, this procedure has no Try. A failed lookup or check propagates
    ' to the caller.
    iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.LWaist)
    GalleryGrp.Items(iIndex).Checked = True 'make visible

  End Sub

  Friend Sub SetPantHemlinesVisibleByStyle()
    'set the visibility of the gallery items in the Hemline gallery
    'hemline index numbers are hardcoded in Hemline click event
    'index numbers represent hemline gallery positions
    'zero based

    GalleryGrp = CType(galleryStyle.Gallery.Groups(0), GalleryItemGroup) 'design group

    ' The order is hide, then reset, then check. This means the item checked at the end reflects
    ' the final hemline value.
    Select Case udtStyleText.LStyle 'make visible options in the gallery
      Case "Sweat Pants", "Convertible", "Panel", "No Sideseam", "Sailor", "No Ss Boyfriend"
        SetGalleryItemVisible(GalleryGrp, 1, bVisible) 'sweatbottoms
        SetGalleryItemVisible(GalleryGrp, 3, bVisible) 'patch

        Select Case udtStyle.PantsHemline
          Case 1, 3 'sweatbottoms, patch
            udtStyle.PantsHemline = 0  'set to standard
            udtStyleText.PantsHemline = "None"
        End Select
      Case "Boyfriend"
        SetGalleryItemVisible(GalleryGrp, 1, bVisible) 'sweatbottoms
        Select Case udtStyle.PantsHemline
          Case 1 'sweatbottoms
            udtStyle.PantsHemline = 0  'set to standard
            udtStyleText.PantsHemline = "None"
        End Select
    End Select

    ' This runs after the style rules, so a leg style of 3, 4 or 5 hides sweatbottoms even for
    ' styles that allowed them.
    Select Case udtStyle.PantLegStyle 'hide options not related to leg style
      Case 3, 4, 5 'chevron, palazzo, pedal
        SetGalleryItemVisible(GalleryGrp, 1, bVisible) 'sweatbottoms
        Select Case udtStyle.PantsHemline
          Case 1 'sweatbottoms
            udtStyle.PantsHemline = 0  'set to standard
            udtStyleText.PantsHemline = "None"
        End Select
    End Select

    If udtStyle.PantLegStyle <> 4 Then SetGalleryItemVisible(GalleryGrp, 5, bVisible) 'pp - hide cuffs for all but palazzo

    iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.PantsHemline)
    GalleryGrp.Items(iIndex).Checked = True 'make visible

  End Sub

  Friend Sub SetPantsClosureVisibleByWaist()

    Try
      GalleryGrp = CType(galleryStyle.Gallery.Groups(0), GalleryItemGroup) 'design group
      ' Waist-based rules run first. The style rules below can then reset the closure again, so
      ' the last matching rule decides the value.
      Select Case udtStyle.LWaist
        Case 1, 2, 6 'waistbands
          SetGalleryItemVisible(GalleryGrp, 0, bVisible) 'none
          SetGalleryItemVisible(GalleryGrp, 11, bVisible) 'no fit
          Select Case udtStyle.LClosure
            Case 0, 11 'none, no fit
              udtStyle.LClosure = 3
              udtStyleText.LClosure = "Front Zipper"
          End Select

        Case 3 'sailor band
          ' The literal False hides the item exactly as bVisible does.
          SetGalleryItemVisible(GalleryGrp, 8, False) 'side loop
          SetGalleryItemVisible(GalleryGrp, 9, False) 'tab closure
          Select Case udtStyle.LClosure
            Case 8, 9 'side loop, tab closure
              udtStyle.LClosure = 0
              udtStyleText.LClosure = "No Closure"
          End Select

        Case 5 'no band
          SetGalleryItemVisible(GalleryGrp, 11, bVisible) 'no fit
          SetGalleryItemVisible(GalleryGrp, 3, False) 'front button
          SetGalleryItemVisible(GalleryGrp, 8, False) 'side loop
          SetGalleryItemVisible(GalleryGrp, 9, False) 'tab closure
          Select Case udtStyle.LClosure
            Case 3, 8, 9, 11 'front button, side loop,tab closure, no fit
              ' For waistline 5 the fallback closure is 6. Most other resets fall back to 3.
              udtStyle.LClosure = 6 'back zipper
              udtStyleText.LClosure = "Back Zipper"
          End Select

        Case 4 'no waist yoke
          SetGalleryItemVisible(GalleryGrp, 6, False) 'back zipper
          SetGalleryItemVisible(GalleryGrp, 11, bVisible) 'no fit
          Select Case udtStyle.LClosure
            Case 6, 11 'back zipper, no fit
              udtStyle.LClosure = 3
              udtStyleText.LClosure = "Front Zipper"
          End Select

        Case 8 'sailor
          SetGalleryItemVisible(GalleryGrp, 8, False) 'side loop
          SetGalleryItemVisible(GalleryGrp, 9, False) 'tab closure
          SetGalleryItemVisible(GalleryGrp, 11, bVisible) 'no fit
          Select Case udtStyle.LClosure
            Case 8, 9, 11 'side loop, tab closure, no fit
              udtStyle.LClosure = 3
              udtStyleText.LClosure = "Front Zipper"
          End Select
      End Select

      ' These style rules run after the waist rules, so they override any closure value chosen
      ' above.
      Select Case udtStyleText.LStyle
        Case "Hip Huggers"
          SetGalleryItemVisible(GalleryGrp, 13, bVisible) 'side zipper
          SetGalleryItemVisible(GalleryGrp, 11, bVisible) 'fitted
          Select Case udtStyle.LClosure
            Case 11, 13 'fitted, side zipper
              udtStyle.LClosure = 3
              udtStyleText.LClosure = "Front Zipper"
          End Select

        Case "No Sideseam", "No Ss Boyfriend"
          SetGalleryItemVisible(GalleryGrp, 13, bVisible) 'side zipper
          SetGalleryItemVisible(GalleryGrp, 11, bVisible) 'fitted
          SetGalleryItemVisible(GalleryGrp, 7, bVisible) 'elastic
          Select Case udtStyle.LClosure
            Case 7, 11, 13 'side zipper, fitted, elastic
              udtStyle.LClosure = 3
              udtStyleText.LClosure = "Front Zipper"
          End Select
      End Select

      ' This links to SetPantCounts. Only waistlines given WaistFit 3 there keep item 11
      ' available.
      If udtStyle.WaistFit <> 3 Then
        SetGalleryItemVisible(GalleryGrp, 11, bVisible) 'no closure must be set or fitted
      End If

      'iIndex is getting the closure items from the Closure property
      iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.LClosure)
      GalleryGrp.Items(iIndex).Checked = True 'make visible

    Catch ex As Exception
      ' Reports the name of this procedure to GeneralError.
      Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

End Module
