' A settings form that copies the shared records udtGlobal, udtText, udtPrint and udtReminders
' into its controls on load, then writes each user change straight back into those records as the
' controls change. Load raises bIsLoading while it fills the controls, so the change handlers it
' triggers return early. Save acts on the selected tab page: it sets unit-dependent values and
' calls UpdateSettings or UpdateConfigSettings. Text height is stored in one base unit and shown
' multiplied by udtGlobal.dUnits. Done disposes the form and hands control back to the previously
' shown form through gsFormFlag and ShowForm.
Partial Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Load"

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Setting Checked or Text below raises the change handlers, and each handler exits
            ' while this flag is True, so loading does not write values back into the records.
            bIsLoading = True

            ' The stored skin is applied to this form before any control is filled.
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'Set the help text identifier
            gsHelpFlag = Me.Name

            'Load combo box with skin name choices
            LoadSkins()

            'Fill drop down boxes and set labels
            FillFontCombo()
            FillHeightCombo()
            SetRemindersOnLoad()

            ' The same retail flag also enables the two save buttons near the end of Load.
            tabUpgrade.PageVisible = gbRetailMode

            'Load settings
            If udtGlobal.iUnits = 0 Then
                ' iUnits 0 selects the inches option, and any other value selects centimetres.
                optUnits0.Checked = True
            Else
                optUnits1.Checked = True
            End If

            If udtText.FontName <> String.Empty Then
                cboFont.Text = udtText.FontName
            Else
                'If effectively new user or the font has been deleted set the default font
                udtText.FontName = "Verdana"
                cboFont.Text = "Verdana"
            End If

            If udtText.TextHeight <> 0 Then
                ' The stored height is converted for display, for example 0.2 with dUnits 2.54
                ' shows as 0.508, and with dUnits 1 it shows as 0.2.
                cboHeight.Text = (udtText.TextHeight * udtGlobal.dUnits).ToString
            Else
                'If effectively new user set the default text sizes to .2" and .5 cm
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The default text depends on the units, but the stored height below is
                        ' 0.2 in both cases.
                        cboHeight.Text = ".2"
                    Case 1
                        cboHeight.Text = ".5"
                End Select
                udtText.TextHeight = 0.2
            End If

            ' LineWidth 0, 1 and 2 check options 1, 2 and 3, and any other value leaves none of
            ' them checked.
            Select Case udtPrint.LineWidth
                Case 0
                    optLineWidth1.Checked = True
                Case 1
                    optLineWidth2.Checked = True
                Case 2
                    optLineWidth3.Checked = True
            End Select

            'Enable print marks based on if that feature is turned on or off
            If udtPrint.PrintMarks = False Then
                ' With print marks off, the style options are disabled and the stored style is not
                ' shown.
                optMarks0.Enabled = False
                optMarks1.Enabled = False
            Else
                ' A style of -1, which chkSuppressPrint stores when unchecked, matches neither
                ' case, so neither option is checked.
                Select Case udtPrint.PrintMarkStyle
                    Case 0
                        optMarks0.Checked = True
                    Case 1
                        optMarks1.Checked = True
                End Select
            End If

            If udtText.FontName <> String.Empty Then
                cboFont.Text = udtText.FontName
            Else
                'If effectively new user or the font has been deleted set the default font
                udtText.FontName = "Verdana"
                cboFont.Text = "Verdana"
            End If

            'Set the text height
            If udtText.TextHeight <> 0 Then
                cboHeight.Text = (udtText.TextHeight * udtGlobal.dUnits).ToString
            Else
                'If effectively new user set the default text sizes to .2" and .5 cm
                Select Case udtGlobal.iUnits
                    Case 0
                        cboHeight.Text = ".2"
                    Case 1
                        cboHeight.Text = ".5"
                End Select
                udtText.TextHeight = 0.2
            End If

            ' PrintText is set to True before the checkbox reads it, so that box shows checked on
            ' every load.
            udtText.PrintText = True

            'Set print behavior check box values
            chkPrintText.Checked = udtText.PrintText
            chkUngroup.Checked = udtGlobal.UngroupOnOpenFlag
            chkRotate.Checked = udtGlobal.RotateFlag
            chkSquare.Checked = udtGlobal.PrintSquare
            chkAllToBlack.Checked = udtPrint.AllToBlack
            ' This box mirrors PrintMarks directly: checked means marks are printed.
            chkSuppressPrint.Checked = udtPrint.PrintMarks

            chkFitDefaults.Checked = udtGlobal.OpenFitDefaultsFlag
            chkOptionalData.Checked = udtGlobal.OptionalDataFlag
            chkTouchMode.Checked = udtGlobal.TouchMode
            chkSuperTips.Checked = udtGlobal.ShowSuperTips

            'Reminders check boxes
            chkSaveFiles.Checked = udtReminders.SaveFiles
            chkReviewSummary.Checked = udtReminders.ReviewSummary
            chkSeams.Checked = udtReminders.PrintNoSeams
            chkGuideSheet.Checked = udtReminders.ReviewGuideSheet
            chkSetFitDefaults.Checked = udtReminders.SetFitDefaults
            chkAddNotes.Checked = udtReminders.AddNotes
            chkUpdate.Checked = udtReminders.CheckUpdate
            chkPrintMarks.Checked = udtReminders.PrintMarks
            chkPrintPDF.Checked = udtReminders.PrintPDF
            chkMeasurements.Checked = udtReminders.TakeMeas

            'Set screen items based on the state of the program
            btnDownload.Enabled = False
            btnLock.Enabled = False
            btnSavePK1.Enabled = gbRetailMode
            btnSavePK2.Enabled = gbRetailMode

            ' "N" matches the Tag 1 option of the product-return pair, and optLock1_CheckedChanged
            ' changes it later.
            sProductReturn = "N"

        Catch ex As Exception
            ' GeneralError receives the name of the running method along with the exception.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Finally clears the flag even when loading throws, so later user edits are still
            ' written back.
            bIsLoading = False
        End Try

    End Sub

