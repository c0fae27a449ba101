''' <summary>
''' Maps a designer navigation item name to the gallery content it should show, with one routine for
''' each garment family: tops, jumpsuits, pants and fit garments. Each routine resets the shared
''' frame to its first page and matches the item string against its Select Case list. On a match it
''' updates the shared gsCurrentNav and fills one or more of the galleries held in modGlobalControls
''' through LoadStyleOptions, passing the routine's options-source name and a key for that item.
''' Some items then call a visibility or enable helper, and items that fill several galleries at
''' once switch the frame to its second page. Exceptions are caught and passed to GeneralError along
''' with the routine's own name.
''' </summary>
Module modDesignerNavigation

    ''' <summary>
    ''' Navigation for tops. The frame starts on navPage1 and all four galleries are hidden while
    ''' content is loaded. The matching case fills the galleries, and they are made visible again
    ''' after the Select.
    ''' </summary>
    Friend Sub TopsNavigation(ByVal sNavItem As String)
        ' Every LoadStyleOptions call in this routine uses this source name as its second
        ' argument. JumpsuitNavigation uses the same value, so the two routines load from one
        ' option set.
        Dim sOptions As String = "UpperStyleOptions"

        Try
            ' Single-gallery items stay on this page. Items that fill galleryOptions1 to
            ' galleryOptions3 override it later by selecting navPage2, so this reset must come
            ' first.
            modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage1
            ' The galleries stay hidden while they are reloaded. If anything in the Try block
            ' throws, control goes to the Catch and skips the lines that show them again, so they
            ' remain hidden.
            modGlobalControls.galleryStyle.Visible = False
            modGlobalControls.galleryOptions1.Visible = False
            modGlobalControls.galleryOptions2.Visible = False
            modGlobalControls.galleryOptions3.Visible = False

            ' There is no Case Else. An unknown item loads nothing and leaves gsCurrentNav
            ' unchanged, but the galleries are still made visible again with their previous
            ' contents.
            Select Case sNavItem

                Case "Yokes"

                    ' Every case in this routine copies gsPreviousNav into gsCurrentNav before
                    ' loading. The third LoadStyleOptions argument is therefore the previous
                    ' navigation value, not the item text that was matched.
                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Yokes")

                Case "Yoke Seam"

                    gsCurrentNav = gsPreviousNav

                    ' This item fills two galleries. For the second one, the third argument is the
                    ' literal "Yoke Style" rather than gsCurrentNav, so only the first gallery is
                    ' tied to the navigation value.
                    LoadStyleOptions(modGlobalControls.galleryOptions1, sOptions, gsCurrentNav, "YokeSeam")
                    LoadStyleOptions(modGlobalControls.galleryOptions2, sOptions, "Yoke Style", "YokeStyle")

                    ' This runs after both galleries are loaded. The same order (load both, then
                    ' call the helper, then switch pages) is used for Peplum Style and Shawl
                    ' Collar Style.
                    SetYokeStylesEnabled()

                    'show page 2 tab and hide page 1 tab
                    modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage2

                Case "Peplum Style"

                    gsCurrentNav = gsPreviousNav

                    ' Peplum pairs its own options in galleryOptions1 with the "Belts" set in
                    ' galleryOptions2, then applies SetPeplumStylesEnabled before moving to page
                    ' 2.
                    LoadStyleOptions(modGlobalControls.galleryOptions1, sOptions, gsCurrentNav, "PeplumStyle")
                    LoadStyleOptions(modGlobalControls.galleryOptions2, sOptions, "Belts", "Belts")

                    SetPeplumStylesEnabled()

                    'show page 2 tab and hide page 1 tab
                    modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage2

                Case "Kimono/Dolman Underarm Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "KimonoSeam")

                Case "Front Neckline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "FNeck")

                    ' SetStylesVisible follows the neckline, closure, dart, torso dart count,
                    ' hemline treatment and hem shape items. Other single-gallery items here, such
                    ' as Waist Fit or Collar Band, call no helper after loading.
                    SetStylesVisible()

                Case "Back Neckline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BNeck")

                    SetStylesVisible()

                Case "Front Closure"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "UClosure")

                    SetStylesVisible()

                Case "Back Closure"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BClosure")

                    SetStylesVisible()

                Case "Front Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "FDarts")

                    SetStylesVisible()

                Case "Back Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BDarts")

                    SetStylesVisible()

                Case "Number Front Torso Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumFTorsoDarts")

                    SetStylesVisible()

                Case "Number Back Torso Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumBTorsoDarts")

                    SetStylesVisible()

                Case "Waist Fit"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "WaistFit")

                Case "Center Back Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CbStyle")

                Case "Sleeve Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveStyle")

                    ' SetSleeveComponentCounts is called before the visibility helper for both
                    ' Sleeve Style and Sleeve Length. The other sleeve items skip it.
                    SetSleeveComponentCounts()
                    SetSleeveStylesVisible()

                Case "Sleeve Length"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveLenOption")

                    SetSleeveComponentCounts()
                    ' The sleeve length, seam, hem shape and cuff helpers all receive
                    ' gsCurrentNav, which at this point holds the value just copied from
                    ' gsPreviousNav.
                    SetSleeveLengthVisible(gsCurrentNav)

                Case "Sleeve Underarm Seam"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveSeam")

                    SetSleeveSeamVisible(gsCurrentNav)

                Case "Sleeve Hemline Shape"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveHemShape")

                    SetSleeveHemShapeVisible(gsCurrentNav)

                Case "Sleeve Cuff"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveCuff")

                    SetSleeveCuffsVisible(gsCurrentNav)

                Case "Sleeve Placket"

                    gsCurrentNav = gsPreviousNav

                    ' gsCurrentNav is still updated here, but the load uses the literal "Sleeve
                    ' Placket" as its third argument instead. No helper runs for this item.
                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, "Sleeve Placket", "SleevePlacket")

                Case "Raglan Sleeve Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveRaglan")

                Case "Collar Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarStyle")

                    SetCollarStylesVisible()

                Case "Collar Styleline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarStyleline")

                Case "Collar Band"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarBand")

                Case "Collar Roll Type"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarRollType")

                Case "Shawl Collar Style"

                    gsCurrentNav = gsPreviousNav

                    ' Shawl collar fills galleryOptions1 and galleryOptions2. The notch-shape
                    ' gallery uses a literal caption, and SetShawlCollarNotchesEnabled runs only
                    ' after both are filled.
                    LoadStyleOptions(modGlobalControls.galleryOptions1, sOptions, gsCurrentNav, "CollarShawlType")
                    LoadStyleOptions(modGlobalControls.galleryOptions2, sOptions, "Shawl Notch Shape", "CollarShawlNotch")

                    SetShawlCollarNotchesEnabled()

                    'show page 2 tab and hide page 1 tab
                    modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage2

                Case "Lapel Style"

                    gsCurrentNav = gsPreviousNav

                    ' Lapel Style is the only tops item that fills all three option galleries.
                    ' Unlike the other multi-gallery cases, it calls no enable helper before
                    ' switching to page 2.
                    LoadStyleOptions(modGlobalControls.galleryOptions1, sOptions, gsCurrentNav, "CollarLapelStyle")
                    LoadStyleOptions(modGlobalControls.galleryOptions2, sOptions, "Lapel Shape", "CollarLapelShape")
                    LoadStyleOptions(modGlobalControls.galleryOptions3, sOptions, "Collar Notch Shape", "CollarNotchShape")

                    'show page 2 tab and hide page 1 tab
                    modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage2

                Case "Facings and Lining"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Linings")

                Case "Hemline Sweep"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "HemlineSweep")

                Case "Hemline Treatment"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "HemlineTreatment")

                    SetStylesVisible()

                Case "Hem Shape"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "FHemShape")

                    SetStylesVisible()

                Case "Pleats"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Pleats")

                    ' Pleats uses its own helper, SetUpperPleatOptionsVisible, instead of the
                    ' shared SetStylesVisible.
                    SetUpperPleatOptionsVisible()

                Case "Jacket Length"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Length")

                Case "Integrated Pocket"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "IntegratedPocket")

                    ' The tops pocket item calls the shirt-pocket helper and leaves the navigation
                    ' buttons alone, unlike the matching jumpsuit case.
                    SetIntegratedShirtPocketsVisible()

                Case "Style"

                    gsCurrentNav = gsPreviousNav

                    ' Style reloads the main style list through LoadMainStyles, which takes no
                    ' gallery or options source from this routine.
                    LoadMainStyles()

            End Select

            ' These lines run for any matched or unmatched item as long as nothing threw. They
            ' restore all four galleries, including ones the chosen case did not load.
            modGlobalControls.galleryStyle.Visible = True
            modGlobalControls.galleryOptions1.Visible = True
            modGlobalControls.galleryOptions2.Visible = True
            modGlobalControls.galleryOptions3.Visible = True

        Catch ex As Exception
            ' Reflection returns this routine's own name, so GeneralError can report where the
            ' failure happened without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Navigation for jumpsuits. It follows the tops routine and reads the same options source, but
    ''' it drops the peplum, facings, hemline sweep, hem shape, pleats and jacket length items. It
    ''' adds waist dart counts and pant and leotard leg items, and uses SetJumpsuitStylesVisible
    ''' wherever tops uses SetStylesVisible.
    ''' </summary>
    Friend Sub JumpsuitNavigation(ByVal sNavItem As String)
        Dim sOptions As String = "UpperStyleOptions"

        Try
            ' As in TopsNavigation, the frame returns to page 1 and every gallery is hidden before
            ' the matching case runs.
            modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage1
            modGlobalControls.galleryStyle.Visible = False
            modGlobalControls.galleryOptions1.Visible = False
            modGlobalControls.galleryOptions2.Visible = False
            modGlobalControls.galleryOptions3.Visible = False

            ' Unmatched items fall through with nothing loaded, and the galleries are shown again
            ' afterwards.
            Select Case sNavItem

                Case "Yokes"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Yokes")

                Case "Yoke Seam"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryOptions1, sOptions, gsCurrentNav, "YokeSeam")
                    LoadStyleOptions(modGlobalControls.galleryOptions2, sOptions, "Yoke Style", "YokeStyle")

                    SetYokeStylesEnabled()

                    'show page 2 tab and hide page 1 tab
                    modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage2

                Case "Kimono/Dolman Underarm Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "KimonoSeam")

                Case "Front Neckline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "FNeck")

                    ' This is the jumpsuit-specific visibility helper. It follows the neckline,
                    ' closure, dart, torso dart count, hemline treatment, pant leg and leotard leg
                    ' items.
                    SetJumpsuitStylesVisible()

                Case "Back Neckline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BNeck")

                    SetJumpsuitStylesVisible()

                Case "Front Closure"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "UClosure")

                    SetJumpsuitStylesVisible()

                Case "Back Closure"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BClosure")

                    SetJumpsuitStylesVisible()

                Case "Front Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "FDarts")

                    SetJumpsuitStylesVisible()

                Case "Back Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BDarts")

                    SetJumpsuitStylesVisible()

                Case "Number Front Torso Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumFTorsoDarts")

                    SetJumpsuitStylesVisible()

                Case "Number Back Torso Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumBTorsoDarts")

                    SetJumpsuitStylesVisible()

                Case "Number Front Waist Darts"

                    ' These two waist dart items are the only ones in this routine that set
                    ' gsCurrentNav to the item's own name instead of gsPreviousNav. The load
                    ' therefore receives "Number Front Waist Darts" or "Number Back Waist Darts"
                    ' as its third argument.
                    gsCurrentNav = "Number Front Waist Darts"

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumFWaistDarts")

                Case "Number Back Waist Darts"

                    gsCurrentNav = "Number Back Waist Darts"

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumBWaistDarts")

                Case "Waist Fit"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "WaistFit")

                Case "Center Back Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CbStyle")

                Case "Sleeve Style"

                    gsCurrentNav = gsPreviousNav

                    ' Sleeve handling matches TopsNavigation case for case: component counts
                    ' first, then the visibility helper.
                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveStyle")

                    SetSleeveComponentCounts()
                    SetSleeveStylesVisible()

                Case "Sleeve Length"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveLenOption")

                    SetSleeveComponentCounts()
                    SetSleeveLengthVisible(gsCurrentNav)

                Case "Sleeve Underarm Seam"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveSeam")

                    SetSleeveSeamVisible(gsCurrentNav)

                Case "Sleeve Hemline Shape"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveHemShape")

                    SetSleeveHemShapeVisible(gsCurrentNav)

                Case "Sleeve Cuff"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveCuff")

                    SetSleeveCuffsVisible(gsCurrentNav)

                Case "Sleeve Placket"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, "Sleeve Placket", "SleevePlacket")

                Case "Raglan Sleeve Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "SleeveRaglan")

                Case "Collar Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarStyle")

                    SetCollarStylesVisible()

                Case "Collar Styleline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarStyleline")

                Case "Collar Band"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarBand")

                Case "Collar Roll Type"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "CollarRollType")

                Case "Shawl Collar Style"

                    gsCurrentNav = gsPreviousNav

                    ' Same two-gallery shawl layout as in TopsNavigation, with the enable helper
                    ' run after both loads.
                    LoadStyleOptions(modGlobalControls.galleryOptions1, sOptions, gsCurrentNav, "CollarShawlType")
                    LoadStyleOptions(modGlobalControls.galleryOptions2, sOptions, "Shawl Notch Shape", "CollarShawlNotch")
                    SetShawlCollarNotchesEnabled()

                    'show page 2 tab and hide page 1 tab
                    modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage2

                Case "Lapel Style"

                    gsCurrentNav = gsPreviousNav

                    ' This fills all three option galleries, then moves to page 2, as in the tops
                    ' routine.
                    LoadStyleOptions(modGlobalControls.galleryOptions1, sOptions, gsCurrentNav, "CollarLapelStyle")
                    LoadStyleOptions(modGlobalControls.galleryOptions2, sOptions, "Lapel Shape", "CollarLapelShape")
                    LoadStyleOptions(modGlobalControls.galleryOptions3, sOptions, "Collar Notch Shape", "CollarNotchShape")

                    'show page 2 tab and hide page 1 tab
                    modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage2

                Case "Hemline Treatment"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "HemlineTreatment")

                    SetJumpsuitStylesVisible()

                Case "Pant Leg Style"

                    gsCurrentNav = gsPreviousNav

                    ' Pant Leg Style gets the jumpsuit visibility pass, but Pant Length below
                    ' loads its gallery with no helper.
                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "PantLegStyle")

                    SetJumpsuitStylesVisible()

                Case "Pant Length"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "PantLength")

                Case "Leotard Leg Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "LeotardLegStyle")

                    SetJumpsuitStylesVisible()

                Case "Integrated Pocket"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "IntegratedPocket")

                    ' This pocket item calls the jumpsuit pocket helper instead of the shirt one
                    ' used for tops.
                    SetIntegratedJumpsuitPocketsVisible()

                    ' Only this case changes the navigation buttons: Next is disabled and Draft
                    ' enabled. No case in this routine turns navNext back on.
                    modGlobalControls.navNext.Enabled = False
                    modGlobalControls.navDraft.Enabled = True

                Case "Style"

                    gsCurrentNav = gsPreviousNav

                    ' Style reloads the main style list and leaves gsCurrentNav holding the
                    ' previous navigation value.
                    LoadMainStyles()

            End Select

            ' The galleries are shown again after any case completes without an exception, as in
            ' the tops routine.
            modGlobalControls.galleryStyle.Visible = True
            modGlobalControls.galleryOptions1.Visible = True
            modGlobalControls.galleryOptions2.Visible = True
            modGlobalControls.galleryOptions3.Visible = True

        Catch ex As Exception
            ' The current method's name, "JumpsuitNavigation", is passed to GeneralError together
            ' with the exception.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Navigation for pants. Unlike the tops and jumpsuit routines, it never hides or re-shows the
    ''' galleries, and no case here switches to navPage2.
    ''' </summary>
    Friend Sub PantsNavigation(ByVal sNavItem As String)
        ' All pants items load from this options source. Each case passes the same key to
        ' LoadStyleOptions as its fourth argument and to SetPantStylesVisible.
        Dim sOptions As String = "PantsOptions"

        ' The page reset is placed before the Try, so it is outside the Catch that reports errors
        ' for the rest of this routine.
        modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage1

        Try

            ' Every case except Style copies gsPreviousNav into gsCurrentNav. Unknown items do
            ' nothing.
            Select Case sNavItem

                Case "Waistline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Waistline")

                    ' SetPantStylesVisible receives the item's key, for example "Waistline" for
                    ' the Waistline item, so one helper handles every pants item.
                    SetPantStylesVisible("Waistline")

                Case "Dart Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "DartStyle")

                    SetPantStylesVisible("DartStyle")

                Case "Pant Leg Style"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "PantLegStyle")

                    SetPantStylesVisible("PantLegStyle")

                Case "Pant Length"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "PantLength")

                    SetPantStylesVisible("PantLength")

                Case "Number Front Waist Darts"

                    gsCurrentNav = gsPreviousNav

                    ' The key "NumFWaistDarts" matches the one used in JumpsuitNavigation, but it
                    ' is read here from the pants options source.
                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumFWaistDarts")

                    SetPantStylesVisible("NumFWaistDarts")

                Case "Number Back Waist Darts"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "NumBWaistDarts")

                    SetPantStylesVisible("NumBWaistDarts")

                Case "Closure"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Closure")

                    SetPantStylesVisible("Closure")

                Case "Hemline"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "Hemline")

                    SetPantStylesVisible("Hemline")

                Case "Integrated Pocket"

                    gsCurrentNav = gsPreviousNav

                    LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "IntegratedPocket")

                    SetPantStylesVisible("IntegratedPocket")

                Case "Style"

                    ' Here Style sets gsCurrentNav to the literal "Style" before reloading main
                    ' styles, whereas the tops and jumpsuit routines copy gsPreviousNav.
                    gsCurrentNav = "Style"

                    LoadMainStyles()

            End Select
        Catch ex As Exception
            ' The routine name from reflection identifies this failure as coming from pants
            ' navigation.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Navigation for fit garments, loading from the "FitGarmentOptions" source. Each dart item
    ''' runs only when its flag in udtCount is True. When the flag is False, the call only resets
    ''' the frame to page 1: gsCurrentNav, the gallery and the buttons are left as they were.
    ''' </summary>
    Friend Sub FitGarmentNavigation(ByVal sNavItem As String)
        Dim sOptions As String = "FitGarmentOptions"

        modGlobalControls.navFrame.SelectedPage = modGlobalControls.navPage1

        Try

            Select Case sNavItem

                ' The only Catch handling in this routine covers the Select. The page reset above
                ' runs before the Try.
                Case "Number Front Waist Darts"

                    ' This is a Boolean flag in the shared udtCount structure. When it is False,
                    ' the gallery is not loaded for this item.
                    If udtCount.NumFWaistDarts = True Then

                        ' Fit garment cases record the item's own name as gsCurrentNav instead of
                        ' copying gsPreviousNav.
                        gsCurrentNav = "Number Front Waist Darts"

                        ' The key here is "FWaistDarts", not the "NumFWaistDarts" used by the
                        ' pants and jumpsuit routines. The front waist dart case leaves the
                        ' navigation buttons unchanged.
                        LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "FWaistDarts")
                    End If

                Case "Number Back Waist Darts"

                    If udtCount.NumBWaistDarts = True Then

                        gsCurrentNav = "Number Back Waist Darts"

                        ' The back waist dart key is likewise "BWaistDarts" rather than
                        ' "NumBWaistDarts".
                        LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BWaistDarts")

                        ' After loading, Back is enabled, Next disabled and Draft enabled. Back
                        ' Darts below sets the same three states.
                        modGlobalControls.navBack.Enabled = True
                        modGlobalControls.navNext.Enabled = False
                        modGlobalControls.navDraft.Enabled = True
                    End If

                Case "Back Darts"

                    ' This is guarded by the udtCount.BDarts flag. When it is False, the Back
                    ' Darts item leaves everything unchanged apart from the page reset.
                    If udtCount.BDarts = True Then

                        gsCurrentNav = "Back Darts"

                        LoadStyleOptions(modGlobalControls.galleryStyle, sOptions, gsCurrentNav, "BDarts")

                        modGlobalControls.navBack.Enabled = True
                        modGlobalControls.navNext.Enabled = False
                        modGlobalControls.navDraft.Enabled = True
                    End If

                Case "Style"

                    ' Style always runs regardless of any udtCount flag, and sets gsCurrentNav to
                    ' the literal "Style" before reloading main styles.
                    gsCurrentNav = "Style"

                    LoadMainStyles()

            End Select
        Catch ex As Exception
            ' GeneralError receives "FitGarmentNavigation" from reflection along with the caught
            ' exception.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
