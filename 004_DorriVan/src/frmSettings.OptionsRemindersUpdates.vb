' Handles the settings form's option checkboxes, its five custom reminder slots, and the
' tab-driven toolbar with its update, upgrade and download actions. Option handlers copy each
' control's value straight into the shared udtGlobal or udtReminders records. Each reminder slot
' is a text box, an on checkbox, a timing combo and Add/Delete buttons. Shared handlers pick the
' slot from the sender's Tag (1 to 5), so each control's Tag must match its slot number.
' SetRemindersOnLoad fills the slots from udtReminders and then fills the combo lists. Upgrade and
' download save settings and then end the application.
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraTab
Imports DevExpress.Utils

Partial Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

#Region "  Options  "
    Private Sub chkPrintPDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintPDF.CheckedChanged
        ' The bIsLoading guard keeps the form from writing values back into udtReminders and
        ' udtGlobal while it is filling controls from them; each option handler in this region
        ' except the style handler follows the same pattern.
        If bIsLoading Then Exit Sub
        udtReminders.PrintPDF = chkPrintPDF.Checked
    End Sub

    Private Sub chkMeasurements_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMeasurements.CheckedChanged
        If bIsLoading Then Exit Sub
        udtReminders.TakeMeas = chkMeasurements.Checked
    End Sub

    Private Sub chkTouchMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTouchMode.CheckedChanged
        If bIsLoading Then Exit Sub
        udtGlobal.TouchMode = chkTouchMode.Checked
    End Sub

    Private Sub chkFitDefaults_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFitDefaults.CheckedChanged
        If bIsLoading Then Exit Sub
        udtGlobal.OpenFitDefaultsFlag = chkFitDefaults.Checked
    End Sub

    Private Sub chkSuperTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSuperTips.CheckedChanged
        If bIsLoading Then Exit Sub
        udtGlobal.ShowSuperTips = chkSuperTips.Checked
    End Sub

    Private Sub chkOptionalData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOptionalData.CheckedChanged
        If bIsLoading Then Exit Sub
        udtGlobal.OptionalDataFlag = chkOptionalData.Checked
    End Sub

    ''' <summary>
    ''' The style value comes from the Tag of whichever CheckEdit raised the event, so one handler
    ''' can serve several style options, each Tag holding its own number; CInt throws if a Tag is
    ''' not numeric.
    ''' </summary>
    Private Sub optInterface0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsLoading Then Exit Sub
        udtGlobal.InterfaceStyle = CInt(CType(sender, CheckEdit).Tag)
    End Sub
#End Region

#Region "  Reminders  "
    ''' <summary>
    ''' Restores the saved reminders into their controls. A slot is filled only when its stored text
    ''' is non-empty; empty slots keep whatever state the designer gave them.
    ''' </summary>
    Private Sub SetRemindersOnLoad()
        If udtReminders.RemText1 <> String.Empty Then
            txtReminder1.Text = udtReminders.RemText1
            chkOn1.Checked = udtReminders.RemOn1
            cmbReminder1.Enabled = True

            ' RemShow holds a combo index saved earlier; 0 to 3 map to the phrases below, and any
            ' other value, such as the -1 written by Delete, matches no case and leaves the combo
            ' text as it was.
            Select Case udtReminders.RemShow1
                Case 0 : cmbReminder1.Text = "when saving or printing"
                Case 1 : cmbReminder1.Text = "when setting defaults"
                Case 2 : cmbReminder1.Text = "when saving measurements"
                Case 3 : cmbReminder1.Text = "before exiting the program"
            End Select
            ' The Update image and enabled Delete button mark the slot as holding a saved
            ' reminder; the Delete handler swaps both back.
            btnAdd1.Image = My.Resources.Update
            btnDelete1.Enabled = True
        End If

        If udtReminders.RemText2 <> String.Empty Then
            txtReminder2.Text = udtReminders.RemText2
            chkOn2.Checked = udtReminders.RemOn2
            cmbReminder2.Enabled = True

            Select Case udtReminders.RemShow2
                Case 0 : cmbReminder2.Text = "when saving or printing"
                Case 1 : cmbReminder2.Text = "when setting defaults"
                Case 2 : cmbReminder2.Text = "when saving measurements"
                Case 3 : cmbReminder2.Text = "before exiting the program"
            End Select
            btnAdd2.Image = My.Resources.Update
            btnDelete2.Enabled = True
        End If

        If udtReminders.RemText3 <> String.Empty Then
            txtReminder3.Text = udtReminders.RemText3
            chkOn3.Checked = udtReminders.RemOn3
            cmbReminder3.Enabled = True

            Select Case udtReminders.RemShow3
                Case 0 : cmbReminder3.Text = "when saving or printing"
                Case 1 : cmbReminder3.Text = "when setting defaults"
                Case 2 : cmbReminder3.Text = "when saving measurements"
                Case 3 : cmbReminder3.Text = "before exiting the program"
            End Select
            btnAdd3.Image = My.Resources.Update
            btnDelete3.Enabled = True
        End If

        If udtReminders.RemText4 <> String.Empty Then
            txtReminder4.Text = udtReminders.RemText4
            chkOn4.Checked = udtReminders.RemOn4
            cmbReminder4.Enabled = True

            Select Case udtReminders.RemShow4
                Case 0 : cmbReminder4.Text = "when saving or printing"
                Case 1 : cmbReminder4.Text = "when setting defaults"
                Case 2 : cmbReminder4.Text = "when saving measurements"
                Case 3 : cmbReminder4.Text = "before exiting the program"
            End Select
            btnAdd4.Image = My.Resources.Update
            btnDelete4.Enabled = True
        End If

        If udtReminders.RemText5 <> String.Empty Then
            txtReminder5.Text = udtReminders.RemText5
            chkOn5.Checked = udtReminders.RemOn5
            cmbReminder5.Enabled = True

            Select Case udtReminders.RemShow5
                Case 0 : cmbReminder5.Text = "when saving or printing"
                Case 1 : cmbReminder5.Text = "when setting defaults"
                Case 2 : cmbReminder5.Text = "when saving measurements"
                Case 3 : cmbReminder5.Text = "before exiting the program"
            End Select
            btnAdd5.Image = My.Resources.Update
            btnDelete5.Enabled = True
        End If

        ' Runs after the slots above are filled, so their combo Text values are assigned before
        ' any list items exist.
        LoadReminderCombos()
    End Sub

    ''' <summary>
    ''' Item order fixes the meaning of RemShow: index 0 is saving or printing, 1 setting defaults
    ''' and 2 saving measurements, matching the mapping in SetRemindersOnLoad. Items.Add appends, so
    ''' a second call would list each phrase twice.
    ''' </summary>
    Private Sub LoadReminderCombos()
        cmbReminder1.Properties.Items.Add("when saving or printing")
        cmbReminder1.Properties.Items.Add("when setting defaults")
        cmbReminder1.Properties.Items.Add("when saving measurements")

        cmbReminder2.Properties.Items.Add("when saving or printing")
        cmbReminder2.Properties.Items.Add("when setting defaults")
        cmbReminder2.Properties.Items.Add("when saving measurements")

        cmbReminder3.Properties.Items.Add("when saving or printing")
        cmbReminder3.Properties.Items.Add("when setting defaults")
        cmbReminder3.Properties.Items.Add("when saving measurements")

        cmbReminder4.Properties.Items.Add("when saving or printing")
        cmbReminder4.Properties.Items.Add("when setting defaults")
        cmbReminder4.Properties.Items.Add("when saving measurements")

        cmbReminder5.Properties.Items.Add("when saving or printing")
        cmbReminder5.Properties.Items.Add("when setting defaults")
        cmbReminder5.Properties.Items.Add("when saving measurements")
    End Sub

    ''' <summary>
    ''' Validates and stores one reminder slot, chosen by the clicked button's Tag. The timing
    ''' choice is checked before the text, and either failure shows a message and stores nothing.
    ''' Only the text and the on flag are saved here; the timing index reaches udtReminders through
    ''' the combo's SelectedIndexChanged handler. For example, clicking btnAdd3 with a timing chosen
    ''' but the text empty shows "Please enter reminder text." and leaves RemText3 unchanged.
    ''' </summary>
    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click, btnAdd2.Click, btnAdd3.Click, btnAdd4.Click, btnAdd5.Click
        ' See which button was clicked.
        srcBtn = CType(sender, SimpleButton)

        ' A Tag outside 1 to 5 matches no case, so the click then does nothing.
        Select Case CInt(srcBtn.Tag)
            Case 1 ' Reminder # 1
                If cmbReminder1.SelectedIndex = -1 Then
                    sMsg = "Please select when to show the reminder."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                ElseIf txtReminder1.Text = String.Empty Then
                    sMsg = "Please enter reminder text."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                Else
                    udtReminders.RemText1 = txtReminder1.Text
                    udtReminders.RemOn1 = chkOn1.Checked
                    btnAdd1.Image = My.Resources.Update
                    btnDelete1.Enabled = True
                End If

            Case 2 ' Reminder # 2
                If cmbReminder2.SelectedIndex = -1 Then
                    sMsg = "Please select when to show the reminder."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                ElseIf txtReminder2.Text = String.Empty Then
                    sMsg = "Please enter reminder text."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                Else
                    udtReminders.RemText2 = txtReminder2.Text
                    udtReminders.RemOn2 = chkOn2.Checked
                    btnAdd2.Image = My.Resources.Update
                    btnDelete2.Enabled = True
                End If

            Case 3 ' Reminder # 3
                If cmbReminder3.SelectedIndex = -1 Then
                    sMsg = "Please select when to show the reminder."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                ElseIf txtReminder3.Text = String.Empty Then
                    sMsg = "Please enter reminder text."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                Else
                    udtReminders.RemText3 = txtReminder3.Text
                    udtReminders.RemOn3 = chkOn3.Checked
                    btnAdd3.Image = My.Resources.Update
                    btnDelete3.Enabled = True
                End If

            Case 4 ' Reminder # 4
                If cmbReminder4.SelectedIndex = -1 Then
                    sMsg = "Please select when to show the reminder."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                ElseIf txtReminder4.Text = String.Empty Then
                    sMsg = "Please enter reminder text."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                Else
                    udtReminders.RemText4 = txtReminder4.Text
                    udtReminders.RemOn4 = chkOn4.Checked
                    btnAdd4.Image = My.Resources.Update
                    btnDelete4.Enabled = True
                End If

            Case 5 ' Reminder # 5
                If cmbReminder5.SelectedIndex = -1 Then
                    sMsg = "Please select when to show the reminder."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                ElseIf txtReminder5.Text = String.Empty Then
                    sMsg = "Please enter reminder text."
                    Call CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                Else
                    udtReminders.RemText5 = txtReminder5.Text
                    udtReminders.RemOn5 = chkOn5.Checked
                    btnAdd5.Image = My.Resources.Update
                    btnDelete5.Enabled = True
                End If
        End Select
    End Sub

    Private Sub btnDelete1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete1.Click, btnDelete2.Click, btnDelete3.Click, btnDelete4.Click, btnDelete5.Click
        ' Verify deletion.
        sMsg = "This command cannot be undone.  Delete custom reminder?"
        ' The user is asked before the slot is identified; any answer other than MsgYes leaves
        ' both udtReminders and the controls untouched.
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        ' See which button was clicked.
        srcBtn = CType(sender, SimpleButton)

        ' If the user confirmed, clear the reminder.
        If iResponse = MsgYes Then
            ' A confirmed deletion empties the stored record and the controls together. Empty
            ' RemText makes SetRemindersOnLoad skip this slot next time, and -1 in RemShow matches
            ' the unselected combo. The Add image and disabled Delete button return the slot to
            ' its empty look.
            Select Case CInt(srcBtn.Tag)
                Case 1 ' Reminder # 1
                    udtReminders.RemOn1 = False
                    udtReminders.RemText1 = String.Empty
                    udtReminders.RemShow1 = -1
                    txtReminder1.Text = String.Empty
                    chkOn1.Checked = False
                    cmbReminder1.Text = String.Empty
                    ' Setting SelectedIndex to -1 may raise SelectedIndexChanged, whose handler
                    ' then writes -1 into RemShow again, which agrees with the value just stored.
                    cmbReminder1.SelectedIndex = -1
                    btnAdd1.Image = My.Resources.Add
                    btnDelete1.Enabled = False

                Case 2 ' Reminder # 2
                    udtReminders.RemOn2 = False
                    udtReminders.RemText2 = String.Empty
                    udtReminders.RemShow2 = -1
                    txtReminder2.Text = String.Empty
                    chkOn2.Checked = False
                    cmbReminder2.Text = String.Empty
                    cmbReminder2.SelectedIndex = -1
                    btnAdd2.Image = My.Resources.Add
                    btnDelete2.Enabled = False

                Case 3 ' Reminder # 3
                    udtReminders.RemOn3 = False
                    udtReminders.RemText3 = String.Empty
                    udtReminders.RemShow3 = -1
                    txtReminder3.Text = String.Empty
                    chkOn3.Checked = False
                    cmbReminder3.Text = String.Empty
                    cmbReminder3.SelectedIndex = -1
                    btnAdd3.Image = My.Resources.Add
                    btnDelete3.Enabled = False

                Case 4 ' Reminder # 4
                    udtReminders.RemOn4 = False
                    udtReminders.RemText4 = String.Empty
                    udtReminders.RemShow4 = -1
                    txtReminder4.Text = String.Empty
                    chkOn4.Checked = False
                    cmbReminder4.Text = String.Empty
                    cmbReminder4.SelectedIndex = -1
                    btnAdd4.Image = My.Resources.Add
                    btnDelete4.Enabled = False

                Case 5 ' Reminder # 5
                    udtReminders.RemOn5 = False
                    udtReminders.RemText5 = String.Empty
                    udtReminders.RemShow5 = -1
                    txtReminder5.Text = String.Empty
                    chkOn5.Checked = False
                    cmbReminder5.Text = String.Empty
                    cmbReminder5.SelectedIndex = -1
                    btnAdd5.Image = My.Resources.Add
                    btnDelete5.Enabled = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen index into the slot's RemShow as soon as it changes, without a bIsLoading
    ''' check. The stored value therefore follows the combo even before Add is clicked; -1 means
    ''' nothing is selected.
    ''' </summary>
    Private Sub cmbReminder1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReminder1.SelectedIndexChanged, cmbReminder2.SelectedIndexChanged, cmbReminder3.SelectedIndexChanged, cmbReminder4.SelectedIndexChanged, cmbReminder5.SelectedIndexChanged
        Select Case CInt(CType(sender, ComboBoxEdit).Tag)
            Case 1 : udtReminders.RemShow1 = cmbReminder1.SelectedIndex
            Case 2 : udtReminders.RemShow2 = cmbReminder2.SelectedIndex
            Case 3 : udtReminders.RemShow3 = cmbReminder3.SelectedIndex
            Case 4 : udtReminders.RemShow4 = cmbReminder4.SelectedIndex
            Case 5 : udtReminders.RemShow5 = cmbReminder5.SelectedIndex
        End Select
    End Sub

    ''' <summary>
    ''' Wired to Click on all five boxes. Rather than reading the sender, it copies every box's
    ''' state, so any click resyncs all five RemOn flags at once.
    ''' </summary>
    Private Sub chkOn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOn1.Click, chkOn2.Click, chkOn3.Click, chkOn4.Click, chkOn5.Click
        udtReminders.RemOn1 = chkOn1.Checked
        udtReminders.RemOn2 = chkOn2.Checked
        udtReminders.RemOn3 = chkOn3.Checked
        udtReminders.RemOn4 = chkOn4.Checked
        udtReminders.RemOn5 = chkOn5.Checked
    End Sub