#End Region

#Region "Form Settings"

    Private Sub FillHeightCombo()

        ' The list is cleared first, so a repeated call does not append a second set of entries.
        cboHeight.Properties.Items.Clear()

        ' The centimetre list is 0.5, 1, 1.5, 2 and 2.5. The inch list runs from 0.1 to 1 in steps
        ' of 0.1.
        Select Case udtGlobal.iUnits
            Case 1
                'centimeters
                For dTemp As Double = 0.5 To 2.5 Step 0.5
                    cboHeight.Properties.Items.Add(dTemp)
                Next dTemp
            Case Else
                'inches
                For dTemp As Double = 0.1 To 1 Step 0.1
                    cboHeight.Properties.Items.Add(Math.Round(dTemp, 1))
                Next dTemp
        End Select

    End Sub

    Private Sub FillFontCombo()

        Dim sFont As FontFamily

        cboFont.Properties.Items.Clear()

        'Find and add all installed fonts to the dropdown
        For Each sFont In FontFamily.Families
            ' Every family that FontFamily.Families returns is added by name, in the order it
            ' returns them.
            cboFont.Properties.Items.Add(sFont.Name)
        Next sFont

    End Sub

#End Region

#Region "Add/Remove Top Menu Items"

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        ' The save depends on the tab index (0 Settings, 2 Alerts, 3 Reminders); pages 2 and 3 run
        ' the same update and differ only in the message.
        If tabAll.SelectedTabPage Is tabAll.TabPages.Item(0) Then
            ' dUnits is the factor used for display (shown = stored × dUnits), and the guide
            ' margins take separate values for each unit: 13 on three sides and 19 at the bottom
            ' for centimetres, 0.75 on every side for inches.
            If udtGlobal.iUnits = 1 Then
                'Centimeters
                udtGlobal.dUnits = 2.54
                udtGuideText.marginLeft = 13
                udtGuideText.marginRight = 13
                udtGuideText.marginTop = 13
                udtGuideText.marginBottom = 19
            Else
                'Inches
                udtGlobal.dUnits = 1
                udtGuideText.marginLeft = 0.75
                udtGuideText.marginRight = 0.75
                udtGuideText.marginTop = 0.75
                udtGuideText.marginBottom = 0.75
            End If

            ' These copy the same values the change handlers write, so the records match the boxes
            ' at the moment of saving.
            udtGlobal.UngroupOnOpenFlag = chkUngroup.Checked
            udtGlobal.RotateFlag = chkRotate.Checked
            udtGlobal.PrintSquare = chkSquare.Checked
            udtGlobal.LaunchInstance = True

            'Save changes made to udtGlobals etc
            UpdateSettings()

            'Display message
            sMsg = "Settings have been saved."
            TimedDialog(sMsg, 3000)
        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(2) Then
            ' The Alerts and Reminders pages both go through UpdateConfigSettings rather than
            ' UpdateSettings.
            UpdateConfigSettings()

            'Display message
            sMsg = "Program alerts have been saved."
            TimedDialog(sMsg, 3000)
        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(3) Then
            UpdateConfigSettings()

            'Display message
            sMsg = "Reminders have been saved."
            TimedDialog(sMsg, 3000)
        End If

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick

        'Show form
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        'Close current form
        Me.Dispose()

        ' An empty previous-form flag falls back to the welcome form, so there is always a form to
        ' return to.
        If gsPrevFormLoadedFlag = String.Empty Then
            'Form must have been opened from the top menu
            gsPrevFormLoadedFlag = "frmWelcome"
        End If

        ' ShowForm is given the form to show through gsFormFlag, which must be set before the
        ' call.
        gsFormFlag = gsPrevFormLoadedFlag
        ShowForm()

    End Sub

