' Lets the user pick a layout under a style in a tree, view its stored fabric measurements, and
' save, delete or attach a swatch image to it. The form shares state with the rest of the program
' through globals: udtStyle, udtLayout and giGarmentType are set by tree selection and the
' garment-type combo, then read by the record helpers (CheckForLayoutRecord, LoadLayoutRecord,
' SaveLayoutRecord, UpdateLayoutRecord, DeleteLayoutRecord). The flags bIsLoading and bIsSaving
' stop event handlers from running while the form sets its own controls. Combo positions are
' turned into garment-type codes by ConvertGarmentType before the style tree is reloaded.
Imports FocusedTextBox
Imports DevExpress.XtraEditors.ComboBoxEdit
Public Class frmLayoutDetails
    ''' <summary>
    ''' Set during Load so that filling the tree and setting the combo index do not trigger the
    ''' selection handlers.
    ''' </summary>
    Dim bIsLoading As Boolean = False
    Dim sGarmentType As String
    ''' <summary>
    ''' sMsg and iResponse are shared by every prompt on the form; each handler overwrites them
    ''' before use.
    ''' </summary>
    Dim sMsg As String
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Set while btnSave_Click writes the combo text, so cmbGarmentType_SelectedIndexChanged does
    ''' not reload the tree a second time or recompute giGarmentType.
    ''' </summary>
    Dim bIsSaving As Boolean = False

    Private Sub frmLayoutDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bIsLoading = True
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        ' Clearing StyleName means Save refuses to run until a layout node under a style has been
        ' selected.
        gbStyleSaved = False
        udtStyle.StyleName = ""
        tvStyles.Nodes.Clear()
        FillGarmentTypeCombo()
        cmbGarmentType.Text = "All"
        ' Setting the index here raises SelectedIndexChanged, which returns early because
        ' bIsLoading is still True.
        cmbGarmentType.SelectedIndex = 0
        giGarmentType = 0
        LoadLayoutDetailsStylesListBox()
        If gbLayoutSet = True Then
            ' Only runs when gbLayoutSet is True, so a layout already in udtLayout is shown
            ' without the user choosing it from the tree.
            FillLayoutRecord()
        End If
        Me.TopMost = True
        bIsLoading = False
    End Sub

    ''' <summary>
    ''' Turns the stored layout values into display values and writes them to the labels. Each
    ''' Display field is the stored value times udtGlobal.dUnits passed through RoundNum and is
    ''' written back into udtLayout, so later code reading those fields sees this form's units. For
    ''' example, with FWidth 60 and dUnits 2, DisplayWidth is RoundNum(120).
    ''' </summary>
    Private Sub FillLayoutRecord()
        txtFabrics.Text = ""
        Dim sYDSLength As String
        ' In centimetres, the yards row shows the display length scaled by 0.01, so a display
        ' length of 250 shows 2.5. Otherwise FLength is divided by 36, so 72 shows 2.
        Select Case udtGlobal.iUnits
            Case unCM
                sYDSLength = RoundNum(udtLayout.FLength * udtGlobal.dUnits * 0.01).ToString
            Case Else
                sYDSLength = RoundNum(udtLayout.FLength / 36).ToString
        End Select

        udtLayout.DisplayWidth = RoundNum(udtLayout.FWidth * udtGlobal.dUnits)
        udtLayout.DisplayTopSelvage = RoundNum(udtLayout.TopSelvage * udtGlobal.dUnits)
        udtLayout.DisplayBottomSelvage = RoundNum(udtLayout.BottomSelvage * udtGlobal.dUnits)
        udtLayout.DisplayLength = RoundNum(udtLayout.FLength * udtGlobal.dUnits)

        lblWidth.Text = udtLayout.DisplayWidth.ToString
        lblLength.Text = udtLayout.DisplayLength.ToString
        lblLengthYds.Text = sYDSLength

        lblTop.Text = udtLayout.DisplayTopSelvage.ToString
        lblBottom.Text = udtLayout.DisplayBottomSelvage.ToString
        lblSpreadType.Text = "Spread Type: " & udtLayout.sSpread
        lblUnits0.Text = udtGlobal.sUnits
        lblUnits1.Text = udtGlobal.sUnits
        lblUnits2.Text = udtGlobal.sYdUnits
        lblSelvage0.Text = udtGlobal.sUnits
        lblSelvage1.Text = udtGlobal.sUnits

        ' An empty LayoutName leaves txtLayoutName holding its previous text, while txtFabrics was
        ' already cleared above.
        If udtLayout.LayoutName <> "" Then
            txtLayoutName.Text = udtLayout.LayoutName
        End If

        If udtLayout.FabricDesc <> "" Then
            txtFabrics.Text = udtLayout.FabricDesc
        End If
    End Sub


    Private Sub tvStyles_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvStyles.AfterSelect
        Try
            If bIsLoading = True Then Return
            Me.Cursor = Cursors.WaitCursor
            ' Only child nodes are layouts: their parent supplies the style name and, through its
            ' Tag, the garment type. A parent (style) node clears the display and disables the
            ' layout buttons instead.
            If e.Node.Parent IsNot Nothing Then
                udtStyle.StyleName = tvStyles.SelectedNode.Parent.Text.ToString
                giGarmentType = CInt(tvStyles.SelectedNode.Parent.Tag)
                udtLayout.LayoutName = tvStyles.SelectedNode.Text.ToString
                btnSave.Enabled = True
                btnDelete.Enabled = True
                btnOpenSwatch.Enabled = True
                btnClearSwatch.Enabled = True
                picSwatch.Image = Nothing
                txtFabrics.Text = ""
                ' Display fields are refreshed only when CheckForLayoutRecord returns True;
                ' otherwise the labels keep whatever the previous selection showed.
                If CheckForLayoutRecord() = True Then
                    LoadLayoutRecord()
                    FillLayoutRecord()
                End If
            Else
                picSwatch.Image = Nothing
                txtFabrics.Text = ""
                lblWidth.Text = ""
                lblLength.Text = ""
                lblLengthYds.Text = ""
                lblTop.Text = ""
                lblBottom.Text = ""
                lblSpreadType.Text = "Spread Type: "
                btnSave.Enabled = False
                btnDelete.Enabled = False
                btnOpenSwatch.Enabled = False
                btnClearSwatch.Enabled = False
            End If
        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmbGarmentType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGarmentType.SelectedIndexChanged
        If bIsLoading Then Return
        If bIsSaving Then Return
        ' The raw combo index is stored first, then ConvertGarmentType replaces giGarmentType with
        ' the code for that position, and the tree is rebuilt for it.
        giGarmentType = cmbGarmentType.SelectedIndex
        ConvertGarmentType(giGarmentType)
        LoadLayoutDetailsStylesListBox()
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        ' Disposing releases the form rather than hiding it.
        Me.Dispose()
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick
        ' StyleName is only filled by selecting a layout node, so this check also blocks saving
        ' when just a style or nothing is selected.
        If udtStyle.StyleName = "" Then
            sMsg = "Please select a style name."
            CustomBox(sMsg, MsgBoxOk)
            Return
        End If

        sMsg = "Save yardage details for " & udtStyle.StyleName & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        ' CustomBox returns MsgYes when the user confirms. Any other value cancels the save.
        If iResponse <> MsgYes Then Return

        ' Only the two known spread types set sSpread; any other value leaves the previous text in
        ' place.
        Select Case udtLayout.SpreadType
            Case spreadFlat
                udtLayout.sSpread = "Flat"
            Case spreadFolded
                udtLayout.sSpread = "Folded"
        End Select
        If txtFabrics.Text <> "" Then
            ' Apostrophes in the fabric text become underscores. Empty fabric text leaves the
            ' earlier FabricDesc unchanged rather than clearing it.
            udtLayout.FabricDesc = ReplaceApostrophe(txtFabrics.Text, "_")
        End If
        ' The record is inserted when none exists for the current layout and updated otherwise, so
        ' saving twice does not create a duplicate.
        If CheckForLayoutRecord() = False Then
            SaveLayoutRecord()
        Else
            UpdateLayoutRecord()
        End If

        ' Marks the style as having a layout and writes the style record after the layout record.
        udtStyle.LayoutSaved = True
        UpdateStyleRecord()
        sMsg = "Yardage details for " & udtStyle.StyleName & " have been saved."
        CustomBox(sMsg, MsgBoxOk)
        LoadLayoutDetailsStylesListBox()
        ' Writing cmbGarmentType.Text can change the selected index and raise
        ' SelectedIndexChanged; bIsSaving makes that handler return so the tree just reloaded is
        ' kept.
        bIsSaving = True
        sGarmentType = Settings.GetGarmentTypeName(giGarmentType)
        cmbGarmentType.Text = sGarmentType
        bIsSaving = False

    End Sub

    
    Private Sub btnOpenSwatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenSwatch.Click
        Dim sSwatchName As String
        Dim sFullPhoto As String
        Dim sSwatchFolder As String
        ' Swatch images for every layout are kept together in this one folder under gsSystemPath.
        sSwatchFolder = gsSystemPath & "\Layouts\Images\"

        Try
            With CD1
                .DefaultExt = ".bmp"
                .Filter = "Bitmap (*.bmp)|*.bmp|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG" 'Allow only specific files to be selected
                .AddExtension = True
                .FileName = ""
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    sFullPhoto = .FileName
                    ' The extension is taken from the chosen file so the stored swatch name keeps
                    ' the original image type.
                    Dim sExt As String = GetFileExtension(sFullPhoto)
                    If sFullPhoto <> "" Then
                        ' The swatch name comes from the style and layout names, so each layout
                        ' of a style gets its own file name.
                        sSwatchName = udtStyle.StyleName & "_" & udtLayout.LayoutName & "_Swatch" & sExt
                        ' udtLayout.Swatch is set before OpenPhoto runs, so it holds the new name
                        ' even if OpenPhoto fails and the error goes to GeneralError.
                        udtLayout.Swatch = sSwatchName
                        OpenPhoto(sSwatchFolder, sSwatchName, sFullPhoto)
                    End If
                End If
            End With

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnClearSwatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSwatch.Click
        Dim sSwatchDir As String = gsSystemPath & "\Layouts\Images\"

        Try
            sMsg = "This command cannot be undone. Clear swatch image?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse <> MsgYes Then Return
            picSwatch.Image = Nothing
            ' The Exists check means a missing file is not an error. When Swatch is empty the path
            ' is just the folder, and File.Exists returns False for a directory, so nothing is
            ' deleted.
            If System.IO.File.Exists(sSwatchDir & udtLayout.Swatch) Then System.IO.File.Delete(sSwatchDir & udtLayout.Swatch)
            ' Only the in-memory layout changes here; no record is written until the layout is
            ' saved.
            udtLayout.Swatch = ""
        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub



    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick
        ' Without a layout name nothing has been selected to delete, so the handler returns
        ' silently.
        If udtLayout.LayoutName = "" Then
            Return
        Else
            sMsg = "This command CANNOT be udone.  Delete layout " & udtLayout.LayoutName & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse <> MsgYes Then Return

            ' After deleting, the tree is rebuilt and the measurement labels and swatch are
            ' cleared so the deleted layout's values are no longer shown.
            DeleteLayoutRecord()
            LoadLayoutDetailsStylesListBox()
            giGarmentType = 0
            picSwatch.Image = Nothing
            txtFabrics.Text = ""
            lblWidth.Text = ""
            lblLength.Text = ""
            lblLengthYds.Text = ""
            lblTop.Text = ""
            lblBottom.Text = ""
            lblSpreadType.Text = "Spread Type: "
        End If
    End Sub

    ''' <summary>
    ''' Fills the combo with the garment types offered for the current udtGlobal.Program. Items are
    ''' appended to what the list already holds, and Load calls it once on a new form. Each list
    ''' starts with "All" at index 0. An unlisted program adds nothing.
    ''' </summary>
    Friend Sub FillGarmentTypeCombo()
        Dim sProg As String = udtGlobal.Program
        Select Case sProg
            Case "PMB8"
                cmbGarmentType.Properties.Items.Add("All")
                cmbGarmentType.Properties.Items.Add("Fit Garments")
                cmbGarmentType.Properties.Items.Add("Blouses")
                cmbGarmentType.Properties.Items.Add("Dresses")
                cmbGarmentType.Properties.Items.Add("Jackets")
                cmbGarmentType.Properties.Items.Add("Jumpsuits")
                cmbGarmentType.Properties.Items.Add("Pants")
                cmbGarmentType.Properties.Items.Add("Sheaths")
                cmbGarmentType.Properties.Items.Add("Skirts")
                cmbGarmentType.Properties.Items.Add("Accessories")
            Case "PMC8"
                cmbGarmentType.Properties.Items.Add("All")
                cmbGarmentType.Properties.Items.Add("Fit Garments")
                cmbGarmentType.Properties.Items.Add("Tops")
                cmbGarmentType.Properties.Items.Add("Dresses")
                cmbGarmentType.Properties.Items.Add("Jackets")
                cmbGarmentType.Properties.Items.Add("Jumpsuits")
                cmbGarmentType.Properties.Items.Add("Pants")
                cmbGarmentType.Properties.Items.Add("Skirts")
                cmbGarmentType.Properties.Items.Add("Swimwear")
                cmbGarmentType.Properties.Items.Add("Infants")
                cmbGarmentType.Properties.Items.Add("Accessories")
            Case "PMK8"
                cmbGarmentType.Properties.Items.Add("All")
                cmbGarmentType.Properties.Items.Add("Fit Garments")
                cmbGarmentType.Properties.Items.Add("Tops")
                cmbGarmentType.Properties.Items.Add("Dresses")
                cmbGarmentType.Properties.Items.Add("Jumpsuits")
                cmbGarmentType.Properties.Items.Add("Pants")
                cmbGarmentType.Properties.Items.Add("Skirts")
                cmbGarmentType.Properties.Items.Add("Accessories")
            Case "PMT8"
                cmbGarmentType.Properties.Items.Add("All")
                cmbGarmentType.Properties.Items.Add("Fit Garments")
                cmbGarmentType.Properties.Items.Add("Shirts")
                cmbGarmentType.Properties.Items.Add("Jackets")
                cmbGarmentType.Properties.Items.Add("Jumpsuits")
                cmbGarmentType.Properties.Items.Add("Pants")
                cmbGarmentType.Properties.Items.Add("Accessories")
            Case "PMV8"
                cmbGarmentType.Properties.Items.Add("All")
                cmbGarmentType.Properties.Items.Add("Fit Garments")
                cmbGarmentType.Properties.Items.Add("Foundation")
                cmbGarmentType.Properties.Items.Add("Activewear")
                cmbGarmentType.Properties.Items.Add("Pants/Skirts")
                cmbGarmentType.Properties.Items.Add("Swimwear")
                cmbGarmentType.Properties.Items.Add("Accessories")
        End Select
    End Sub

    ''' <summary>
    ''' Maps a combo position to a garment-type code for programs whose lists leave out some types,
    ''' so a position no longer matches the code. Any position not listed, and every position for
    ''' PMB8, passes through unchanged. For example, under PMK8 position 4 is "Jumpsuits" (All, Fit
    ''' Garments, Tops, Dresses, Jumpsuits) and becomes gtJumpsuit, while positions 0 to 3 stay as
    ''' they are.
    ''' </summary>
    Friend Sub ConvertGarmentType(ByVal iGarmentType As Integer)
        Dim iNewGarmentType As Integer = iGarmentType
        Select Case udtGlobal.Program
            Case "PMC8"
                Select Case iGarmentType
                    Case 7
                        iNewGarmentType = gtSkirt
                    Case 8
                        iNewGarmentType = gtSwimwear
                    Case 9
                        iNewGarmentType = gtInfants
                    Case 10
                        iNewGarmentType = gtAccessories
                End Select
            Case "PMK8"
                Select Case iGarmentType
                    Case 4
                        iNewGarmentType = gtJumpsuit
                    Case 5
                        iNewGarmentType = gtPants
                    Case 6
                        iNewGarmentType = gtSkirt
                    Case 7
                        iNewGarmentType = gtAccessories
                End Select
            Case "PMT8"
                Select Case iGarmentType
                    Case 3
                        iNewGarmentType = gtJacket
                    Case 4
                        iNewGarmentType = gtJumpsuit
                    Case 5
                        iNewGarmentType = gtPants
                    Case 6
                        iNewGarmentType = gtAccessories
                End Select
            Case "PMV8"
                Select Case iGarmentType
                    Case 2
                        iNewGarmentType = gtFoundation
                    Case 3
                        iNewGarmentType = gtActivewear
                    Case 4
                        iNewGarmentType = gtPants
                    Case 5
                        iNewGarmentType = gtSwimwear
                    Case 6
                        iNewGarmentType = gtAccessories
                End Select
        End Select
        ' The result replaces giGarmentType directly, overwriting the raw index the caller stored
        ' just before.
        giGarmentType = iNewGarmentType
    End Sub

End Class