#End Region

#Region "  Updates  "
    ''' <summary>
    ''' Sets the toolbar buttons for each tab and fills the page being shown. The branches rely on
    ''' fixed page indexes: 0 Options, 1 Updates, 2 Defaults, 3 Reminders, 4 License, 5 Upgrade.
    ''' Reordering the pages would change which branch runs for a page.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If e.Page Is tabAll.TabPages(0) Then ' Options.
            btnSave.Enabled = True
            btnLock.Enabled = False
            btnDownload.Enabled = False

        ElseIf e.Page Is tabAll.TabPages(2) Then ' Defaults.
            btnSave.Enabled = True
            btnLock.Enabled = False
            btnDownload.Enabled = False

        ElseIf e.Page Is tabAll.TabPages(1) Then ' Updates.
            btnSave.Enabled = False
            btnLock.Enabled = False
            btnDownload.Enabled = False

            lblProgram.Text = "PatternMaster " & udtGlobal.ProgramShortName
            lblPK1.Text = udtGlobal.LicenseID.ToString
            lblPK2.Text = udtGlobal.LicensePW

            ' The release-notes link and Download are enabled only in retail mode with a
            ' connection found. This branch never disables the link, but every other branch
            ' disables Download again.
            If gbRetailMode And gbInternetConnection Then lnkUpdate.Enabled = True
            If gbRetailMode And gbInternetConnection Then btnDownload.Enabled = True
            lblLastUpdate.Text = "This program was last updated on " & udtGlobal.LastUpdate & "."

            ' CheckForUpdate runs again each time this tab is selected. The update notice needs
            ' both an available update and release mode, so a True result outside release mode
            ' still shows the latest-version text.
            If gbInternetConnection Then
                If CheckForUpdate() And gbReleaseMode Then
                    lblUpdates.Text = "There is an update available for this program." _
                    & vbNewLine & vbNewLine & "Click the Download button on the toolbar to access the update."
                Else
                    lblUpdates.Text = "You are using the latest version of PatternMaster " & udtGlobal.ProgramShortName & "."
                End If
            Else
                ' Without a connection, only a message box appears and lblUpdates keeps whatever
                ' text it already had.
                sMsg = "An internet connection could not be found to check for updates."
                Call CustomBox(sMsg, MsgBoxOk)
            End If

        ElseIf e.Page Is tabAll.TabPages(3) Then ' Reminders.
            btnSave.Enabled = True
            btnLock.Enabled = False
            btnDownload.Enabled = False

        ElseIf e.Page Is tabAll.TabPages(4) Then ' License.
            btnSave.Enabled = False
            btnLock.Enabled = True
            btnDownload.Enabled = False

            ' Name, telephone and email are copied into form-level fields as well as into the
            ' boxes; the telephone goes only to sTelephone, not to any box set here.
            sName = udtGlobal.Name
            sTelephone = udtGlobal.Telephone
            sEmail = udtGlobal.Email
            lblDeactivate1.Text = udtGlobal.LicenseID.ToString
            lblDeactivate2.Text = udtGlobal.LicensePW
            txtName.Text = sName
            txtEmail.Text = sEmail

        ElseIf e.Page Is tabAll.TabPages(5) Then ' Upgrade.
            ' Upgrade is clickable only in retail mode; every other toolbar button is off on this
            ' page.
            btnUpgrade.Enabled = gbRetailMode ' Disable for demo mode.
            btnSave.Enabled = False
            btnLock.Enabled = False
            btnDownload.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Already-upgraded installs get a message and nothing else, and outside retail mode the click
    ''' does nothing. Otherwise the wizard is started if present, the window state and settings are
    ''' saved, and the application ends.
    ''' </summary>
    Private Sub btnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        If udtGlobal.Upgraded Then
            Dim msg As String = "PatternMaster v8 has already been upgraded."
            CustomBox(msg, 1)
            Exit Sub
        End If

        If gbRetailMode Then
            ' The save steps run whether or not the wizard file exists, and Finally exits the
            ' application even if a step throws. A missing wizard therefore still saves the
            ' settings and closes the program.
            Try
                ' See if PMUpgradeWizard80.exe exists and if so start it.
                If File.Exists(gsSystemPath & "\PMUpgradeWizard80.exe") Then
                    ' Replace swaps backslashes for the platform's directory separator, which
                    ' leaves the path unchanged on Windows.
                    System.Diagnostics.Process.Start((gsSystemPath & "\PMUpgradeWizard80.exe").Replace("\"c, Path.DirectorySeparatorChar))
                End If

                ' Save important variables.
                udtGlobal.WindowState = CInt(Me.WindowState)

                ' See if the help file is open and if so, close it.
                If gbShowHelp Then frmHelp.Close()

                ' Update the list of data sets and user settings.
                UpdateSettings()

                ' Save config settings.
                UpdateConfigSettings()

            Catch ex As Exception
                ' The exception goes to GeneralErrorNoDialog with this method's name; Finally then
                ' closes the application regardless.
                Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Finally
                ' Close the application.
                Application.Exit()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The link is fetched before the connection test but used only when a connection was found,
    ''' and without one the click does nothing. With a connection, the link is opened through the
    ''' shell, settings are saved, and temp files are removed. The application then exits from
    ''' Finally, even if one of these steps throws.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.ItemClick
        Dim sLink As String = GetDownloadLink()

        If gbInternetConnection Then
            Try
                ' Start the download web site.
                System.Diagnostics.Process.Start(sLink)

                ' Save important variables.
                udtGlobal.WindowState = CInt(Me.WindowState)

                ' See if the help file is open and if so, close it.
                If gbShowHelp Then frmHelp.Close()

                ' Update the list of data sets and user settings.
                UpdateSettings()

                ' Save config settings.
                UpdateConfigSettings()

                ' Delete any old temp files.
                KillTempFiles()

            Catch ex As Exception
                ' The exception is passed on with this method's name, and Finally still ends the
                ' application, so a failed save does not keep the program open.
                Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Finally
                ' Close the application.
                Application.Exit()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the release notes through the shell. The link is fetched first, but the connection
    ''' test returns early with a message, so nothing is started while offline.
    ''' </summary>
    Private Sub lnkUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUpdate.Click
        Dim sPath As String = GetReleaseNotesLink()

        If Not gbInternetConnection Then
            sMsg = "An internet connection is required to access release notes.  " _
            & "Please connect to the internet and try again."
            Call CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        ' Open the release notes.
        System.Diagnostics.Process.Start(sPath)
    End Sub
#End Region

End Class
