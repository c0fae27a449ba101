Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmCatalog

    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmCatalog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' Handlers that check bIsLoading return early while controls are being filled, so
            ' setting the checkboxes and layout list here does not run their change logic.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Set the active cad
            gActiveCAD = CAD1
            gsDrawFrontCAD = Me.CAD2
            gsDrawBackCAD = Me.CAD3
            ' Sets the form flag to this name for forms that share controls
            gsFormFlag = Me.Name
            ' Set help flag for this form
            gsHelpFlag = Me.Name
            gbStyleSaved = False
            ' Public members of this form, such as GetOpenStyleName, become callable from script
            ' in the catalog page through window.external.
            Me.webCatalog.ObjectForScripting = Me
            ' Script errors in the generated page are not shown as dialogs.
            Me.webCatalog.ScriptErrorsSuppressed = True
            ResetStyleName(True)
            LoadCatalogArrays()
            ' The fit and design defaults are loaded for the current garment type before it is
            ' cleared to zero below. Moving the reset above these calls changes which defaults
            ' load.
            LoadFitDefaultsRecord(giGarmentType)
            LoadDesignDefaultsRecord(giGarmentType)
            SetCADControls()
            LoadCatalogStylesNavBar()
            ResetStyleName(True)
            SetInitialMeasurements()
            ' Clear the current garment type
            giGarmentType = 0
            udtStyle.GarmentType = 0
            ' Open with style from new style wizard
            If gbOpenWithStyle Then
                udtStyle.StyleName = gsOpenStyleName
                giGarmentType = udtGlobal.LastSavedGarmentType
                giTempGarmentType = giGarmentType
                ' View this style record
                ViewSelectedStyleRecord()
                tabAll.SelectedTabPage = tabAll.TabPages(1)
                ' Set the active tab
                sTabSelected = "Summary"
            Else
                GenerateCatalogHTML()
                ' Navigate to styles catalog HTML page
                If IO.File.Exists(sHTMLCatalog) Then
                    Me.webCatalog.Navigate(sHTMLCatalog)
                End If
                giTempGarmentType = giGarmentType
                giGarmentType = 0
                ResetStyleName(True)
                ' Show catalog tab page
                sTabSelected = "Catalog"
            End If
            LoadCatalogForm()
            ExpandNavBar()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmOpenStyle_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Refit the front and back previews to the new form size.
        CAD2.DelayZoomAllTool(100)
        CAD3.DelayZoomAllTool(100)

    End Sub

    Private Sub tabAll_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        Try
            ' Set the selected tab 
            If e.Page Is tabAll.TabPages(0) Then
                sTabSelected = "Catalog"
            ElseIf e.Page Is tabAll.TabPages(1) Then
                sTabSelected = "Summary"
            ElseIf e.Page Is tabAll.TabPages(2) Then
                sTabSelected = "Guide Sheet"
            ElseIf e.Page Is tabAll.TabPages(3) Then
                sTabSelected = "Photos"
            ElseIf e.Page Is tabAll.TabPages(4) Then
                sTabSelected = "Notes"
            ElseIf e.Page Is tabAll.TabPages(5) Then
                sTabSelected = "Yardage"
            ElseIf e.Page Is tabAll.TabPages(6) Then
                sTabSelected = "Yardage Summary"
            End If
            ' Catalog tab page changed
            CatalogTabPageChanged(sTabSelected, bGuideSheetLoaded, bYardageSummaryLoaded)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub ViewSelectedStyleRecord()

        ' This procedure loads various navigation values for current style record

        ' Set summary loaded flag to false
        bSummaryLoaded = False
        ' Reset the load style record summary flag
        CatalogOpenStyleRecord(bSummaryLoaded)

    End Sub

    Private Sub btnOpen_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatterns.ItemClick

        CatalogOpenBtn()

    End Sub

    Private Sub btnDelete_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick

        CatalogDeleteBtn()

    End Sub


    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick, btnHome.ItemClick

        CatalogDoneBtn()

    End Sub

    Private Sub btnPE_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPE.ItemClick

        CatalogPEBtn()

    End Sub

    Private Sub btnYC_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYC.ItemClick

        CatalogYCBtn()

    End Sub

    Private Sub btnEmail_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.ItemClick

        frmEmail.ShowDialog()

    End Sub

    Private Sub btnUpdate_ItemClick(sender As Object, e As EventArgs) Handles btnUpdate.ItemClick

        CatalogUpdateBtn(bSummaryLoaded)

    End Sub

    Private Sub btnZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomAll.Click

        CADLayout.ZoomAllTool()

    End Sub

    Private Sub btnZoomWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomWin.Click

        CADLayout.ZoomWindowTool()

    End Sub

    Private Sub btnReport_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.ItemClick

        CatalogReportBtn()

    End Sub

    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpenSwatch.Click, btnOpen0.Click, btnOpen1.Click, btnOpen2.Click

        CatalogOpenPhotoBtn(sender)

    End Sub

    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles btnClearSwatch.Click, btnClear0.Click, btnClear1.Click, btnClear2.Click

        CatalogClearPhotoBtn(sender)

    End Sub

    Private Sub btnSavePhotos_Click(sender As Object, e As EventArgs) Handles btnSave1.Click, btnSave2.Click, btnSave3.Click

        CatalogSavePhotosBtn(sender)

    End Sub

    Private Sub btnPrintSummary_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick

        ' Printing does nothing until the matching content has loaded. The same rule applies to
        ' the guide sheet and yardage summary below.
        If bSummaryLoaded Then
            CatalogPrintSummaryBtn()
        End If

    End Sub

    Private Sub btnPrintGuideSheet_Click(sender As Object, e As EventArgs) Handles btnPrintGuideSheet.ItemClick

        If bGuideSheetLoaded Then
            CatalogPrintGuideSheetBtn()
        End If

    End Sub

    Private Sub btnPrintYardageSummary_Click(sender As Object, e As EventArgs) Handles btnPrintYardage.ItemClick

        If bYardageSummaryLoaded Then
            CatalogPrintYardageSummaryBtn()
        End If

    End Sub

    Private Sub btnReprint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReprint.ItemClick

        CatalogRePrintBtn()

    End Sub

    Private Sub btnSaveLayout_Click(sender As Object, e As EventArgs) Handles btnSaveLayout.Click

        CatalogSaveLayoutBtn()

    End Sub

    Private Sub cmbLayouts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLayouts.SelectedIndexChanged

        ' Skipped while the list is being filled during load, so only a user choice loads a
        ' layout.
        If bIsLoading Then Return

        LoadExistingLayout()

    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading Then Return

        ' Set the flag based on whether the checkbox is checked or not
        udtGlobal.OpenExpand = chkExpand.Checked
        ' Expand the navbar
        ExpandNavBar()

    End Sub

    Private Sub chkShowAllStyles_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowAllStyles.CheckedChanged

        If bIsLoading Then Return

        ' Set the flag based on whether the checkbox is checked or not
        udtGlobal.ShowAllStyles = chkShowAllStyles.Checked
        ' The style list is rebuilt first. The selection is then cleared, and the catalog page is
        ' regenerated with garment type zero.
        LoadCatalogStylesNavBar()
        ' Reset style name
        Call ResetStyleName(True)
        ' Set the temp garment type to the last loaded garment type and reset 
        ' the current garment type to zero
        giTempGarmentType = giGarmentType
        giGarmentType = 0
        ' Generate the HTML Catalog
        GenerateCatalogHTML()
        ' Navigate to styles catalog HTML page
        If IO.File.Exists(sHTMLCatalog) Then
            Me.webCatalog.Navigate(sHTMLCatalog)
        End If

    End Sub

    Private Sub chkStyleActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkStyleActive.CheckedChanged

        If bIsLoading Then Return

        udtStyle.StyleActive = chkStyleActive.Checked

    End Sub

    Public Sub GetOpenStyleName(ByVal sStyleName As String, iGarmentType As Integer)

        ' The garment type is set even when the style name is empty and the method returns early.
        giGarmentType = iGarmentType
        ' Set the style name and garment type
        udtStyle.StyleName = sStyleName
        If udtStyle.StyleName = String.Empty Then
            Return
        End If
        ' Set the garment type in default structure
        udtDefault.GarmentType = giGarmentType
        ' Set the new style name
        If udtStyle.StyleName <> "" Then
            ' Show catalog form
            ViewSelectedStyleRecord()
            ' Tab page 1 is the Summary page. Clearing gbOpenWithStyle lets ExpandNavBar
            ' regenerate the catalog page again.
            tabAll.SelectedTabPage = tabAll.TabPages(1)
            btnPatterns.Enabled = True
            gbOpenWithStyle = False
        End If

    End Sub

    Private Sub navbarGarments_LinkClicked(sender As System.Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navbarGarments.LinkClicked

        Try
            ' Only execute is this is not the calling procedure (prevents recursion)
            If bIsLoading Then Return
            ' Set the new garment type
            giGarmentType = CInt(e.Link.Item.Tag)
            ' Set the style name and garment type
            udtStyle.StyleName = e.Link.Caption
            Me.Cursor = Cursors.WaitCursor
            ' Only continue if a selection was made in the style list
            If udtStyle.StyleName <> String.Empty Then
                ' Set the garment type in default structure
                udtDefault.GarmentType = giGarmentType
                ' Set the new style name
                If udtStyle.StyleName <> "" Then
                    ' Show catalog form
                    ViewSelectedStyleRecord()
                    tabAll.SelectedTabPage = tabAll.TabPages(1)
                    gbOpenWithStyle = False
                End If
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub navbarGarments_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles navbarGarments.MouseDown

        ' This routine prevents a navbar nav group item from being deselected when you right
        ' mouse click on one it. If you click and an item is not selected, the first item is
        ' selected. It also checks if the navbar should be expanded or not.

        Dim sNavGroupName As String
        Dim sClicked As String = ""

        Try
            ' Calculate hit info
            Dim navRightClick As NavBarHitInfo = navbarGarments.CalcHitInfo(e.Location)
            ' Is the selection a nav bar group?
            If navRightClick.HitTest = NavBarHitTest.GroupCaption Then
                ' Only a click on a group caption continues. Clicks on links or empty space leave
                ' sClicked empty and return at the next check.
                If navRightClick.Group IsNot Nothing And navRightClick.Group.Caption IsNot Nothing Then
                    sClicked = navRightClick.Group.Caption
                End If
            End If
            If sClicked = "" Then Return
            ' Capture the selected group caption name
            sNavGroupName = navRightClick.Group.Caption
            ' The garment type comes from the group caption, so renaming a group changes which
            ' styles the catalog page shows.
            giGarmentType = GetGarmentTypeForWildStyles(sNavGroupName)
            ' Is the selection a nav bar group?
            If navRightClick.HitTest = DevExpress.XtraNavBar.NavBarHitTest.GroupCaption Then
                ' Yes so expand the nav bar, keeping the clicked group's garment type; the catalog
                ' page is generated once below
                Dim bOpenWithStyle As Boolean = gbOpenWithStyle
                gbOpenWithStyle = True
                Try
                    ExpandNavBar()
                Finally
                    gbOpenWithStyle = bOpenWithStyle
                End Try
                ' Generate the HTML Catalog
                GenerateCatalogHTML()
                ' Navigate to styles catalog HTML page
                If IO.File.Exists(sHTMLCatalog) Then
                    Me.webCatalog.Navigate(sHTMLCatalog)
                End If
            Else
                ' Generate the HTML Catalog
                GenerateCatalogHTML()
                ' Navigate to styles catalog HTML page
                If IO.File.Exists(sHTMLCatalog) Then
                    Me.webCatalog.Navigate(sHTMLCatalog)
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors here are logged without a dialog, so a bad click does not interrupt browsing.
            Call GeneralErrorNoDialog(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ExpandNavBar()

        ' While bDoNotExpand is set, the group states are left alone and no catalog page is
        ' generated.
        If bDoNotExpand = True Then Return
        ' Either expand or collapse the nav bar based on the checkbox state 
        For i As Integer = 0 To navbarGarments.Groups.Count - 1
            ' The group states follow udtGlobal.OpenExpand, but the page regeneration below tests
            ' chkExpand.Checked. These two values can differ during load, because the checkbox
            ' handler returns early at that time.
            navbarGarments.Groups(i).Expanded = udtGlobal.OpenExpand
        Next
        ' If expand checkbox is checked and this is not an open saved style then
        ' Generate the HTML Catalog
        If chkExpand.Checked And Not gbOpenWithStyle Then
            ' The catalog page is generated with garment type zero, the same value used after load
            ' and after Show All Styles changes.
            giGarmentType = 0
            GenerateCatalogHTML()
            ' Navigate to styles catalog HTML page
            If IO.File.Exists(sHTMLCatalog) Then
                Me.webCatalog.Navigate(sHTMLCatalog)
            End If
        End If
        ' Reset to the do not expand flag to false
        bDoNotExpand = False

    End Sub

    Private Sub SetCADControls()
        ' CAD1 is the active CAD and is the only control with preview mode off. CAD2 and CAD3 show
        ' the front and back drawings, and CADLayout shows the layout. All four hide construction
        ' points, handles and scroll bars.
        Me.CAD1.SetTextHeight(-1, udtText.TextHeight)
        Me.CAD1.SetConstructionPoint(False)
        Me.CAD1.SetPreviewMode(False)
        Me.CAD1.ShowScrollBars(False)
        Me.CAD1.SetHandlePoint(False)
        Me.CAD2.SetTextHeight(-1, udtText.TextHeight)
        Me.CAD2.SetConstructionPoint(False)
        Me.CAD2.SetPreviewMode(True)
        Me.CAD2.ShowScrollBars(False)
        Me.CAD2.SetHandlePoint(False)
        Me.CAD3.SetTextHeight(-1, udtText.TextHeight)
        Me.CAD3.SetConstructionPoint(False)
        Me.CAD3.SetPreviewMode(True)
        Me.CAD3.ShowScrollBars(False)
        Me.CAD3.SetHandlePoint(False)
        ' The zoom-all runs after the setup above, so the previews fit their final state.
        Me.CAD2.DelayZoomAllTool(100)
        Me.CAD3.DelayZoomAllTool(100)
        Me.CADLayout.SetTextHeight(-1, udtText.TextHeight)
        Me.CADLayout.SetConstructionPoint(False)
        Me.CADLayout.SetPreviewMode(True)
        Me.CADLayout.ShowScrollBars(False)
        Me.CADLayout.SetHandlePoint(False)
    End Sub

    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtStyleDescription.Enter, txtFabrics.Enter, txtNotes.Enter

        ' The menu acts on the text box entered last, not on the box under the mouse. The Tag must
        ' be an integer index into ClickedTextBox.
        senderTag = CType(sender, FocusedTextBox.FocusedTextBox).Tag

    End Sub

    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click, PasteToolStripMenuItem.Click, CopyToolStripMenuItem.Click

        ' This procedure handles clicking an item in the text box context menu

        menuTag = CType(sender, ToolStripMenuItem).Tag

        Try
            ' Cycle through the menu item tag numbers for determining which menu item was selected
            Select Case menuTag
                Case 0
                    ClickedTextBox(senderTag).Cut()
                Case 1
                    ClickedTextBox(senderTag).Copy()
                Case 2
                    ClickedTextBox(senderTag).Paste()
                Case 3
                    ClickedTextBox(senderTag).SelectAll()
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The form name is prefixed here, unlike the other handlers, so the error shows which
            ' form's menu failed.
            Call GeneralError(Name & " " & sProcName, ex)
        End Try

    End Sub


End Class