#End Region

#Region "Print Tab"

#Region "All to black checkbox"

    Private Sub chkAllToBlack_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllToBlack.CheckedChanged

        ' Every handler below uses the same guard, so that events raised while Load fills the
        ' controls are ignored.
        If bIsLoading = True Then Exit Sub

        udtPrint.AllToBlack = chkAllToBlack.Checked

    End Sub

#End Region

#Region "Suppress print marks checkbox"

    Private Sub chkSuppressPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkSuppressPrint.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtPrint.PrintMarks = chkSuppressPrint.Checked

        ' When unchecked, the style becomes -1 and the options are disabled; when checked, the
        ' style is read again from whichever option is checked, and if neither is checked it stays
        ' at its previous value.
        Select Case chkSuppressPrint.Checked
            Case False
                'Allow user to add marks
                udtPrint.PrintMarkStyle = -1
                optMarks0.Enabled = False
                optMarks1.Enabled = False
            Case True
                'Capture current mark style
                If optMarks0.Checked = True Then
                    udtPrint.PrintMarkStyle = 0
                ElseIf optMarks1.Checked = True Then
                    udtPrint.PrintMarkStyle = 1
                End If
                optMarks0.Enabled = True
                optMarks1.Enabled = True
        End Select

    End Sub

#End Region

#Region "Ungroup checkbox"

    Private Sub chkUngroup_CheckedChanged(sender As Object, e As EventArgs) Handles chkUngroup.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtGlobal.UngroupOnOpenFlag = chkUngroup.Checked

    End Sub

#End Region

#Region "Rotate checkbox"

    Private Sub chkRotate_CheckedChanged(sender As Object, e As EventArgs) Handles chkRotate.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtGlobal.RotateFlag = chkRotate.Checked

    End Sub

#End Region

