''' <summary>
''' Routes clicks in the designer's galleries and its Back, Next and Draft buttons to a handler for
''' each garment type, chosen by the global giGarmentType, and fills the main style list of the
''' garment screens. A gallery click first records the chosen item in the style records, then runs
''' the garment type's handler for the group clicked, then redraws the drawings and patterns and
''' schedules a zoom. The handlers share global state: the navigation history giNavigation with its
''' index giNavFlag, gsCurrentNav and gsPreviousNav, and the udtStyle, udtStyleText and udtCount
''' records. The main style list keeps the name-to-code map MainStyleTags in step with
''' lstMainStyles, and bListLoading keeps the list's click handler idle while the list is refilled.
''' </summary>
Module modDesignerForm

    ''' <summary>
    ''' Holds the first group of whichever gallery a caption-changing case works on; each use in
    ''' this module reassigns it before passing it on.
    ''' </summary>
    Private GalleryGrp As New DevExpress.XtraBars.Ribbon.GalleryItemGroup

    ''' <summary>
    ''' Any exception is handed to GeneralError with this method's name, so a failed click does not
    ''' propagate to the caller.
    ''' </summary>
    Friend Sub DesignerGalleryItemClick(ByVal sStyleGroup As String, ByVal iItemTag As Integer, ByVal sItemCaption As String)

        Try
            ' Runs before the per-type handler, because the handlers read the new selection from
            ' udtStyle and udtStyleText (for example UStyle or CollarStyle).
            UpdateDesignerStyle(sStyleGroup, iItemTag, sItemCaption)

            ' Accessories and Sloper handlers react only to the "Style" group; the others react to
            ' many groups, and a group they do not list changes nothing.
            Select Case giGarmentType
                Case mGarmentType.Sloper : SetSloperItems(sStyleGroup)
                Case mGarmentType.Shirt, mGarmentType.Jacket : SetTopsItems(sStyleGroup, iItemTag)
                Case mGarmentType.Jumpsuit : SetJumpsuitItems(sStyleGroup, iItemTag)
                Case mGarmentType.Pants : SetPantsItems(sStyleGroup)
                Case mGarmentType.Accessories : SetAccessoriesItems(sStyleGroup)
            End Select

            ' Drawings and then patterns are rebuilt only after the handler has finished adjusting
            ' the style's options and counts.
            UpdateDesignerDrawings()
            UpdateDesignerPatterns()
            CAD1.DelayZoomAllTool(50)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only a new style choice has an effect here.
    ''' </summary>
    Private Sub SetSloperItems(ByVal sStyleGroup As String)

        Select Case sStyleGroup
            Case "Style"
                'Reset designer to default settings
                ReDim giNavigation(40)
                ' The ReDim above resets the history to 41 default slots (indices 0 to 40); the
                ' index returns to 0 and "Style" becomes both the current page and the first
                ' history entry.
                giNavFlag = 0
                gsCurrentNav = "Style"
                gsPreviousNav = gsCurrentNav
                giNavigation(giNavFlag) = gsPreviousNav
                ' Back is off in both branches because "Style" is the first page. "Fitting
                ' Leotard" skips the garment options and leaves only Draft enabled; every other
                ' sloper gets its options and can move Next.
                Select Case udtStyleText.UStyle
                    Case "Fitting Leotard"
                        navBack.Enabled = False
                        navNext.Enabled = False
                        navDraft.Enabled = True
                    Case Else
                        SetDesignerGarmentOptions()
                        navBack.Enabled = False
                        navNext.Enabled = True
                        navDraft.Enabled = True
                End Select
                ' The style name follows the upper style's text, then ResetStyleName is called
                ' with False.
                udtStyle.StyleName = udtStyleText.UStyle
                ResetStyleName(False)
        End Select

    End Sub

    ''' <summary>
    ''' Shared by shirts and jackets; each case runs the follow-up updates needed for the group that
    ''' was clicked.
    ''' </summary>
    Private Sub SetTopsItems(ByVal sStyleGroup As String, ByVal iItemTag As Integer)

        Select Case sStyleGroup
            Case "Style"
                'Reset designer to default settings
                ReDim giNavigation(40)
                giNavFlag = 0
                gsCurrentNav = "Style"
                gsPreviousNav = gsCurrentNav
                giNavigation(giNavFlag) = gsPreviousNav
                SetDesignerGarmentOptions()
                ChangeDesignerBlouseLength()
                udtStyle.StyleName = udtStyleText.UStyle
                ResetStyleName(False)
            Case "Front Darts"
                ' Unlike "Back Closure", "Hemline Sweep" and "Hem Shape", which pass the group
                ' name, this passes the current navigation page.
                SetTopsCounts(gsCurrentNav)
            Case "Front Neckline"
                SetDesignerFrontNeckStyles()
                SetNeckComponentCounts()
                ChangeDesignerFrontNeckDepth()
                ' Only jackets recount linings after a front neckline change.
                If giGarmentType = mGarmentType.Jacket Then SetLiningsCount()
            Case "Back Neckline"
                SetNeckComponentCounts()
                ChangeDesignerBackNeckDepth()
            Case "Back Closure"
                SetTopsCounts(sStyleGroup)
            Case "Sleeve Style"
                ' Sleeve settings are reset before the component counts and settings are
                ' recomputed for the newly chosen sleeve style.
                ResetSleeveSettings()
                SetSleeveComponentCounts()
                ChangeDesignerSleeveSettings()
            Case "Sleeve Length"
                ChangeDesignerSleeveSettings()
            Case "Sleeve Underarm Seam"
                SetSleeveHemShapeCounts()
            Case "Sleeve Hemline Shape"
                SetSleeveComponentCounts()
            Case "Sleeve Cuff"
                SetSleevePlacketCounts()
            Case "Collar Style"
                'No Collar settings
                Select Case udtStyle.CollarStyle
                    ' Collar codes 9, 10, 25 and 28 clear the upper closure (code 0, text "No
                    ' Closure"); codes 12 and 27 clear the back closure instead. Any other code
                    ' keeps both closures.
                    Case 9, 10, 25, 28
                        udtStyle.UClosure = 0
                        udtStyleText.UClosure = "No Closure"
                    Case 12, 27
                        udtStyle.BClosure = 0
                        udtStyleText.BClosure = "No Closure"
                End Select
                ' Codes 18, 25 and 15 also recount neck components; for example, code 25 both
                ' clears the upper closure above and triggers this recount. Width and band are
                ' then recomputed for every collar code.
                If udtStyle.CollarStyle = 18 Then SetNeckComponentCounts()
                If udtStyle.CollarStyle = 25 Then SetNeckComponentCounts()
                If udtStyle.CollarStyle = 15 Then SetNeckComponentCounts()
                ChangeDesignerCollarWidth()
                ChangeDesignerCollarBand()
            Case "Shawl Collar Style"
                SetShawlCollarNotchesEnabled()
            Case "Lapel Style"
                SetCollarNotchShapeEnabled()
            Case "Yokes"
                ' Yoke captions are changed in the first group of the style gallery, using the
                ' clicked item's tag.
                GalleryGrp = galleryStyle.Gallery.Groups.Item(0)
                ChangeYokeCaptions(GalleryGrp, iItemTag)
            Case "Yoke Seam"
                SetYokeStylesEnabled()
            Case "Peplum Style"
                SetPeplumStylesEnabled()
            Case "Closure"
                SetUpperHemShapeVisible()
            Case "Hemline Sweep"
                SetTopsCounts(sStyleGroup)
            Case "Hem Shape"
                SetTopsCounts(sStyleGroup)
                SetUpperHemShapeVisible()
            Case "Belts"
                ' Belt captions live in the first group of galleryOptions2, and a belt change also
                ' recomputes the kick pleat height.
                GalleryGrp = galleryOptions2.Gallery.Groups.Item(0)
                ChangeBeltsCaptions(GalleryGrp, iItemTag)
                ChangeDesignerKickPleatHeight()
            Case "Pleats"
                GalleryGrp = galleryStyle.Gallery.Groups.Item(0)
                ChangePleatCaptions(GalleryGrp, iItemTag)
            ' Both length groups share one length lookup.
            Case "Jacket Length", "Sheath Length"
                GetSheathLength()
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors the tops handler for the bodice, but without the lining count, with a neck recount
    ''' only for collar code 18, and without the peplum, closure and hem shape groups; it adds the
    ''' pant groups.
    ''' </summary>
    Private Sub SetJumpsuitItems(ByVal sStyleGroup As String, ByVal iItemTag As Integer)

        Select Case sStyleGroup
            Case "Style"
                'Reset designer to default settings
                ReDim giNavigation(40)
                giNavFlag = 0
                gsCurrentNav = "Style"
                gsPreviousNav = gsCurrentNav
                giNavigation(giNavFlag) = gsPreviousNav
                SetDesignerGarmentOptions()
                ' Jumpsuit counts are set only after the garment options have been loaded.
                SetJumpsuitCounts(sStyleGroup)
                udtStyle.StyleName = udtStyleText.UStyle
                ResetStyleName(False)
            Case "Front Darts"
                SetTopsCounts(gsCurrentNav)
            Case "Front Neckline"
                SetDesignerFrontNeckStyles()
                SetNeckComponentCounts()
                ChangeDesignerFrontNeckDepth()
            Case "Back Neckline"
                SetNeckComponentCounts()
                ChangeDesignerBackNeckDepth()
            Case "Back Closure"
                SetTopsCounts(sStyleGroup)
            Case "Sleeve Style"
                ResetSleeveSettings()
                SetSleeveComponentCounts()
                ChangeDesignerSleeveSettings()
            Case "Sleeve Length"
                ChangeDesignerSleeveSettings()
            Case "Sleeve Underarm Seam"
                SetSleeveHemShapeCounts()
            Case "Sleeve Hemline Shape"
                SetSleeveComponentCounts()
            Case "Sleeve Cuff"
                SetSleevePlacketCounts()
            Case "Collar Style"
                Select Case udtStyle.CollarStyle
                    Case 9, 10, 25, 28
                        udtStyle.UClosure = 0
                        udtStyleText.UClosure = "No Closure"
                    Case 12, 27
                        udtStyle.BClosure = 0
                        udtStyleText.BClosure = "No Closure"
                End Select
                If udtStyle.CollarStyle = 18 Then SetNeckComponentCounts()
                ChangeDesignerCollarWidth()
                ChangeDesignerCollarBand()
            Case "Shawl Collar Style"
                SetShawlCollarNotchesEnabled()
            Case "Lapel Style"
                SetCollarNotchShapeEnabled()
            Case "Yokes"
                GalleryGrp = galleryStyle.Gallery.Groups.Item(0)
                ChangeYokeCaptions(GalleryGrp, iItemTag)
            Case "Yoke Seam"
                SetYokeStylesEnabled()
            Case "Hemline Sweep"
                ' A sweep of 2 switches off the hem shape count flag; any other value leaves the
                ' flag as it was.
                If udtStyle.HemlineSweep = 2 Then udtCount.HemShape = False
            Case "Belts"
                GalleryGrp = galleryOptions2.Gallery.Groups.Item(0)
                ChangeBeltsCaptions(GalleryGrp, iItemTag)
            Case "Pleats"
                GalleryGrp = galleryStyle.Gallery.Groups.Item(0)
                ChangePleatCaptions(GalleryGrp, iItemTag)
            ' All three pant groups go through the jumpsuit count routine with the group name.
            Case "Pant Style", "Hemline", "Pant Leg Style"
                SetJumpsuitCounts(sStyleGroup)
            Case "Pant Length"
                GetPantLength()
            Case "Integrated Pocket"
                ' Pocket codes 6, 7, 9 and 10 cap the front waist darts at one: 2 or more becomes
                ' 1, while 0 or 1 is kept.
                Select Case udtStyle.LPocket
                    Case 6, 7, 9, 10
                        If udtStyle.NumFWaistDarts > 1 Then udtStyle.NumFWaistDarts = 1
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Pants handle their own groups; the "Style" case resets the history like the other garment
    ''' types.
    ''' </summary>
    Private Sub SetPantsItems(ByVal sStyleGroup As String)

        Select Case sStyleGroup
            Case "Style"
                'Reset designer to default settings
                ReDim giNavigation(40)
                giNavFlag = 0
                gsCurrentNav = "Style"
                gsPreviousNav = gsCurrentNav
                giNavigation(giNavFlag) = gsPreviousNav
                SetDesignerGarmentOptions()
                udtStyle.StyleName = udtStyleText.UStyle
                ResetStyleName(False)
            Case "Waistline", "Dart Style", "Pant Leg Style", "Hemline"
                SetPantCounts(sStyleGroup)
            Case "Pant Length"
                GetPantLength()
            Case "Integrated Pocket"
                Select Case udtStyle.LPocket
                    Case 6, 7, 9, 10
                        If udtStyle.NumFWaistDarts > 1 Then udtStyle.NumFWaistDarts = 1
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Accessories keep no navigation history; a style choice applies factory settings, and only
    ''' Draft is enabled.
    ''' </summary>
    Private Sub SetAccessoriesItems(ByVal sStyleGroup As String)

        Select Case sStyleGroup
            Case "Style"
                gsCurrentNav = "Style"
                'Reset designer to default settings
                AccessoriesFactorySettings()
                udtStyle.StyleName = udtStyleText.UStyle
                ResetStyleName(False)
                navBack.Enabled = False
                navNext.Enabled = False
                navDraft.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Slopers only load their counts, with no initial options or visibility changes. Accessories
    ''' take their factory sizes, as a click on a style's tile gives them.
    ''' </summary>
    Friend Sub SetDesignerGarmentOptions()

        ' Shirt, Jacket and Jumpsuit differ only in which option counts they load before the
        ' shared tops initialisation and visibility step.
        Select Case giGarmentType
            Case mGarmentType.Shirt
                LoadTopsOptionCounts()
                SetInitialTopsOptions()
                SetStylesVisible()
            Case mGarmentType.Jacket
                LoadJacketOptionCounts()
                SetInitialTopsOptions()
                SetStylesVisible()
            Case mGarmentType.Jumpsuit
                LoadJumpsuitOptionCounts()
                SetInitialTopsOptions()
                SetStylesVisible()
            Case mGarmentType.Pants
                LoadPantsOptionCounts()
                SetInitialPantsOptions()
                SetPantStylesVisible("Style")
            Case mGarmentType.Sloper
                LoadFitGarmentOptionCounts()
                ' A fitting pattern starts from the plain top (jewel neck, shoulder dart) or pants.
                Select Case udtStyleText.UStyle
                    Case "Fitting Pants", "Fitting Skirt" : SetInitialPantsOptions()
                    Case Else : SetInitialTopsOptions()
                End Select
            Case mGarmentType.Accessories
                AccessoriesFactorySettings()
        End Select

    End Sub

    ''' <summary>
    ''' The current page is first worked out by the type's lookup routine, then displayed;
    ''' Accessories and any type not listed do nothing.
    ''' </summary>
    Friend Sub MoveNext()

        Select Case giGarmentType
            Case mGarmentType.Sloper
                GetFitGarmentCurrentNavItem()
                FitGarmentNavigation(gsCurrentNav)
            Case mGarmentType.Jacket, mGarmentType.Shirt
                GetTopsCurrentNavItem()
                TopsNavigation(gsCurrentNav)
            Case mGarmentType.Jumpsuit
                GetJumpsuitCurrentNavItem()
                JumpsuitNavigation(gsCurrentNav)
            Case mGarmentType.Pants
                GetPantsCurrentNavItem()
                PantsNavigation(gsCurrentNav)
        End Select

    End Sub

    ''' <summary>
    ''' Goes straight to the stored previous page, with no lookup step before it.
    ''' </summary>
    Friend Sub MovePrevious()
        Select Case giGarmentType
            Case mGarmentType.Sloper
                FitGarmentNavigation(gsPreviousNav)
            Case mGarmentType.Jacket, mGarmentType.Shirt
                TopsNavigation(gsPreviousNav)
            Case mGarmentType.Jumpsuit
                JumpsuitNavigation(gsPreviousNav)
            Case mGarmentType.Pants
                PantsNavigation(gsPreviousNav)
        End Select

    End Sub

    ''' <summary>
    ''' Redisplays the current page; for accessories it drops the first group of the style gallery
    ''' and then calls LoadMainStyles.
    ''' </summary>
    Friend Sub SortOptions()

        Select Case giGarmentType
            Case mGarmentType.Sloper : FitGarmentNavigation(gsCurrentNav)
            Case mGarmentType.Pants : PantsNavigation(gsCurrentNav)
            Case mGarmentType.Jacket, mGarmentType.Shirt : TopsNavigation(gsCurrentNav)
            Case mGarmentType.Jumpsuit : JumpsuitNavigation(gsCurrentNav)
            Case mGarmentType.Accessories
                galleryStyle.Gallery.Groups.RemoveAt(0)
                LoadMainStyles()
        End Select

    End Sub

    ''' <summary>
    ''' Each garment type calls ShowForm before loading its controls.
    ''' </summary>
    Friend Sub DraftPatterns()

        Select Case giGarmentType
            Case mGarmentType.Sloper
                ShowForm()
                LoadSloperControls()
            Case mGarmentType.Shirt
                ShowForm()
                LoadShirtControls()
            Case mGarmentType.Jacket
                ShowForm()
                LoadJacketControls()
            Case mGarmentType.Jumpsuit
                ShowForm()
                LoadJumpsuitControls()
            Case mGarmentType.Pants
                ShowForm()
                LoadPantControls()
            Case mGarmentType.Accessories
                ShowForm()
                LoadAccessoriesControls()
        End Select

    End Sub

    ''' <summary>
    ''' The codes of the styles in a garment screen's main style list, by name.
    ''' </summary>
    Private ReadOnly MainStyleTags As New Dictionary(Of String, Integer)
    ''' <summary>
    ''' True while LoadMainStylesList refills the list, so that MainStylesListClick exits on
    ''' selections made during the refill.
    ''' </summary>
    Private bListLoading As Boolean

    ''' <summary>
    ''' A garment screen's main style list (lstMainStyles): the styles of its garment type as the designer's
    ''' style gallery lists them (the Styles table of the designer database), the current style selected.
    ''' bNewStyle (the screen opened from the home screen) starts a new style of the garment type as the
    ''' designer does when it opens: its defaults and the first style.
    ''' </summary>
    Friend Sub LoadMainStylesList(ByVal bNewStyle As Boolean)
        ' The column named after the garment type holds the style name, and its companion column
        ' with "Tags" appended holds the style's code.
        Dim sColumn As String = GetGarmentTypeForDesignerMainStyles(giGarmentType)
        bListLoading = True
        Try
            lstMainStyles.Items.Clear()
            MainStyleTags.Clear()
            For Each r As DataRow In SelectRows(gsDesignerData, "SELECT * FROM Styles", Nothing).Rows
                ' Rows with no name in this column are skipped. A repeated name overwrites its
                ' code with the later row's code, yet the list still shows both entries.
                If IsDBNull(r(sColumn)) Then Continue For
                MainStyleTags(r(sColumn).ToString) = CInt(r(sColumn & "Tags"))
                lstMainStyles.Items.Add(New DevExpress.XtraEditors.ImageListBoxItem(r(sColumn).ToString, -1))
            Next
            ' Runs only for a new style with at least one style loaded: structures are reset and
            ' the fit and design defaults loaded before a style is chosen.
            If bNewStyle AndAlso MainStyleTags.Count > 0 Then
                ResetStructures()
                LoadFitDefaultsRecord(giGarmentType)
                LoadDesignDefaultsRecord(giGarmentType)
                ' Prefers the style whose code is 1, otherwise the first key; for example {"A":3,
                ' "B":1} picks "B".
                Dim sFirst As String = If(MainStyleTags.ContainsValue(1), MainStyleTags.First(Function(kv) kv.Value = 1).Key, MainStyleTags.Keys.First())
                SetGarmentScreenStyle(MainStyleTags(sFirst), sFirst)
            End If
            ' Selects the entry whose text matches the current main style name exactly.
            lstMainStyles.SelectedIndex = lstMainStyles.FindStringExact(CurrentMainStyle())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bListLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' A style picked in a garment screen's main style list is set up and drafted on the screen, and the
    ''' screen's lists filled again.
    ''' </summary>
    Friend Sub MainStylesListClick(ByVal sender As Object, ByVal e As EventArgs)
        ' With no selection, the empty string is used, which is never a key, so the check below
        ' exits.
        Dim sStyle As String = If(lstMainStyles.SelectedItem, "").ToString
        ' Exits during a refill, on an unknown name, or when the current style is clicked again.
        If bListLoading OrElse Not MainStyleTags.ContainsKey(sStyle) OrElse sStyle = CurrentMainStyle() Then Exit Sub
        Try
            ' The style is set up first, then UpdateStyle runs, then the screen's lists are
            ' refilled.
            SetGarmentScreenStyle(MainStyleTags(sStyle), sStyle)
            UpdateStyle()
            LoadGarmentControls()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The main style's name (pants keep it in the lower style).
    ''' </summary>
    Private Function CurrentMainStyle() As String
        ' Pants read LStyle and all other types read UStyle; a Nothing value becomes the empty
        ' string.
        Return If(If(giGarmentType = mGarmentType.Pants, udtStyleText.LStyle, udtStyleText.UStyle), "")
    End Function

    ''' <summary>
    ''' The style's code and name and its initial options, as the designer's style gallery sets them
    ''' (DesignerGalleryItemClick "Style"), without the designer's own galleries and buttons.
    ''' </summary>
    Private Sub SetGarmentScreenStyle(ByVal iItemTag As Integer, ByVal sItemCaption As String)
        ' Sets the page to "Style" as the designer does, but leaves the navigation history
        ' untouched.
        gsCurrentNav = "Style"
        UpdateDesignerStyle("Style", iItemTag, sItemCaption)
        Select Case giGarmentType
            Case mGarmentType.Sloper
                ' "Fitting Leotard" skips the garment options, matching the designer's sloper
                ' handler.
                If udtStyleText.UStyle <> "Fitting Leotard" Then SetDesignerGarmentOptions()
            Case mGarmentType.Shirt, mGarmentType.Jacket
                SetDesignerGarmentOptions()
                ChangeDesignerBlouseLength()
            Case mGarmentType.Jumpsuit
                SetDesignerGarmentOptions()
                SetJumpsuitCounts("Style")
            Case mGarmentType.Pants
                ' SetDesignerGarmentOptions less SetPantStylesVisible, which works on the designer's gallery.
                LoadPantsOptionCounts()
                SetInitialPantsOptions()
            Case mGarmentType.Accessories
                AccessoriesFactorySettings()
        End Select
        ' Takes the name from CurrentMainStyle, so pants use LStyle, whereas the designer handlers
        ' copy UStyle.
        udtStyle.StyleName = CurrentMainStyle()
        ResetStyleName(False)
    End Sub

    ''' <summary>
    ''' Fills the lists of the garment screen shown (or of the defaults screen) for the garment type, as
    ''' drafting from the designer fills them.
    ''' </summary>
    Friend Sub LoadGarmentControls()
        ' Uses the same per-type loaders as DraftPatterns, without calling ShowForm first.
        Select Case giGarmentType
            Case mGarmentType.Sloper : LoadSloperControls()
            Case mGarmentType.Shirt : LoadShirtControls()
            Case mGarmentType.Jacket : LoadJacketControls()
            Case mGarmentType.Jumpsuit : LoadJumpsuitControls()
            Case mGarmentType.Pants : LoadPantControls()
            Case mGarmentType.Accessories : LoadAccessoriesControls()
        End Select
    End Sub

End Module
