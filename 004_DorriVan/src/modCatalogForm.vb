' Runs the catalog form of garment styles. It sets button states when the form loads and each time
' a tab is chosen. It loads a selected style's record, photos, summaries and saved layout into the
' form, and it handles the buttons that open, update, delete, print, report on and photograph a
' style. State is shared through global structures (udtStyle, udtLayout, udtGlobal) and the mode
' flags gbRetailMode and gbOpenWithStyle. Most handlers act on udtStyle.StyleName, so a style has
' to be selected and loaded first. Outside retail mode, sample layouts and summaries are used and
' printing is blocked.
Imports System.IO
Imports System.Drawing.Imaging
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraEditors.Mask.UI

Module modCatalogForm

    ''' <summary>
    ''' Shared prompt text for the module; each handler overwrites it just before calling CustomBox,
    ''' so it never carries meaning between calls.
    ''' </summary>
    Private sMsg As String
    ''' <summary>
    ''' Built from gsSystemPath when the module's fields are first initialised, so gsSystemPath must
    ''' already be set by then; both paths are checked with File.Exists after the generators run,
    ''' and nothing is shown if the file is missing.
    ''' </summary>
    Private ReadOnly sHTMLCatalog As String = gsSystemPath & "\Contents\HTML\catalog.htm"
    Private ReadOnly sHTMLGuideSheet As String = gsSystemPath & "\Contents\HTML\GuideSheet.htm"
    ''' <summary>
    ''' Holds the last CustomBox answer; the handlers compare it with MsgYes and go on only when
    ''' they match.
    ''' </summary>
    Private iResponse As Integer

    '#####################################################################################################
    '   frmCatalog Procedures
    '#####################################################################################################
    Friend Sub LoadCatalogForm()

        'Set up buttons
        If gbOpenWithStyle Then
            ' When the form opens with a style already chosen, the style actions are enabled at
            ' once and the show-all filter is forced off. The guide-sheet and yardage print
            ' buttons stay off until CatalogTabPageChanged loads those documents. Without a preset
            ' style, the checkbox follows the saved ShowAllStyles setting.
            frmCatalog.btnPatterns.Enabled = True
            frmCatalog.btnUpdate.Enabled = True
            frmCatalog.btnDelete.Enabled = True
            frmCatalog.btnReport.Enabled = True
            frmCatalog.btnEmail.Enabled = True
            frmCatalog.btnPrint.Enabled = True
            frmCatalog.btnPrintGuideSheet.Enabled = False
            frmCatalog.btnPrintYardage.Enabled = False
            frmCatalog.btnReprint.Enabled = True
            frmCatalog.btnPE.Enabled = True
            frmCatalog.btnYC.Enabled = True
            frmCatalog.chkShowAllStyles.Checked = False
        Else
            frmCatalog.chkShowAllStyles.Checked = udtGlobal.ShowAllStyles
        End If

        rtfSummary.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden

        ' The in-memory style starts out active and the checkbox mirrors it;
        ' CatalogOpenStyleRecord later overwrites the checkbox from the loaded record.
        udtStyle.StyleActive = True
        frmCatalog.chkStyleActive.Checked = True
        frmCatalog.chkExpand.Checked = udtGlobal.OpenExpand

        ' The measurement labels take their abbreviation from udtGlobal, and the third label uses
        ' sYdUnits because it shows the yardage figure rather than a length.
        frmCatalog.lblUnits0.Text = udtGlobal.sUnitsAbr
        frmCatalog.lblUnits1.Text = udtGlobal.sUnitsAbr
        frmCatalog.lblUnits2.Text = udtGlobal.sYdUnits

        frmCatalog.lblSelvage0.Text = udtGlobal.sUnitsAbr
        frmCatalog.lblSelvage1.Text = udtGlobal.sUnitsAbr

        ' The three save-photo buttons are made visible only when gbReleaseMode is False; in
        ' release mode they keep whatever visibility the designer gave them.
        If Not gbReleaseMode Then
            frmCatalog.btnSave1.Visible = True
            frmCatalog.btnSave2.Visible = True
            frmCatalog.btnSave3.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Sets the buttons and loads the content for the tab named by sTabSelected; a name matching no
    ''' case changes nothing beyond the flags. Both ByRef flags are reset to False on entry and
    ''' become True only when the guide-sheet or yardage-summary document has actually been loaded,
    ''' so the caller can tell whether that tab holds content. Exceptions are reported through
    ''' GeneralError, and the flags keep whatever value they had reached.
    ''' </summary>
    Friend Sub CatalogTabPageChanged(sTabSelected As String, ByRef bGuideSheetLoaded As Boolean, ByRef bYardageSummaryLoaded As Boolean)

        bGuideSheetLoaded = False
        bYardageSummaryLoaded = False

        Try
            Select Case sTabSelected
                ' The catalog tab shows every style, not one, so all style-specific actions are
                ' disabled. The HTML is regenerated and navigated to only when the form was opened
                ' with a style.
                Case "Catalog"
                    If gbOpenWithStyle Then
                        GenerateCatalogHTML()
                        If File.Exists(sHTMLCatalog) Then
                            frmCatalog.webCatalog.Navigate(sHTMLCatalog)
                        End If
                    End If
                    frmCatalog.btnPatterns.Enabled = False
                    frmCatalog.btnUpdate.Enabled = False
                    frmCatalog.btnDelete.Enabled = False
                    frmCatalog.btnPrint.Enabled = False
                    frmCatalog.btnPrintGuideSheet.Enabled = False
                    frmCatalog.btnPrintYardage.Enabled = False
                    frmCatalog.btnReport.Enabled = False
                    frmCatalog.btnEmail.Enabled = False
                    frmCatalog.btnPE.Enabled = False
                    frmCatalog.btnYC.Enabled = False

                Case "Summary"

                    ' On the per-style tabs the buttons change only when a style is selected; with
                    ' an empty StyleName they keep the state left by the previous tab.
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnPrintGuideSheet.Enabled = False
                        frmCatalog.btnPrintYardage.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                        frmCatalog.btnYC.Enabled = True
                    End If

                    ' Printing the summary also needs retail mode; the non-short-circuit And
                    ' evaluates both tests, which here has no side effect.
                    If udtStyle.StyleName <> String.Empty And gbRetailMode Then
                        frmCatalog.btnPrint.Enabled = True
                    End If

                Case "Guide Sheet"
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnPrintGuideSheet.Enabled = False
                        frmCatalog.btnPrintYardage.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                        frmCatalog.btnYC.Enabled = True
                    End If

                    ' The guide sheet is regenerated every time the tab is shown (argument False;
                    ' printing uses True). It is then loaded into rtfGS, given the page style and
                    ' a footer carrying the style name, in that order, before the loaded flag is
                    ' set.
                    If udtStyle.StyleName <> String.Empty Then

                        GenerateGuideSheetHTML(False)

                        If File.Exists(sHTMLGuideSheet) Then

                            RTFLoadDocument(rtfGS, sHTMLGuideSheet)
                            SetRTFPageStyle(rtfGS)
                            RTFAddPaginationFooter(rtfGS, udtStyle.StyleName, True)
                            bGuideSheetLoaded = True

                        End If

                    End If

                    ' Printing the guide sheet is allowed only after the document actually loaded
                    ' and only in retail mode.
                    If udtStyle.StyleName <> String.Empty And bGuideSheetLoaded And gbRetailMode Then
                        frmCatalog.btnPrintGuideSheet.Enabled = True
                    End If

                Case "Photos"
                    If udtStyle.StyleName <> String.Empty Then
                        'New style selected
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnPrintGuideSheet.Enabled = False
                        frmCatalog.btnPrintYardage.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                        frmCatalog.btnYC.Enabled = True
                    End If

                Case "Notes"
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = True
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnPrintGuideSheet.Enabled = False
                        frmCatalog.btnPrintYardage.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                        frmCatalog.btnYC.Enabled = True
                    End If

                ' Unlike the other per-style tabs, the Yardage and Yardage Summary tabs leave
                ' Update disabled.
                Case "Yardage"
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = False
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnPrintGuideSheet.Enabled = False
                        frmCatalog.btnPrintYardage.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                        frmCatalog.btnYC.Enabled = True
                    End If

                    'If saved layout, show layout
                    If gbRetailMode Then
                        ' In retail mode the saved layout is shown only when LayoutSaved is set.
                        ' LoadExistingLayout takes its layout name from cmbLayouts.Text, which
                        ' CatalogOpenStyleRecord fills and sets to the first entry. The layout is
                        ' reloaded only when the form was opened with a style, but the zoom and
                        ' the swatch and fabric controls are enabled whenever LayoutSaved is true.
                        If udtStyle.LayoutSaved Then

                            If gbOpenWithStyle Then
                                LoadExistingLayout()
                            End If

                            frmCatalog.CADLayout.DelayZoomAllTool(100)
                            frmCatalog.btnOpenSwatch.Enabled = True
                            frmCatalog.txtFabrics.Enabled = True
                            frmCatalog.btnClearSwatch.Enabled = True

                        Else
                            frmCatalog.btnOpenSwatch.Enabled = False
                            frmCatalog.txtFabrics.Enabled = False
                            frmCatalog.btnClearSwatch.Enabled = False
                        End If

                    Else
                        ' Outside retail mode a fixed sample layout name is set before
                        ' LoadLayoutsRecord runs, and the sample's .lyt file is read from the
                        ' Layouts folder.
                        udtLayout.LayoutName = "Sample_Pants_45"
                        Dim sLayoutPath As String = gsSystemPath & "\Layouts\"
                        Dim sLayout$ = sLayoutPath & udtLayout.LayoutName & ".lyt"
                        Dim bOK As Boolean

                        LoadLayoutsRecord()
                        ' Width and length are the stored values times udtGlobal.dUnits; for
                        ' example, a width of 45 with a dUnits of 2 shows 90.
                        frmCatalog.lblWidth.Text = (udtLayout.FWidth * udtGlobal.dUnits).ToString
                        frmCatalog.lblLength.Text = (udtLayout.FLength * udtGlobal.dUnits).ToString
                        ' The yardage label is in metres in centimetres (FLength * dUnits * 0.01), else
                        ' FLength is divided by 36, so 90 gives 2.5 before RoundNum. Width, length and
                        ' selvages go through udtGlobal.dUnits.
                        frmCatalog.lblLengthYds.Text = RoundNum(If(udtGlobal.iUnits = 1, udtLayout.FLength * udtGlobal.dUnits * 0.01, udtLayout.FLength / 36)).ToString

                        frmCatalog.lblTop.Text = (udtLayout.TopSelvage * udtGlobal.dUnits).ToString
                        frmCatalog.lblBottom.Text = (udtLayout.BottomSelvage * udtGlobal.dUnits).ToString
                        frmCatalog.lblSpreadType.Text = "Spread Type: " & udtLayout.sSpread

                        ' The drawing is loaded only if the .lyt file exists. Unlike
                        ' LoadExistingLayout, the zoom here runs whatever LoadLAS returns.
                        If IO.File.Exists(sLayout) Then
                            bOK = frmCatalog.CADLayout.LoadLAS(sLayout)
                            frmCatalog.CADLayout.DelayZoomAllTool(100)
                        End If

                    End If


                Case "Yardage Summary"
                    If udtStyle.StyleName <> String.Empty Then
                        frmCatalog.btnPatterns.Enabled = True
                        frmCatalog.btnUpdate.Enabled = False
                        frmCatalog.btnDelete.Enabled = True
                        frmCatalog.btnPrint.Enabled = False
                        frmCatalog.btnPrintGuideSheet.Enabled = False
                        frmCatalog.btnPrintYardage.Enabled = False
                        frmCatalog.btnReport.Enabled = True
                        frmCatalog.btnEmail.Enabled = True
                        frmCatalog.btnPE.Enabled = True
                        frmCatalog.btnYC.Enabled = True
                    End If

                    'If saved layout, show yardage summary
                    Dim sYardage As String

                    ' In evaluation mode the notice appears every time this tab is opened, and the
                    ' sample summary document takes the place of the style's own.
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  A sample yardage summary will be displayed."
                        CustomBox(sMsg, 1)
                        sYardage = gsSystemPath & "\Contents\Summary\SampleYCSummary.docx"
                    Else
                        sYardage = gsSystemPath & "\Contents\Summary\YCSummary.docx"
                    End If
                    ' YardageTable runs before the document is looked for, whether or not the file
                    ' exists.
                    YardageTable()

                    If File.Exists(sYardage) Then
                        RTFLoadDocument(rtfYardage, sYardage)
                        SetRTFPageStyle(rtfYardage)
                        ' This footer uses udtStyleText.UStyle, whereas the guide sheet's footer
                        ' uses udtStyle.StyleName.
                        RTFAddPaginationFooter(rtfYardage, udtStyleText.UStyle, True)
                        bYardageSummaryLoaded = True
                    End If

                    ' Printing the yardage summary needs all four: a selected style, a loaded
                    ' document, a saved layout and retail mode.
                    If udtStyle.StyleName <> String.Empty And bYardageSummaryLoaded And udtStyle.LayoutSaved And gbRetailMode Then
                        frmCatalog.btnPrintYardage.Enabled = True
                    End If

            End Select

        Catch ex As Exception
            ' The method name is read through reflection so that GeneralError can say which
            ' handler failed.
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the selected style into every part of the form. All style and layout fields and
    ''' displays are cleared first, then the defaults, the style record, the photos, the summary and
    ''' the layout list are loaded. bSummaryLoaded is not reset on entry; it becomes True only after
    ''' DisplaySummaries completes. The wait cursor is always restored in Finally.
    ''' </summary>
    Friend Sub CatalogOpenStyleRecord(ByRef bSummaryLoaded As Boolean)

        Dim sImagePath As String

        ' The photo folder depends on giGarmentType and is built outside the Try block, so a
        ' failure here is not passed to GeneralError.
        sImagePath = GetFilePathForSummaries(giGarmentType) & "\Photos\"

        Try

            ' DoEvents lets pending painting finish before the wait cursor is shown.
            Application.DoEvents()
            frmMain.Cursor = Cursors.WaitCursor

            ' Every field is emptied before loading, so values from the previously opened style
            ' cannot remain if the new record leaves them blank.
            udtStyle.StylePic = String.Empty
            udtStyle.Description = String.Empty
            udtStyle.FrontView = String.Empty
            udtStyle.SideView = String.Empty
            udtStyle.BackView = String.Empty
            udtStyle.Notes = String.Empty

            frmCatalog.txtStyleDescription.Text = String.Empty
            frmCatalog.txtNotes.Text = String.Empty
            frmCatalog.txtFabrics.Text = String.Empty

            cmbLayouts.Properties.Items.Clear()
            udtLayout.LayoutName = String.Empty

            ' Assigning Nothing to these numeric fields sets them to zero, which is what the
            ' labels would show if no layout is loaded afterwards.
            udtLayout.FWidth = Nothing
            udtLayout.FLength = Nothing
            udtLayout.TopSelvage = Nothing
            udtLayout.BottomSelvage = Nothing

            udtLayout.Swatch = String.Empty
            udtLayout.FabricDesc = String.Empty

            frmCatalog.lblLength.Text = String.Empty
            frmCatalog.lblLengthYds.Text = String.Empty
            frmCatalog.lblWidth.Text = String.Empty
            frmCatalog.lblTop.Text = String.Empty
            frmCatalog.lblBottom.Text = String.Empty
            frmCatalog.lblSpreadType.Text = "Spread Type: "

            frmCatalog.picFront.Image = Nothing
            frmCatalog.picSide.Image = Nothing
            frmCatalog.picBack.Image = Nothing
            frmCatalog.picSwatch.Image = Nothing

            ' All three CAD controls are cleared and redrawn, so the previous style's drawings
            ' disappear even if no new drawing is loaded.
            frmCatalog.CADLayout.ClearDrawing()
            frmCatalog.CADLayout.RedrawTool()
            CAD2.ClearDrawing()
            CAD2.RedrawTool()
            CAD3.ClearDrawing()
            CAD3.RedrawTool()

            ' The defaults for the garment type are loaded before the style record. Only the shell
            ' defaults are loaded without the garment type.
            LoadFitDefaultsRecord(giGarmentType)
            LoadDesignDefaultsRecord(giGarmentType)
            LoadShellDefaultsRecord()

            LoadStyleRecord()

            'Needed to display pattern files
            LoadDrawingSymbolFiles()

            ' The checkbox is taken from the loaded record, overriding the True set in
            ' LoadCatalogForm.
            frmCatalog.chkStyleActive.Checked = udtStyle.StyleActive

            'Load photos if available
            If udtStyle.FrontView <> String.Empty Then
                ' The file is read fully into memory and the image is built from a MemoryStream,
                ' so the picture box holds no handle on the file. This is what lets the clear and
                ' delete handlers remove a photo that is being displayed.
                If File.Exists(sImagePath & udtStyle.FrontView) Then
                    frmCatalog.picFront.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sImagePath & udtStyle.FrontView)))
                End If
            End If

            If udtStyle.BackView <> String.Empty Then
                If File.Exists(sImagePath & udtStyle.BackView) Then
                    frmCatalog.picBack.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sImagePath & udtStyle.BackView)))
                End If
            End If

            If udtStyle.SideView <> String.Empty Then
                If File.Exists(sImagePath & udtStyle.SideView) Then
                    frmCatalog.picSide.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sImagePath & udtStyle.SideView)))
                End If
            End If

            ' For garment type 9, EnableAccessoriesForSummary runs before the summary is drawn.
            ' DisplaySummaries(1) is the same call the update and photo handlers use to refresh
            ' it.
            If giGarmentType = 9 Then EnableAccessoriesForSummary()
            DisplaySummaries(1)
            bSummaryLoaded = True

            'Load layout
            udtLayout.LayoutName = String.Empty
            ' The layout name and combo are cleared again after the summary is displayed; they are
            ' refilled below only in retail mode for a style with a saved layout.
            cmbLayouts.Text = String.Empty
            cmbLayouts.Properties.Items.Clear()

            ' In evaluation mode the sample yardage document is loaded into rtfYardage straight
            ' away, with the same page style and footer steps used by the tab handler.
            If Not gbRetailMode Then

                Dim sSampleSummary As String = gsSystemPath & "\Contents\Summary\SampleYCSummary.docx"

                If File.Exists(sSampleSummary) Then
                    RTFLoadDocument(rtfYardage, sSampleSummary)
                    SetRTFPageStyle(rtfYardage)
                    RTFAddPaginationFooter(rtfYardage, udtStyleText.UStyle, True)
                End If

            Else

                ' Index 0 selects the first layout, which requires FillLayoutsCombo to have added
                ' at least one item; any exception goes to GeneralError.
                If udtStyle.LayoutSaved Then
                    FillLayoutsCombo()
                    cmbLayouts.SelectedIndex = 0
                End If

            End If

            ' Notes and description replace the emptied text boxes only when the record has text
            ' for them.
            If udtStyle.Notes <> String.Empty Then
                frmCatalog.txtNotes.Text = udtStyle.Notes
            End If

            If udtStyle.Description <> String.Empty Then
                frmCatalog.txtStyleDescription.Text = udtStyle.Description
            End If

            ' The pattern-editor and yardage-calculator buttons are not enabled here; their state
            ' is left to the tab handler.
            frmCatalog.btnPatterns.Enabled = True
            frmCatalog.btnUpdate.Enabled = True
            frmCatalog.btnDelete.Enabled = True
            frmCatalog.btnReport.Enabled = True
            frmCatalog.btnEmail.Enabled = True

        Catch ex As Exception
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Needs a selected style. It sets the open flags, disposes the catalog form, saves the
    ''' settings and then opens the patterns, in that order. ResetStyleName(False) runs last, after
    ''' OpenPatterns has used the current style.
    ''' </summary>
    Friend Sub CatalogOpenBtn()

        If udtStyle.StyleName = String.Empty Then
            sMsg = "Please select a style to open."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        gbLoadStyle = True
        gbHideForm = False
        gbOpenStyle = False
        gbOpenFromDesigner = True
        frmCatalog.Dispose()

        UpdateSettings()

        OpenPatterns()

        ResetStyleName(False)

    End Sub

    ''' <summary>
    ''' Deletes every file the module knows for the selected style, then the style record, then
    ''' refreshes the catalog. It does nothing when no style is selected or the user does not answer
    ''' Yes. If any Kill fails, the exception jumps to GeneralError, and the later deletions,
    ''' DeleteStyleRecord and the refresh are all skipped.
    ''' </summary>
    Friend Sub CatalogDeleteBtn()

        Try

            If udtStyle.StyleName <> String.Empty Then

                sMsg = "All pattern files, summaries, and images associated with this style will be deleted.  This command CANNOT be undone. Delete style: " &
                    udtStyle.StyleName & "?"

                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                If iResponse <> MsgYes Then
                    Exit Sub
                End If

                ' The displayed images and CAD drawings are released before any file is deleted.
                frmCatalog.picFront.Image = Nothing
                frmCatalog.picSide.Image = Nothing
                frmCatalog.picBack.Image = Nothing
                frmCatalog.picSwatch.Image = Nothing

                CAD2.ClearDrawing()
                CAD3.ClearDrawing()

                ' Both base folders depend on giGarmentType and end in a backslash; every file
                ' name below is appended to one of them.
                Dim sPatternsPath As String = GetGarmentTypeForPatterns(giGarmentType) & "\"
                Dim sSummaryPath As String = GetFilePathForSummaries(giGarmentType) & "\"

                'Delete pattern(s)
                If IO.File.Exists(sPatternsPath & udtStyle.StyleName & ".las") Then
                    Kill(sPatternsPath & udtStyle.StyleName & ".las")
                End If

                Dim sFileToDelete$ = sPatternsPath & "\Images\" & udtStyle.StyleName & "_FrontView.las"
                If IO.File.Exists(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                sFileToDelete = sPatternsPath & "\Images\" & udtStyle.StyleName & "_BackView.las"
                If IO.File.Exists(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                'Delete image(s)
                sFileToDelete = gsSystemPath & "\Layouts\Photos\" & udtLayout.Swatch
                ' Photos and images are deleted only if FileInUse reports them free and are
                ' otherwise left on disk; the summary documents further down are deleted without
                ' that check.
                If File.Exists(sFileToDelete) And Not FileInUse(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                sFileToDelete = sSummaryPath & "\Photos\" & udtStyle.StyleName & "_FrontView.png"
                If File.Exists(sFileToDelete) And Not FileInUse(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                sFileToDelete = sSummaryPath & "\Photos\" & udtStyle.StyleName & "_BackView.png"
                If File.Exists(sFileToDelete) And Not FileInUse(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                sFileToDelete = sSummaryPath & "\Photos\" & udtStyle.StyleName & "_SideView.png"
                If File.Exists(sFileToDelete) And Not FileInUse(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                'Delete summary
                sFileToDelete = sSummaryPath & "\" & udtStyle.StyleName & ".rtf"
                If File.Exists(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                'Delete summary
                sFileToDelete = sSummaryPath & "\" & udtStyle.StyleName & ".docx"
                If File.Exists(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                'Delete summary
                sFileToDelete = sSummaryPath & "\" & udtStyle.StyleName & ".pdf"
                If File.Exists(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                sFileToDelete = sSummaryPath & "\Images\" & udtStyle.StyleName & "_Front.png"
                If File.Exists(sFileToDelete) And Not FileInUse(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If


                sFileToDelete = sSummaryPath & "\Images\" & udtStyle.StyleName & "_Back.png"
                If File.Exists(sFileToDelete) And Not FileInUse(sFileToDelete) Then
                    Kill(sFileToDelete)
                End If

                ' The three rich-edit documents are emptied so that no summary, guide sheet or
                ' yardage of the deleted style remains visible.
                rtfSummary.Document.Delete(rtfSummary.Document.Range)
                rtfGS.Document.Delete(rtfGS.Document.Range)
                rtfYardage.Document.Delete(rtfYardage.Document.Range)

                'Check if this is last style saved
                Dim sLastSavedFile As String = GetSELastSavedFile()

                ' If the last-saved pointer names the deleted style, it is cleared so nothing
                ' points at a style that no longer exists.
                If sLastSavedFile = udtStyle.StyleName Then
                    UpdateSELastSavedFile(String.Empty)
                End If

                'Delete style record
                DeleteStyleRecord()

                ' The style name is reset only after DeleteStyleRecord has used it.
                ResetStyleName(True)
                frmCatalog.txtFabrics.Text = String.Empty
                frmCatalog.txtStyleDescription.Text = String.Empty
                frmCatalog.txtNotes.Text = String.Empty

                udtStyle.Notes = String.Empty
                udtStyle.FrontView = String.Empty
                udtStyle.SideView = String.Empty
                udtStyle.BackView = String.Empty

                udtLayout.Swatch = String.Empty
                udtLayout.FabricDesc = String.Empty

                ' The catalog and the style list are rebuilt so the deleted style disappears, and
                ' the view returns to the first tab.
                GenerateCatalogHTML()
                If File.Exists(sHTMLCatalog) Then
                    frmCatalog.webCatalog.Navigate(sHTMLCatalog)
                End If
                LoadCatalogStylesNavBar()
                frmCatalog.tabAll.SelectedTabPage = frmCatalog.tabAll.TabPages(0)

                ' With no style selected any more, every style action is disabled.
                frmCatalog.btnPatterns.Enabled = False
                frmCatalog.btnUpdate.Enabled = False
                frmCatalog.btnDelete.Enabled = False
                frmCatalog.btnPrint.Enabled = False
                frmCatalog.btnReport.Enabled = False
                frmCatalog.btnEmail.Enabled = False
                frmCatalog.btnPE.Enabled = False
                frmCatalog.btnYC.Enabled = False
            End If

        Catch ex As Exception
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Returns to the welcome form: the flags and the form name are set and ShowForm runs before
    ''' the catalog form is disposed.
    ''' </summary>
    Friend Sub CatalogDoneBtn()

        gbOpenStyle = False
        gbHideForm = False
        gsFormFlag = "frmWelcome"
        ShowForm()
        frmCatalog.Dispose()

    End Sub

    ''' <summary>
    ''' Prepares the settings and starts the ZendaTia executable from the system folder. OpenPE and
    ''' OpenYC are set as opposites so that only one mode is flagged. In retail mode the current
    ''' style is passed, and the launch is refused if the program is already running; in evaluation
    ''' mode a fixed demo style name is used. Nothing happens when the executable is missing.
    ''' </summary>
    Friend Sub CatalogPEBtn()

        Const bLockGUI As Boolean = True

        Try

            udtGlobal.OpenPE = True
            udtGlobal.OpenYC = False
            udtGlobal.LastSavePath = GetGarmentTypeForPatterns(giGarmentType) & "\"

            Select Case gbRetailMode

                Case True
                    udtGlobal.OpenStyleName = udtStyle.StyleName

                    'Check if pattern editor is running
                    If CheckIfRunning("ZendaTia") Then
                        sMsg = "The Pattern Editor is already open.  Close the Pattern Editor before trying to open this file."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                Case False
                    udtGlobal.OpenStyleName = "PEDemo_Blouse"

            End Select

            ' Both settings stores are written before the process starts, so the values set above
            ' are saved first.
            UpdateSettings()
            UpdateConfigSettings()

            Dim sPE As String = gsSystemPath & "\ZendaTia.exe"

            If File.Exists(sPE) Then

                ' On Windows DirectorySeparatorChar is already a backslash, so the path reaches
                ' Process.Start unchanged.
                Process.Start(sPE.Replace("\"c, Path.DirectorySeparatorChar))

            End If

        Catch ex As Exception
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as CatalogPEBtn, with the flags reversed, the ZalleTia process and
    ''' executable, and its own demo style name.
    ''' </summary>
    Friend Sub CatalogYCBtn()

        Const bLockGUI As Boolean = True

        Try

            udtGlobal.OpenPE = False
            udtGlobal.OpenYC = True
            udtGlobal.LastSavePath = GetGarmentTypeForPatterns(giGarmentType) & "\"

            Select Case gbRetailMode

                Case True

                    udtGlobal.OpenStyleName = udtStyle.StyleName

                    'Check if Yardage Calculator is running
                    If CheckIfRunning("ZalleTia") Then
                        sMsg = "The Yardage Calculator is already open.  Close the Yardage Calculator before trying to open this layout."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                Case False
                    udtGlobal.OpenStyleName = "YCDemoBlouse"

            End Select

            UpdateSettings()
            UpdateConfigSettings()

            Dim sYC As String = gsSystemPath & "\ZalleTia.exe"

            If File.Exists(sYC) Then

                Process.Start(sYC.Replace("\"c, Path.DirectorySeparatorChar))

            End If

        Catch ex As Exception
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the edited notes, description and active flag of the current style after confirmation,
    ''' updates or inserts its layout record, and refreshes the summary. The active flag is copied
    ''' from the checkbox before the prompt, so it stays changed in memory even if the user answers
    ''' No.
    ''' </summary>
    Friend Sub CatalogUpdateBtn(ByRef bSummaryLoaded As Boolean)

        Dim sCurrStyleName As String

        ' Name and garment type are captured before anything runs, so they can be restored after
        ' LoadCatalogStylesNavBar.
        sCurrStyleName = udtStyle.StyleName
        Dim iCurrGarmentType As Integer = giGarmentType

        Try

            udtStyle.StyleActive = frmCatalog.chkStyleActive.Checked

            sMsg = "Update " & udtStyle.StyleName & "?"

            iResponse = CustomBox(sMsg, MsgBoxYesNo)

            If iResponse = MsgYes Then

                ' The text boxes are copied into the record only after the user answers Yes, just
                ' before UpdateStyleRecord writes it.
                udtStyle.Notes = frmCatalog.txtNotes.Text
                udtStyle.Description = frmCatalog.txtStyleDescription.Text
                UpdateStyleRecord()
                LoadCatalogStylesNavBar()
                ' The reload clears the style and its garment type; the summary below and the
                ' buttons after the update (delete, open patterns) act on them.
                udtStyle.StyleName = sCurrStyleName : giGarmentType = iCurrGarmentType

                'Update yardage info if available
                If udtStyle.LayoutSaved Then
                    ' The layout name comes from the combo; CheckForLayoutRecord decides between
                    ' updating an existing record and saving a new one.
                    udtLayout.LayoutName = cmbLayouts.Text
                    If CheckForLayoutRecord() Then
                        UpdateLayoutRecord()
                    Else
                        SaveLayoutRecord()
                    End If
                End If

                ' The same garment-type-9 step as in CatalogOpenStyleRecord runs before the
                ' summary is redrawn.
                If giGarmentType = 9 Then EnableAccessoriesForSummary()

                DisplaySummaries(1)
                bSummaryLoaded = True

                sMsg = "This style has been updated."
                CustomBox(sMsg, MsgBoxOk)
                udtStyle.StyleName = sCurrStyleName

            End If

        Catch ex As Exception
            ' The cursor is reset in both Catch and Finally; either way the default cursor is set.
            frmMain.Cursor = Cursors.Default
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        Finally
            frmMain.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Evaluation mode blocks printing; otherwise the summary is sent through ctrlPrintLink with
    ''' printing turned on.
    ''' </summary>
    Friend Sub CatalogPrintSummaryBtn()

        Const bPrint As Boolean = True

        If Not gbRetailMode Then
            sMsg = "This program is running in evaluation mode.  Printing has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        PrintRTFDocument(bPrint, ctrlPrintLink)

    End Sub

    ''' <summary>
    ''' The guide sheet is regenerated with the True argument, then reloaded and given its page
    ''' style and footer before printing. If the HTML file is missing, nothing is printed and no
    ''' message is shown.
    ''' </summary>
    Friend Sub CatalogPrintGuideSheetBtn()

        Const bPrint As Boolean = True

        If Not gbRetailMode Then
            sMsg = "This program is running in evaluation mode.  Printing has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        GenerateGuideSheetHTML(True)

        If File.Exists(sHTMLGuideSheet) Then

            RTFLoadDocument(rtfGS, sHTMLGuideSheet)
            SetRTFPageStyle(rtfGS)
            RTFAddPaginationFooter(rtfGS, udtStyle.StyleName, True)

            PrintRTFDocument(bPrint, ctrlGSPrintLink)

        End If

    End Sub

    ''' <summary>
    ''' Needs retail mode and a non-empty reprints folder. The current form name is kept in
    ''' gsPrevFormLoadedFlag before the reprint form is shown.
    ''' </summary>
    Friend Sub CatalogRePrintBtn()

        If Not gbRetailMode Then
            sMsg = "This program is running in evaluation mode.  This feature is not available."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        'Make sure there are files in the re-prints directory
        If IsFolderEmpty(gsReprintsPath) Then
            sMsg = "There are no saved print layouts to reprint."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        HideForm()
        gsPrevFormLoadedFlag = gsFormFlag
        gsFormFlag = "frmReprint"
        ShowForm()

    End Sub

    ''' <summary>
    ''' The same evaluation-mode check as the other print buttons, then the yardage document is
    ''' printed through ctrlYCPrintLink.
    ''' </summary>
    Friend Sub CatalogPrintYardageSummaryBtn()

        Const bPrint As Boolean = True

        If Not gbRetailMode Then
            sMsg = "This program is running in evaluation mode.  Printing has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        PrintRTFDocument(bPrint, ctrlYCPrintLink)

    End Sub

    ''' <summary>
    ''' Needs a selected style. gsReportName is the summary folder plus the style name, with no
    ''' extension, and the footer is the style name. The catalog form is disposed before the report
    ''' form is shown.
    ''' </summary>
    Friend Sub CatalogReportBtn()

        If udtStyle.StyleName = String.Empty Then
            sMsg = "Please select a style summary to edit."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        Application.DoEvents()

        frmCatalog.Dispose()

        gsReportName = GetFilePathForSummaries(giGarmentType) & "\" & udtStyle.StyleName
        gsFooter = udtStyle.StyleName

        gsFormFlag = "frmReport"
        ShowForm()

    End Sub

    ''' <summary>
    ''' Lets the user pick an image for one of four slots, chosen by the button's Tag. Slots 1 to 3
    ''' are the front, back and side photos in the summary Photos folder. Slot 4 is the layout
    ''' swatch in the Layouts Images folder. The image is stored under a fixed PNG name derived from
    ''' the style or layout, then the slot is marked as changed and the summary is refreshed.
    ''' </summary>
    Friend Sub CatalogOpenPhotoBtn(sender As Object)

        Dim sFileName$ = "", sFile$, sDoc$

        sDoc = GetFilePathForSummaries(giGarmentType) & "\Photos\"

        Try

            Dim iPhotoIndex As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

            'Set up browse dialog parameters
            frmCatalog.CD1.DefaultExt = ".bmp"
            ' Any of the four types can be chosen, but the stored name always ends in .png (sExt),
            ' and OpenPhoto receives the original file path.
            frmCatalog.CD1.Filter = "PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            frmCatalog.CD1.AddExtension = True
            frmCatalog.CD1.FileName = String.Empty

            'Show the browse dialog
            If frmCatalog.CD1.ShowDialog = DialogResult.OK Then

                sFile = frmCatalog.CD1.FileName
                Dim sExt$ = ".png"

                'Check if KB is < 1 mb
                Dim iSize As Double = GetSizeKB(sFile)

                ' Files over 1100 KB are refused; for example, 1250.4 KB is reported as 1250
                ' through CInt, and the method exits without changing anything.
                If iSize > 1100 Then
                    sMsg = "The file size for this image is " & CInt(iSize) & " KB.  This image file is too large." & vbCrLf & vbCrLf
                    sMsg &= "File sizes for images should be no larger than 1000 KB (10 MB) for best performance." & vbCrLf & vbCrLf
                    sMsg &= "Please see the article Editing Digital Photographs on the Home screen Article tab for how to resize (scale) images."
                    CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If

                If sFile <> String.Empty Then

                    'Set image to give name
                    Select Case iPhotoIndex

                        ' These names match the ones CatalogDeleteBtn looks for in the Photos
                        ' folder. A Tag outside 1 to 4 leaves sFileName empty and still calls
                        ' OpenPhoto with the Photos folder.
                        Case 1
                            sFileName = udtStyle.StyleName & "_FrontView" & sExt
                            udtStyle.FrontView = sFileName

                        Case 2
                            sFileName = udtStyle.StyleName & "_BackView" & sExt
                            udtStyle.BackView = sFileName

                        Case 3
                            sFileName = udtStyle.StyleName & "_SideView" & sExt
                            udtStyle.SideView = sFileName

                        ' The swatch is named after the layout currently in the combo, and the
                        ' save-layout button is enabled so that the new swatch name can be written
                        ' with CatalogSaveLayoutBtn.
                        Case 4
                            sDoc = gsSystemPath & "\Layouts\Images\"
                            udtLayout.LayoutName = cmbLayouts.Text
                            sFileName = udtLayout.LayoutName & "_Swatch" & sExt
                            udtLayout.Swatch = sFileName
                            frmCatalog.btnSaveLayout.Enabled = True

                    End Select

                    OpenPhoto(iPhotoIndex, sDoc, sFileName, sFile)

                    ' The flag array is indexed by the same slot number, 1 to 4, as the Tag.
                    gbUpdateStylePhoto(iPhotoIndex) = True

                    'Update displayed summary
                    DisplaySummaries(1)

                End If

            End If

        Catch ex As Exception
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation before it reads the sender, then deletes the slot's file, empties its
    ''' stored name and clears both the form picture and the matching picPhoto entry.
    ''' </summary>
    Friend Sub CatalogClearPhotoBtn(sender As Object)

        Dim sPhotoPath As String

        sPhotoPath = GetFilePathForSummaries(giGarmentType) & "\Photos\"

        Try

            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)

            If iResponse <> MsgYes Then
                Exit Sub
            End If


            ' The Tag gives the slot, 1 to 4, as on the open-photo buttons. Front, back and side
            ' files are looked for in the summary Photos folder, and the swatch in the layouts
            ' folder.
            Dim iPhotoIndex As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

            ' When the stored name is empty, the path is the folder itself, File.Exists returns
            ' False, and only the display and the field are cleared.
            Select Case iPhotoIndex

                Case 1

                    frmCatalog.picFront.Image = Nothing
                    If IO.File.Exists(sPhotoPath & udtStyle.FrontView) Then
                        IO.File.Delete(sPhotoPath & udtStyle.FrontView)
                    End If
                    udtStyle.FrontView = String.Empty
                    picPhoto(1).Image = Nothing

                Case 2

                    frmCatalog.picBack.Image = Nothing
                    If IO.File.Exists(sPhotoPath & udtStyle.BackView) Then
                        IO.File.Delete(sPhotoPath & udtStyle.BackView)
                    End If
                    udtStyle.BackView = String.Empty
                    picPhoto(2).Image = Nothing

                Case 3

                    frmCatalog.picSide.Image = Nothing
                    If IO.File.Exists(sPhotoPath & udtStyle.SideView) Then
                        IO.File.Delete(sPhotoPath & udtStyle.SideView)
                    End If
                    udtStyle.SideView = String.Empty
                    picPhoto(3).Image = Nothing

                ' The swatch lives in the Layouts Images folder, and clearing it enables the
                ' save-layout button so the emptied swatch name can be written. picPhoto(4) is not
                ' cleared here.
                Case 4

                    frmCatalog.picSwatch.Image = Nothing
                    sPhotoPath = gsSystemPath & "\Layouts\Images\"
                    If IO.File.Exists(sPhotoPath & udtLayout.Swatch) Then
                        IO.File.Delete(sPhotoPath & udtLayout.Swatch)
                    End If
                    udtLayout.Swatch = String.Empty
                    frmCatalog.btnSaveLayout.Enabled = True

            End Select

            ' The slot is marked as changed even when no file was on disk.
            gbUpdateStylePhoto(iPhotoIndex) = True

        Catch ex As Exception
            Dim sProcedure = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the image shown in the chosen slot as a PNG into the customers' SummaryPhotos folder,
    ''' named after the style. The chosen picture box must hold an image, and this method has no
    ''' error handler of its own. CreateDirectory does nothing if the folder already exists.
    ''' </summary>
    Friend Sub CatalogSavePhotosBtn(sender As Object)

        Dim sPhotoPath As String

        sPhotoPath = gsSystemPath & "\Contents\Customers\SummaryPhotos\"
        Dim sExt As String = ".png"

        Dim iPhotoIndex As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        Dim sFileName$

        Directory.CreateDirectory(sPhotoPath)

        Select Case iPhotoIndex

            Case 1
                sFileName = udtStyle.StyleName & "_FrontView" & sExt
                frmCatalog.picFront.Image.Save(sPhotoPath & sFileName, ImageFormat.Png)

            Case 2
                sFileName = udtStyle.StyleName & "_BackView" & sExt
                frmCatalog.picBack.Image.Save(sPhotoPath & sFileName, ImageFormat.Png)

            Case 3
                sFileName = udtStyle.StyleName & "_SideView" & sExt
                frmCatalog.picSide.Image.Save(sPhotoPath & sFileName, ImageFormat.Png)

            Case 4
                ' Here the swatch is named after the style, whereas CatalogOpenPhotoBtn names it
                ' after the layout.
                sFileName = udtStyle.StyleName & "_Swatch" & sExt
                frmCatalog.picSwatch.Image.Save(sPhotoPath & sFileName, ImageFormat.Png)
        End Select

        ' The confirmation is shown for any Tag, including one that matched no slot.
        sMsg = "Photos have been saved to \Contents\Customers\SummaryPhotos\"
        CustomBox(sMsg, MsgBoxOk)

    End Sub

    ''' <summary>
    ''' Does nothing unless the style has a saved layout. The fabric description is replaced only
    ''' when the text box has text, so clearing the box keeps the old description. The layout name
    ''' and description are set in udtLayout before the prompt, so they remain there even if the
    ''' user answers No.
    ''' </summary>
    Friend Sub CatalogSaveLayoutBtn()

        If udtStyle.LayoutSaved Then

            udtLayout.LayoutName = cmbLayouts.Text

            'Update fabric description
            If frmCatalog.txtFabrics.Text <> String.Empty Then
                udtLayout.FabricDesc = frmCatalog.txtFabrics.Text
            End If

            sMsg = "Update yardage details for " & udtLayout.LayoutName & "?"

            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse <> MsgYes Then
                Exit Sub
            End If

            ' A missing layout record is inserted and an existing one is updated.
            If CheckForLayoutRecord() Then
                UpdateLayoutRecord()
            Else
                SaveLayoutRecord()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloads the layout named in cmbLayouts into the labels and the CAD control. The swatch
    ''' preview, fabric text and drawing are cleared first, including erased entities, so that
    ''' nothing from the previous layout remains. Nothing is loaded when the style has no saved
    ''' layout.
    ''' </summary>
    Friend Sub LoadExistingLayout()

        Dim sLayoutPath$ = gsSystemPath & "\Layouts\"

        udtLayout.LayoutName = cmbLayouts.Text

        'Reset to clear before reloading
        picPhoto(4).Image = Nothing
        frmCatalog.txtFabrics.Text = String.Empty

        frmCatalog.CADLayout.ClearDrawing()
        frmCatalog.CADLayout.PurgeErased()
        frmCatalog.CADLayout.RedrawTool()

        If udtStyle.LayoutSaved Then

            Dim bOK As Boolean
            Dim sLayout As String = sLayoutPath & udtLayout.LayoutName & ".lyt"

            ' The labels below use the same unit conversion as the sample layout in
            ' CatalogTabPageChanged.
            LoadLayoutsRecord()

            frmCatalog.lblWidth.Text = (udtLayout.FWidth * udtGlobal.dUnits).ToString
            frmCatalog.lblLength.Text = (udtLayout.FLength * udtGlobal.dUnits).ToString
            ' The yardage label is in metres in centimetres, else FLength is divided by 36, so 90
            ' gives 2.5 before RoundNum. The other labels are scaled by udtGlobal.dUnits.
            frmCatalog.lblLengthYds.Text = RoundNum(If(udtGlobal.iUnits = 1, udtLayout.FLength * udtGlobal.dUnits * 0.01, udtLayout.FLength / 36)).ToString
            frmCatalog.lblTop.Text = (udtLayout.TopSelvage * udtGlobal.dUnits).ToString
            frmCatalog.lblBottom.Text = (udtLayout.BottomSelvage * udtGlobal.dUnits).ToString
            frmCatalog.lblSpreadType.Text = "Spread Type: " & udtLayout.sSpread

            If File.Exists(sLayout) Then
                bOK = frmCatalog.CADLayout.LoadLAS(sLayout)
                ' The zoom runs only when LoadLAS reports success.
                If bOK Then
                    frmCatalog.CADLayout.DelayZoomAllTool(100)
                End If
            End If

        End If

    End Sub

End Module