#Region "Square Checkbox"

    Private Sub chkSquare_CheckedChanged(sender As Object, e As EventArgs) Handles chkSquare.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtGlobal.PrintSquare = chkSquare.Checked

    End Sub

#End Region

#Region "Units options"

    Private Sub optUnits_Click(sender As Object, e As EventArgs) Handles optUnits0.Click, optUnits1.Click

        If bIsLoading = True Then Exit Sub

        'Changing the units saves the checkbox tag numbers, need to save that as an integer
        udtGlobal.iUnits = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)

        bUnitsChanged = True

        If udtGlobal.iUnits = 0 Then
            'Inches - set rounding to fractions
            udtGlobal.RoundUnits = 3
        ElseIf udtGlobal.iUnits = 1 Then
            ' The notice appears only when centimetres are chosen, before rounding is set for that
            ' unit.
            sMsg = "This program uses inches to calculate and draft patterns.  " & vbCrLf & vbCrLf
            sMsg = sMsg & "Use of centimeters is for display purposes only." & vbCrLf & vbCrLf
            sMsg = sMsg & "There will be some rounding  and measuring differences when using centimeters."
            CustomBox(sMsg, MsgBoxOk)
            udtGlobal.RoundUnits = 1
            optUnits1.Checked = True

        End If

    End Sub

#End Region

#Region "Line weight options"

    Private Sub optLineWidth_Click(sender As Object, e As EventArgs) Handles optLineWidth1.Click, optLineWidth2.Click, optLineWidth3.Click

        Dim iTag As Integer
        ' The option's Tag goes straight into LineWidth, which is the same value Load matches in
        ' its Select Case.
        iTag = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        If bIsLoading = True Then Exit Sub
        udtPrint.LineWidth = iTag

    End Sub

#End Region

#Region "Marks type options"

    Private Sub optMarks(sender As Object, e As EventArgs) Handles optMarks0.Click, optMarks1.Click

        ' The Tag is converted to Short and stored as the mark style, matching the 0 and 1 cases
        ' that Load checks.
        Dim iTag As Short = CShort(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)

        udtPrint.PrintMarkStyle = iTag

    End Sub

#End Region

#End Region

#Region "Text Tab"

#Region "Select skin from drop down"

    Private Sub cmbSkin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSkin.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' The combo shows display names, and GetSkinNameFromDisplay turns them back into the
        ' stored skin name; LoadSkins does the reverse with SetSkinNameForDisplay.
        udtGlobal.SkinName = GetSkinNameFromDisplay(cmbSkin.Text.ToString)

        'Change skin
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        ' The main form is re-skinned and refreshed as well, so the change shows across the
        ' program at once.
        frmMain.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        frmMain.Refresh()

    End Sub

#End Region

#Region "Select font type from drop down"

    Private Sub cboFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFont.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtText.FontName = cboFont.Text.ToString

    End Sub

#End Region

#Region "Select font height from drop down"

    Private Sub cboHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHeight.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' The entry is stored in base units, for example choosing 1.5 with dUnits 2.54 stores
        ' about 0.59, and choosing 0.3 with dUnits 1 stores 0.3.
        udtText.TextHeight = CDbl(cboHeight.Text) / udtGlobal.dUnits

    End Sub

#End Region

#Region "Print guide text checkbox"

    Private Sub chkPrintText_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintText.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtText.PrintText = chkPrintText.Checked

    End Sub

#End Region

#End Region

#Region "Upgrade Tab"

#Region "Lock program"

    Private Sub btnLock_Click(sender As Object, e As EventArgs) Handles btnLock.ItemClick

        Me.LockProgram()

    End Sub

#End Region

#Region "Selecting yes or no for product return"

    Private Sub optLock1_CheckedChanged(sender As Object, e As EventArgs) Handles optLock1.Click, optLock2.Click

        Dim iTag As Integer

        ' Tag 1 means no return and hides the reason label and box, Tag 2 means return and shows
        ' them, and any other Tag changes nothing.
        iTag = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)

        Select Case iTag
            Case 1
                sProductReturn = "N"
                lblReturn.Visible = False
                txtReturn.Visible = False
            Case 2
                sProductReturn = "Y"
                lblReturn.Visible = True
                txtReturn.Visible = True
        End Select

    End Sub

