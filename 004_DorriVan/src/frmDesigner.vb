' Drives the garment Designer form, where a style is built by stepping through pages of gallery
' choices drawn on three CAD views. Load and ResetStyles run the same setup order: load symbol
' files, reset structures, load fit and design defaults, reset the navigation history, fill the
' style and option galleries, draw, then set the style name. Next and Back move through the
' history in giNavigation, clearing the gallery groups before each move. Most state lives in
' shared globals, such as giGarmentType, gsCurrentNav, giNavFlag and the udt records, so the order
' of these calls matters.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors.Controls
Imports CADEngine.NET

Public Class frmDesigner

#Region "GLOBALS"
    ''' <summary>
    ''' Starts True and is cleared only in the Finally of Load, so sort-checkbox clicks raised while
    ''' the form is still being built are ignored.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Computed once when the form instance is created, from giGarmentType at that moment, so the
    ''' title set in Load does not follow a later change of garment type.
    ''' </summary>
    Dim sGarmentType As String = modStartUp.GetGarmentTypeForSave(giGarmentType)
#End Region

    ''' <summary>
    ''' The whole setup runs only when gbHideForm is False; the scrollbar, first page, CAD1
    ''' visibility and the Finally block run in every case.
    ''' </summary>
    Private Sub frmDesigner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            If gbHideForm = False Then
                bIsLoading = True

                '****************************************************
                ' SET THE FORM SKIN NAME
                '****************************************************
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                gsFormFlag = Me.Name : gsHelpFlag = Me.Name
                Me.Text = sGarmentType & " - Designer"
                ' CAD1 is the active view during setup and is set again after the branch, so
                ' gActiveCAD points at CAD1 whichever path Load takes.
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                '****************************
                ' SET DESIGNER CONTROL ARRAYS
                '****************************
                LoadDesignerControlArrays()

                '****************************************************
                ' LOAD THE DRAWING SYMBOLS AND DATABASE FILE NUMBERS
                '****************************************************
                LoadDrawingSymbolFiles()

                '************************************
                ' RESET THE GARMENT COMPONENT OPTIONS
                '************************************
                ResetStructures()

                '**********************************
                ' LOAD FIT AND DESIGN DEFAULT FILES
                '**********************************
                LoadFitDefaultsRecord(udtDefault.GarmentType)
                ' Fit defaults are loaded before design defaults, and both are keyed by
                ' udtDefault.GarmentType rather than giGarmentType.
                LoadDesignDefaultsRecord(udtDefault.GarmentType)
                ' The ease and stretch factor of the loaded defaults, as the garment screens take them.
                GetStretchReduction()

                'INSTANTIATE THE NAVIGATION ARRAY
                ReDim giNavigation(0 To 40)
                ' The history has 41 slots, indexes 0 to 40, and giNavFlag is the current position
                ' in it; Next and Back move this index.
                giNavFlag = 0

                'SET FIRST ITEM IN NAV ARRAY
                gsCurrentNav = "Style"

                '******************************************
                ' LOAD THE GARMENT DESIGN STYLE DROPDOWN BOX
                '******************************************
                modDesignerDB.LoadMainStyles()

                '***************************************
                ' LOAD THE COMPONENT OPTIONS DROPDOWN BOX
                '***************************************
                SetDesignerGarmentOptions()

                '****************************************
                ' LOAD THE COMPONENT OPTIONS IN THE DIALOG
                '****************************************
                UpdateDesignerStyle("Style", udtStyle.UStyle, udtStyleText.UStyle)

                '*********************
                ' DRAW DESIGNER STYLES
                '*********************
                UpdateDesignerDrawings()

                ' Only types 6 and 8 name the style from LStyle; every other type, 9 included,
                ' uses UStyle.
                Select Case giGarmentType
                    Case 6, 8 'JACKET, #8 = VEST
                        udtStyle.StyleName = udtStyleText.LStyle
                        ResetStyleName(False)
                    Case Else
                        udtStyle.StyleName = udtStyleText.UStyle
                        ResetStyleName(False)

                End Select


                ' With giNavFlag at 0, this stores "Style" in giNavigation(0), the entry Back
                ' falls back to when the index returns to 0.
                gsPreviousNav = gsCurrentNav : giNavigation(giNavFlag) = gsPreviousNav

                '*****************************************
                ' RESET THE COMPONENT OR LAYER FILE FLAGS
                '*****************************************
                gbTorsoFile = False
                gbCollarFile = False
                gbSleeveFile = False
                gbPocketFile = False
                gbLowerFile = False

                ' Keeps a copy of giComponentFlag as it stands after setup.
                giTempComponentFlag = giComponentFlag

                'SET SLOPER DRAWING FLAG
                udtGlobal.ShowSloper = False
                ' The sloper flag is cleared before the patterns are redrawn, so this first
                ' pattern update runs with the sloper hidden.
                UpdateDesignerPatterns()


                '********************
                ' ACCESSORIES CLICKED
                '********************
                If giGarmentType = 9 Then
                    ' Type 9 hides the third drawing panel and disables both Back and Next, so its
                    ' choices stay on the first page; ResetStyles likewise leaves Next disabled
                    ' for type 9.
                    pnlCAD3.Visible = False
                    navBack.Enabled = False
                    navNext.Enabled = False

                End If

            End If
            ' Applied even when the setup branch is skipped, so the summary never shows a
            ' horizontal scrollbar.
            Me.rtfSummary.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden

            navFrame.SelectedPage = navPage1

            '*********************
            ' HIDE FIT PLATE
            '*********************
            CAD1.Visible = Not gbReleaseMode
            gActiveCAD = CAD1

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            ' Runs even after an error: the cursors return to normal, each view zooms to fit after
            ' a 50 delay, and the load flags are cleared so that the next opening runs the full
            ' setup.
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            gbLoadStyle = False
            gbHideForm = False
            bIsLoading = False


        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all four galleries; it passes on the clicked item's group caption, its
    ''' Tag as an Integer and its caption. A Tag that cannot convert to Integer throws here, outside
    ''' any Try.
    ''' </summary>
    Private Sub Gallery_ItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles galleryStyle.Gallery.ItemClick, galleryOptions1.Gallery.ItemClick, galleryOptions2.Gallery.ItemClick, galleryOptions3.Gallery.ItemClick
        Dim sGroupName As String = e.Item.GalleryGroup.Caption
        Dim iItemTag As Integer = e.Item.Tag
        Dim sItemCaption As String = e.Item.Caption
        DesignerGalleryItemClick(sGroupName, iItemTag, sItemCaption)
    End Sub

    ''' <summary>
    ''' Back is enabled once any forward step is taken; the index advances before the groups are
    ''' cleared and MoveNext runs.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.ItemClick
        If Not navBack.Enabled Then navBack.Enabled = True
        giNavFlag = giNavFlag + 1
        RemoveGroups()
        MoveNext()
    End Sub

    ''' <summary>
    ''' The index never drops below 0. For example, at index 2 a Back click moves it to 1 and sets
    ''' gsPreviousNav to giNavigation(1); Back is disabled again once the index reaches 0.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.ItemClick
        If Not navNext.Enabled Then navNext.Enabled = True
        If giNavFlag <> 0 Then giNavFlag -= 1
        gsPreviousNav = giNavigation(giNavFlag)
        RemoveGroups()
        MovePrevious()
        If giNavFlag = 0 Then navBack.Enabled = False

    End Sub

    ''' <summary>
    ''' Empties the galleries before a page change. The style gallery loses only its first group.
    ''' Each options gallery with 2 to 4 groups is cut back to its first group, and one with a
    ''' single group is emptied; a gallery with 0 groups or more than 4 is left as it is. Groups are
    ''' removed from the highest index down, so each later index is still valid; for example, a
    ''' count of 3 removes index 2, then index 1.
    ''' </summary>
    Private Sub RemoveGroups()
        Dim iCount As Integer
        'Check first group.  Remove the last Group
        iCount = Me.galleryStyle.Gallery.Groups.Count
        If iCount > 0 Then Me.galleryStyle.Gallery.Groups.RemoveAt(0)

        'Check second group.  Remove the last Group
        iCount = Me.galleryOptions1.Gallery.Groups.Count
        If iCount = 2 Then Me.galleryOptions1.Gallery.Groups.RemoveAt(1)
        If iCount = 3 Then
            Me.galleryOptions1.Gallery.Groups.RemoveAt(2)
            Me.galleryOptions1.Gallery.Groups.RemoveAt(1)
        End If
        If iCount = 4 Then
            Me.galleryOptions1.Gallery.Groups.RemoveAt(3)
            Me.galleryOptions1.Gallery.Groups.RemoveAt(2)
            Me.galleryOptions1.Gallery.Groups.RemoveAt(1)
        End If
        If iCount = 1 Then Me.galleryOptions1.Gallery.Groups.RemoveAt(0)

        'Check second group.  Remove the last Group
        iCount = Me.galleryOptions2.Gallery.Groups.Count
        If iCount = 2 Then Me.galleryOptions2.Gallery.Groups.RemoveAt(1)
        If iCount = 3 Then
            Me.galleryOptions2.Gallery.Groups.RemoveAt(2)
            Me.galleryOptions2.Gallery.Groups.RemoveAt(1)
        End If
        If iCount = 4 Then
            Me.galleryOptions2.Gallery.Groups.RemoveAt(3)
            Me.galleryOptions2.Gallery.Groups.RemoveAt(2)
            Me.galleryOptions2.Gallery.Groups.RemoveAt(1)
        End If
        If iCount = 1 Then Me.galleryOptions2.Gallery.Groups.RemoveAt(0)

        iCount = Me.galleryOptions3.Gallery.Groups.Count
        If iCount = 2 Then Me.galleryOptions3.Gallery.Groups.RemoveAt(1)
        If iCount = 3 Then
            Me.galleryOptions3.Gallery.Groups.RemoveAt(2)
            Me.galleryOptions3.Gallery.Groups.RemoveAt(1)
        End If
        If iCount = 4 Then
            Me.galleryOptions3.Gallery.Groups.RemoveAt(3)
            Me.galleryOptions3.Gallery.Groups.RemoveAt(2)
            Me.galleryOptions3.Gallery.Groups.RemoveAt(1)
        End If
        If iCount = 1 Then Me.galleryOptions3.Gallery.Groups.RemoveAt(0)

    End Sub

    ''' <summary>
    ''' Runs only after loading ends; the new sort setting is stored in gbSortAlphabet before any
    ''' gallery is rebuilt.
    ''' </summary>
    Private Sub chkSort_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSort.ItemClick
        If bIsLoading = False Then
            gbSortAlphabet = Me.chkSort.Checked


            Select Case gsCurrentNav
                Case "Style"
                    '********************************************
                    ' STYLE GALLERY GROUP:  CLEAR AND REFRESH STYLES
                    '********************************************
                    Me.galleryStyle.Gallery.Groups.RemoveAt(0)
                    ' On the style page only the style gallery's first group is removed, and then
                    ' the main styles are loaded again.
                    modDesignerDB.LoadMainStyles()

                Case Else
                    '*********************************
                    ' COMPONENT OPTION GALLERY GROUPS
                    '*********************************
                    RemoveGroups()
                    ' On any other page every options gallery is cleared as RemoveGroups does, and
                    ' the options are sorted again.
                    SortOptions()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Wired only to the style gallery. It marks checked items with white bold text and unchecked
    ''' ones with black regular text, giving the normal, pressed and hovered states the same look so
    ''' that the mark does not change on hover or click.
    ''' </summary>
    Private Sub Gallery_ItemCheckedChanged(ByVal sender As Object, ByVal e As GalleryItemEventArgs) _
        Handles galleryStyle.Gallery.ItemCheckedChanged

        ' Whether the item is now checked is read from the gallery's checked list rather than from
        ' the event alone.
        Dim items As List(Of GalleryItem) = e.Gallery.GetCheckedItems()
        If items.Contains(e.Item) Then
            e.Item.AppearanceCaption.Normal.ForeColor = Color.White
            e.Item.AppearanceCaption.Pressed.ForeColor = Color.White
            e.Item.AppearanceCaption.Hovered.ForeColor = Color.White

            e.Item.AppearanceCaption.Normal.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            e.Item.AppearanceCaption.Pressed.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            e.Item.AppearanceCaption.Hovered.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Else
            e.Item.AppearanceCaption.Normal.ForeColor = Color.Black
            e.Item.AppearanceCaption.Pressed.ForeColor = Color.Black
            e.Item.AppearanceCaption.Hovered.ForeColor = Color.Black

            e.Item.AppearanceCaption.Normal.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            e.Item.AppearanceCaption.Pressed.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            e.Item.AppearanceCaption.Hovered.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        End If
    End Sub

    ''' <summary>
    ''' Moves from designing to drafting. The form disposes itself first; the remaining statements
    ''' only set global flags and call other routines. gbOpenFromDesigner is True while
    ''' DraftPatterns and UpdateSettings run and is cleared afterwards; if either call throws, that
    ''' clear is skipped and the error goes to GeneralError.
    ''' </summary>
    Private Sub btnDraft_Click(sender As Object, e As EventArgs) Handles btnDraft.ItemClick
        Try
            Me.Dispose()



            gbLoadStyle = True
            gbHideForm = False
            gbOpenStyle = False
            gbOpenFromDesigner = True

            udtGlobal.InterfaceStyle = 1


            ' gsFormFlag is taken from GetFormNameForCreateStyle rather than from this form's
            ' name, which Load stored there.
            gsFormFlag = GetFormNameForCreateStyle()


            DraftPatterns()


            UpdateSettings()

            gbOpenFromDesigner = False

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try


    End Sub

    ''' <summary>
    ''' The preview opens as a modal dialog, and the designer control arrays are loaded again only
    ''' after it closes.
    ''' </summary>
    Private Sub btnPatternPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.ItemClick
        frmPatternPreview.ShowDialog()
        LoadDesignerControlArrays()

    End Sub

    ''' <summary>
    ''' Repeats Load's setup to clear every choice. It leaves out the skin, the CAD assignments, the
    ''' stretch reduction step, the component file flags and the pattern redraw, and it ends by
    ''' clearing CAD1 instead.
    ''' </summary>
    Private Sub ResetStyles()
        Try
            frmMain.Cursor = Cursors.WaitCursor
            '*********************************
            ' COMPONENT OPTION GALLERY GROUPS
            '*********************************
            RemoveGroups()
            ' The history is cleared only after the galleries are emptied, and Back is disabled
            ' because the index returns to 0.
            gsPreviousNav = String.Empty
            giNavFlag = 0

            navNext.Enabled = (giGarmentType <> 9)
            navBack.Enabled = False

            '****************************************************
            ' LOAD THE DRAWING SYMBOLS AND DATABASE FILE NUMBERS
            '****************************************************
            LoadDrawingSymbolFiles()

            '************************************
            ' RESET THE GARMENT COMPONENT OPTIONS
            '************************************
            ResetStructures()

            '**********************************
            ' LOAD FIT AND DESIGN DEFAULT FILES
            '**********************************
            LoadFitDefaultsRecord(udtDefault.GarmentType)
            LoadDesignDefaultsRecord(udtDefault.GarmentType)

            'INSTANTIATE THE NAVIGATION ARRAY
            ReDim giNavigation(0 To 40)
            giNavFlag = 0

            'SET FIRST ITEM IN NAV ARRAY
            gsCurrentNav = "Style"

            '******************************************
            ' LOAD THE GARMENT DESIGN STYLE DROPDOWN BOX
            '******************************************
            modDesignerDB.LoadMainStyles()

            '***************************************
            ' LOAD THE COMPONENT OPTIONS DROPDOWN BOX
            '***************************************
            SetDesignerGarmentOptions()

            '****************************************
            ' LOAD THE COMPONENT OPTIONS IN THE DIALOG
            '****************************************
            UpdateDesignerStyle("Style", udtStyle.UStyle, udtStyleText.UStyle)

            '*********************
            ' DRAW DESIGNER STYLES
            '*********************
            UpdateDesignerDrawings()

            Select Case giGarmentType
                Case 6, 8 'JACKET, #8 = VEST
                    udtStyle.StyleName = udtStyleText.LStyle
                    ResetStyleName(False)
                Case Else
                    udtStyle.StyleName = udtStyleText.UStyle
                    ResetStyleName(False)
            End Select

            '*********************
            ' SET TAB SELECTION
            '*********************
            navFrame.SelectedPage = navPage1

            ' As in Load, this stores "Style" in giNavigation(0) as the base of the new history.
            gsPreviousNav = gsCurrentNav : giNavigation(giNavFlag) = gsPreviousNav

            '**************
            ' DISPLAY MODEL
            '**************
            CAD1.ClearDrawing()
            CAD1.ZoomAllTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            ' Both cursors are reset even on error; only frmMain had been given the wait cursor.
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' The reset runs only on an explicit Yes; any other answer leaves the current style choices as
    ''' they are.
    ''' </summary>
    Private Sub btnReset_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReset.ItemClick
        sMsg = "Reset all style options?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            ResetStyles()
        End If
    End Sub

    ''' <summary>
    ''' The Home, Charts and Help buttons share this handler; each button's Tag tells
    ''' GarmentToolbars which action to take.
    ''' </summary>
    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles tbHome.ItemClick, tbCharts.ItemClick, tbHelp.ItemClick

        GarmentToolbars(e.Item.Tag)
    End Sub

End Class