#End Region

#End Region

#Region "Settings Code"

#Region "Load all skins into the combo box"

    Private Sub LoadSkins()

        ' The display names are added in a fixed order, and each must be one that
        ' GetSkinNameFromDisplay can map back to a skin.
        cmbSkin.Properties.Items.Add("Metropolis")
        cmbSkin.Properties.Items.Add("Win 7 Classic")
        cmbSkin.Properties.Items.Add("Mac Skin")
        cmbSkin.Properties.Items.Add("Stitches")
        cmbSkin.Properties.Items.Add("Black")
        cmbSkin.Properties.Items.Add("Blue")
        cmbSkin.Properties.Items.Add("Gray")
        cmbSkin.Properties.Items.Add("Silver")
        cmbSkin.Properties.Items.Add("Pink")
        cmbSkin.Properties.Items.Add("Springtime")
        cmbSkin.Properties.Items.Add("Summertime")
        cmbSkin.Properties.Items.Add("Valentine")
        cmbSkin.Properties.Items.Add("Halloween")
        cmbSkin.Properties.Items.Add("Christmas")

        ' The text is set after the items are added, so that it matches one of the entries.
        cmbSkin.Text = SetSkinNameForDisplay(udtGlobal.SkinName)

    End Sub

#End Region

#End Region

#Region "Reminders Tab"

#Region "Set default points checkbox"

    Private Sub chkSetDefaults_CheckedChanged(sender As Object, e As EventArgs) Handles chkSetFitDefaults.CheckedChanged

        If bIsLoading = True Then Exit Sub

        ' Each reminder box writes only its own udtReminders field, and the Save button persists
        ' these fields when the Reminders page is selected.
        udtReminders.SetFitDefaults = chkSetFitDefaults.Checked

    End Sub

#End Region

#Region "Take notes checkbox"

    Private Sub chkAddNotes_CheckedChanged(sender As Object, e As EventArgs) Handles chkAddNotes.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtReminders.AddNotes = chkAddNotes.Checked
    End Sub

#End Region

#Region "Save files checkbox"

    Private Sub chkSaveFiles_CheckedChanged(sender As Object, e As EventArgs) Handles chkSaveFiles.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtReminders.SaveFiles = chkSaveFiles.Checked
    End Sub

#End Region

#Region "Review summary checkbox"

    Private Sub chkReviewSummary_CheckedChanged(sender As Object, e As EventArgs) Handles chkSeams.CheckedChanged, chkReviewSummary.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtReminders.ReviewSummary = chkReviewSummary.Checked
    End Sub

#End Region

#Region "Check seams checkbox"

    Private Sub chkSeams_CheckedChanged(sender As Object, e As EventArgs) Handles chkSeams.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtReminders.PrintNoSeams = chkSeams.Checked
    End Sub

#End Region

#Region "Print guide sheet checkbox"

    Private Sub chkGuideSheet_CheckedChanged(sender As Object, e As EventArgs) Handles chkGuideSheet.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtReminders.ReviewGuideSheet = chkGuideSheet.Checked
    End Sub

#End Region

#Region "Print marks checkbox"

    Private Sub chkPrintMarks_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintMarks.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtReminders.PrintMarks = chkPrintMarks.Checked
    End Sub

#End Region

#Region "Check for update checkbox"

    Private Sub chkUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles chkUpdate.CheckedChanged

        If bIsLoading = True Then Exit Sub

        ' This flag only changes the in-memory record, and it is persisted when Save runs on the
        ' Reminders page.
        udtReminders.CheckUpdate = chkUpdate.Checked
    End Sub

#End Region

#End Region

End Class
