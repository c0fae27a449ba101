' Edits the notes kept for the current person: ten optional labelled note rows, each switched on
' by its own check box, plus one free-form general note. Load copies the saved values from
' udtNotes into the controls. Add copies the checked rows back, pushes the general text to udtMeas
' and the measurement chart, then closes the form. Clear wipes both the controls and the stored
' values. The chkSaveLabels box decides whether labels are kept as defaults in udtNotes.DNote1 to
' DNote10, which Load falls back to when no custom notes are saved.
Imports System.Reflection
Public Class frmNotes
    ''' <summary>
    ''' True only while frmNotes_Load runs. chkSaveLabels_CheckedChanged checks it, so Load setting
    ''' that check box does not overwrite udtGlobal.LabelDefaults or call UpdateConfigSettings.
    ''' </summary>
    Private bIsLoading As Boolean
    ''' <summary>
    ''' Message text and answer shared by every CustomBox prompt in this form. Each prompt
    ''' overwrites them, so they carry nothing from one click to the next.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' Tag of the text box last entered, used by the context menu to pick a ClickedTextBox slot; -1
    ''' means none has been entered yet.
    ''' </summary>
    Private senderTag As Integer = -1
    ''' <summary>
    ''' Tag of the menu item last clicked; values 0 to 3 select cut, copy, paste or select all.
    ''' </summary>
    Private menuTag As Integer = -1
    Private Sub frmNotes_Load(sender As Object, e As EventArgs) Handles Me.Load
        bIsLoading = True
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        gsHelpFlag = Name
        grpNotes.Text = "Notes for " + gsFirstName + " " + gsLastName
        ' Slot 11 of ClickedTextBox now points at txtNotes. The context menu later indexes
        ' ClickedTextBox by the entered box's Tag, so the menu reaches txtNotes only while its Tag
        ' is 11.
        ClickedTextBox(11) = txtNotes
        ' Saved custom notes take priority over default labels. The Else branch shows the defaults
        ' only when LabelDefaults is on, and it leaves the text boxes as designed.
        If udtNotes.CustomNotes Then
            lblNote1.Text = udtNotes.Note1
            lblNote2.Text = udtNotes.Note2
            lblNote3.Text = udtNotes.Note3
            lblNote4.Text = udtNotes.Note4
            lblNote5.Text = udtNotes.Note5
            lblNote6.Text = udtNotes.Note6
            lblNote7.Text = udtNotes.Note7
            lblNote8.Text = udtNotes.Note8
            lblNote9.Text = udtNotes.Note9
            lblNote10.Text = udtNotes.Note10
            txtNote1.Text = udtNotes.NoteText1
            txtNote2.Text = udtNotes.NoteText2
            txtNote3.Text = udtNotes.NoteText3
            txtNote4.Text = udtNotes.NoteText4
            txtNote5.Text = udtNotes.NoteText5
            txtNote6.Text = udtNotes.NoteText6
            txtNote7.Text = udtNotes.NoteText7
            txtNote8.Text = udtNotes.NoteText8
            txtNote9.Text = udtNotes.NoteText9
            txtNote10.Text = udtNotes.NoteText10
            txtNotes.Text = udtNotes.GeneralNotes
            ' A row is switched on only when its stored label is non-empty, so a row with note
            ' text but an empty label loads unchecked. Each Checked change also fires that row's
            ' CheckedChanged handler, which enables the row's controls.
            If udtNotes.Note1 <> String.Empty Then
                chkOn1.Checked = True
            End If
            If udtNotes.Note2 <> String.Empty Then
                chkOn2.Checked = True
            End If
            If udtNotes.Note3 <> String.Empty Then
                chkOn3.Checked = True
            End If
            If udtNotes.Note4 <> String.Empty Then
                chkOn4.Checked = True
            End If
            If udtNotes.Note5 <> String.Empty Then
                chkOn5.Checked = True
            End If
            If udtNotes.Note6 <> String.Empty Then
                chkOn6.Checked = True
            End If
            If udtNotes.Note7 <> String.Empty Then
                chkOn7.Checked = True
            End If
            If udtNotes.Note8 <> String.Empty Then
                chkOn8.Checked = True
            End If
            If udtNotes.Note9 <> String.Empty Then
                chkOn9.Checked = True
            End If
            If udtNotes.Note10 <> String.Empty Then
                chkOn10.Checked = True
            End If
        Else
            If udtGlobal.LabelDefaults Then
                lblNote1.Text = udtNotes.DNote1
                lblNote2.Text = udtNotes.DNote2
                lblNote3.Text = udtNotes.DNote3
                lblNote4.Text = udtNotes.DNote4
                lblNote5.Text = udtNotes.DNote5
                lblNote6.Text = udtNotes.DNote6
                lblNote7.Text = udtNotes.DNote7
                lblNote8.Text = udtNotes.DNote8
                lblNote9.Text = udtNotes.DNote9
                lblNote10.Text = udtNotes.DNote10
            End If
        End If
        ' Setting this raises chkSaveLabels_CheckedChanged when the value changes. bIsLoading is
        ' still True here, so the handler does nothing; the flag must be cleared only after this
        ' line.
        chkSaveLabels.Checked = udtGlobal.LabelDefaults
        bIsLoading = False
    End Sub
    ''' <summary>
    ''' Clear asks up to two questions. The first, if confirmed, empties all note text, unchecks
    ''' every row and clears the general notes in udtNotes, udtMeas and frmMeasure.rtfNotes; row
    ''' labels survive. The second is asked only when label defaults are on, and decides whether
    ''' labels and defaults are wiped too.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.ItemClick
        sMsg = "This command cannot be undone.  Clear the notes fields?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            txtNote1.Text = String.Empty
            txtNote2.Text = String.Empty
            txtNote3.Text = String.Empty
            txtNote4.Text = String.Empty
            txtNote5.Text = String.Empty
            txtNote6.Text = String.Empty
            txtNote7.Text = String.Empty
            txtNote8.Text = String.Empty
            txtNote9.Text = String.Empty
            txtNote10.Text = String.Empty
            udtNotes.NoteText1 = String.Empty
            udtNotes.NoteText2 = String.Empty
            udtNotes.NoteText3 = String.Empty
            udtNotes.NoteText4 = String.Empty
            udtNotes.NoteText5 = String.Empty
            udtNotes.NoteText6 = String.Empty
            udtNotes.NoteText7 = String.Empty
            udtNotes.NoteText8 = String.Empty
            udtNotes.NoteText9 = String.Empty
            udtNotes.NoteText10 = String.Empty
            chkOn1.Checked = False
            chkOn2.Checked = False
            chkOn3.Checked = False
            chkOn4.Checked = False
            chkOn5.Checked = False
            chkOn6.Checked = False
            chkOn7.Checked = False
            chkOn8.Checked = False
            chkOn9.Checked = False
            chkOn10.Checked = False
            txtNotes.Text = String.Empty
            udtNotes.GeneralNotes = String.Empty
            ' With CustomNotes False, the next Load takes the default-label branch instead of
            ' restoring these emptied values.
            udtNotes.CustomNotes = False
            udtMeas.Notes = String.Empty
            frmMeasure.rtfNotes.Text = String.Empty
        End If
        If udtGlobal.LabelDefaults Then
            sMsg = "This command cannot be undone.  Clear as default labels?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                lblNote1.Text = String.Empty
                lblNote2.Text = String.Empty
                lblNote3.Text = String.Empty
                lblNote4.Text = String.Empty
                lblNote5.Text = String.Empty
                lblNote6.Text = String.Empty
                lblNote7.Text = String.Empty
                lblNote8.Text = String.Empty
                lblNote9.Text = String.Empty
                lblNote10.Text = String.Empty
                udtNotes.Note1 = String.Empty
                udtNotes.Note2 = String.Empty
                udtNotes.Note3 = String.Empty
                udtNotes.Note4 = String.Empty
                udtNotes.Note5 = String.Empty
                udtNotes.Note6 = String.Empty
                udtNotes.Note7 = String.Empty
                udtNotes.Note8 = String.Empty
                udtNotes.Note9 = String.Empty
                udtNotes.Note10 = String.Empty
                udtNotes.DNote1 = String.Empty
                udtNotes.DNote2 = String.Empty
                udtNotes.DNote3 = String.Empty
                udtNotes.DNote4 = String.Empty
                udtNotes.DNote5 = String.Empty
                udtNotes.DNote6 = String.Empty
                udtNotes.DNote7 = String.Empty
                udtNotes.DNote8 = String.Empty
                udtNotes.DNote9 = String.Empty
                udtNotes.DNote10 = String.Empty
            Else
                udtNotes.DNote1 = udtNotes.Note1
                udtNotes.DNote2 = udtNotes.Note2
                udtNotes.DNote3 = udtNotes.Note3
                udtNotes.DNote4 = udtNotes.Note4
                udtNotes.DNote5 = udtNotes.Note5
                udtNotes.DNote6 = udtNotes.Note6
                udtNotes.DNote7 = udtNotes.Note7
                udtNotes.DNote8 = udtNotes.Note8
                udtNotes.DNote9 = udtNotes.Note9
                udtNotes.DNote10 = udtNotes.Note10
            End If
        End If
        ' These run even when both prompts were declined, so settings and chart are refreshed on
        ' every Clear click.
        UpdateConfigSettings()
        UpdateMeasurementChart()
        ' CustomNotes is False here either because the first prompt was confirmed or because no
        ' custom notes existed. Otherwise the button caption is left as it is.
        If udtNotes.CustomNotes = False Then
            frmMeasure.btnNotes.Caption = "Add Notes"
        End If
    End Sub
    ''' <summary>
    ''' Add saves the form into udtNotes and closes it, but only when CheckForCustomNotes finds
    ''' something to save. Otherwise it shows a prompt and keeps the form open.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.ItemClick
        Try
            If CheckForCustomNotes() Then

                ' Unchecked rows are stored as an empty label and text, so saving drops them. For
                ' example, with only row 2 checked, Note2 and NoteText2 take that row's controls
                ' and rows 1 and 3 to 10 are blanked.
                If chkOn1.Checked Then
                    udtNotes.Note1 = lblNote1.Text
                    udtNotes.NoteText1 = txtNote1.Text
                Else
                    udtNotes.Note1 = String.Empty
                    udtNotes.NoteText1 = String.Empty
                End If
                If chkOn2.Checked Then
                    udtNotes.Note2 = lblNote2.Text
                    udtNotes.NoteText2 = txtNote2.Text
                Else
                    udtNotes.Note2 = String.Empty
                    udtNotes.NoteText2 = String.Empty
                End If
                If chkOn3.Checked Then
                    udtNotes.Note3 = lblNote3.Text
                    udtNotes.NoteText3 = txtNote3.Text
                Else
                    udtNotes.Note3 = String.Empty
                    udtNotes.NoteText3 = String.Empty
                End If
                If chkOn4.Checked Then
                    udtNotes.Note4 = lblNote4.Text
                    udtNotes.NoteText4 = txtNote4.Text
                Else
                    udtNotes.Note4 = String.Empty
                    udtNotes.NoteText4 = String.Empty
                End If
                If chkOn5.Checked Then
                    udtNotes.Note5 = lblNote5.Text
                    udtNotes.NoteText5 = txtNote5.Text
                Else
                    udtNotes.Note5 = String.Empty
                    udtNotes.NoteText5 = String.Empty
                End If
                If chkOn6.Checked Then
                    udtNotes.Note6 = lblNote6.Text
                    udtNotes.NoteText6 = txtNote6.Text
                Else
                    udtNotes.Note6 = String.Empty
                    udtNotes.NoteText6 = String.Empty
                End If
                If chkOn7.Checked Then
                    udtNotes.Note7 = lblNote7.Text
                    udtNotes.NoteText7 = txtNote7.Text
                Else
                    udtNotes.Note7 = String.Empty
                    udtNotes.NoteText7 = String.Empty
                End If
                If chkOn8.Checked Then
                    udtNotes.Note8 = lblNote8.Text
                    udtNotes.NoteText8 = txtNote8.Text
                Else
                    udtNotes.Note8 = String.Empty
                    udtNotes.NoteText8 = String.Empty
                End If
                If chkOn9.Checked Then
                    udtNotes.Note9 = lblNote9.Text
                    udtNotes.NoteText9 = txtNote9.Text
                Else
                    udtNotes.Note9 = String.Empty
                    udtNotes.NoteText9 = String.Empty
                End If
                If chkOn10.Checked Then
                    udtNotes.Note10 = lblNote10.Text
                    udtNotes.NoteText10 = txtNote10.Text
                Else
                    udtNotes.Note10 = String.Empty
                    udtNotes.NoteText10 = String.Empty
                End If
                ' The general notes go to both udtNotes and udtMeas.Notes before the chart and RTF
                ' refresh, so those calls see the new text.
                udtNotes.GeneralNotes = txtNotes.Text
                udtNotes.CustomNotes = True
                udtMeas.Notes = txtNotes.Text
                UpdateMeasurementChart()
                FormatNotesRTF()
                ' Disposal comes last because every value above is read from this form's controls.
                ' Default labels are not updated here; only Clear and chkSaveLabels write DNote
                ' values and call UpdateConfigSettings.
                Me.Dispose()
            Else
                sMsg = "Please enter notes to add or press Cancel to close the Notes screen."
                CustomBox(sMsg, MsgBoxOk)
            End If
        Catch ex As Exception
            ' Error reports from Add carry this method's name only, without the form name that the
            ' menu handler adds.
            Dim errString As String = MethodBase.GetCurrentMethod().Name
            GeneralError(errString, ex)
        End Try
    End Sub
    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    ''' <summary>
    ''' Closes without copying anything into udtNotes, so edits made since the last Add are
    ''' discarded.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Ignored during Load. Turning it on stores the choice and copies the labels of checked rows
    ''' into the defaults; unchecked rows keep their old defaults. The copy reads udtNotes.Note
    ''' values, not the label controls, so a label typed since the last Add is not what becomes the
    ''' default. Turning it off saves only the flag and leaves the DNote values in place.
    ''' </summary>
    Private Sub chkSaveLabels_CheckedChanged(sender As Object, e As EventArgs) Handles chkSaveLabels.CheckedChanged
        If Not bIsLoading Then
            udtGlobal.LabelDefaults = chkSaveLabels.Checked
            If udtGlobal.LabelDefaults Then
                If chkOn1.Checked Then udtNotes.DNote1 = udtNotes.Note1
                If chkOn2.Checked Then udtNotes.DNote2 = udtNotes.Note2
                If chkOn3.Checked Then udtNotes.DNote3 = udtNotes.Note3
                If chkOn4.Checked Then udtNotes.DNote4 = udtNotes.Note4
                If chkOn5.Checked Then udtNotes.DNote5 = udtNotes.Note5
                If chkOn6.Checked Then udtNotes.DNote6 = udtNotes.Note6
                If chkOn7.Checked Then udtNotes.DNote7 = udtNotes.Note7
                If chkOn8.Checked Then udtNotes.DNote8 = udtNotes.Note8
                If chkOn9.Checked Then udtNotes.DNote9 = udtNotes.Note9
                If chkOn10.Checked Then udtNotes.DNote10 = udtNotes.Note10
            End If
            UpdateConfigSettings()
        End If
    End Sub
    ''' <summary>
    ''' Returns True as soon as any row is checked or the general notes box holds text; the row text
    ''' boxes are not consulted. For example, all rows unchecked with txtNotes set to "x" gives
    ''' True, while all rows unchecked with only txtNote1 filled gives False.
    ''' </summary>
    Private Function CheckForCustomNotes() As Boolean
        CheckForCustomNotes = False
        If chkOn1.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn2.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn3.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn4.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn5.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn6.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn7.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn8.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn9.Checked Then
            CheckForCustomNotes = True
        ElseIf chkOn10.Checked Then
            CheckForCustomNotes = True
        ElseIf txtNotes.Text <> String.Empty Then
            CheckForCustomNotes = True
        End If
    End Function
    ''' <summary>
    ''' A row's label and text box are usable only while its check box is on; rows 2 to 10 repeat
    ''' the same pattern. This also fires when Load or Clear set Checked, so those routines enable
    ''' or disable the rows as well.
    ''' </summary>
    Private Sub chkOn1_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn1.CheckedChanged
        lblNote1.Enabled = chkOn1.Checked
        txtNote1.Enabled = chkOn1.Checked
        lblNote1.Focus()
    End Sub
    Private Sub chkOn2_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn2.CheckedChanged
        lblNote2.Enabled = chkOn2.Checked
        txtNote2.Enabled = chkOn2.Checked
        lblNote2.Focus()
    End Sub
    Private Sub chkOn3_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn3.CheckedChanged
        lblNote3.Enabled = chkOn3.Checked
        txtNote3.Enabled = chkOn3.Checked
        lblNote3.Focus()
    End Sub
    Private Sub chkOn4_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn4.CheckedChanged
        lblNote4.Enabled = chkOn4.Checked
        txtNote4.Enabled = chkOn4.Checked
        lblNote4.Focus()
    End Sub
    Private Sub chkOn5_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn5.CheckedChanged
        lblNote5.Enabled = chkOn5.Checked
        txtNote5.Enabled = chkOn5.Checked
        lblNote5.Focus()
    End Sub
    Private Sub chkOn6_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn6.CheckedChanged
        lblNote6.Enabled = chkOn6.Checked
        txtNote6.Enabled = chkOn6.Checked
        lblNote6.Focus()
    End Sub
    Private Sub chkOn7_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn7.CheckedChanged
        lblNote7.Enabled = chkOn7.Checked
        txtNote7.Enabled = chkOn7.Checked
        lblNote7.Focus()
    End Sub
    Private Sub chkOn8_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn8.CheckedChanged
        lblNote8.Enabled = chkOn8.Checked
        txtNote8.Enabled = chkOn8.Checked
        lblNote8.Focus()
    End Sub
    Private Sub chkOn9_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn9.CheckedChanged
        lblNote9.Enabled = chkOn9.Checked
        txtNote9.Enabled = chkOn9.Checked
        lblNote9.Focus()
    End Sub
    Private Sub chkOn10_CheckedChanged(sender As Object, e As EventArgs) Handles chkOn10.CheckedChanged
        lblNote10.Enabled = chkOn10.Checked
        txtNote10.Enabled = chkOn10.Checked
        lblNote10.Focus()
    End Sub
    ''' <summary>
    ''' Only txtNotes is wired to this handler, so senderTag is set from its Tag alone. The cast
    ''' expects the sender to be a FocusedTextBox.
    ''' </summary>
    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter
        senderTag = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)
    End Sub
    ''' <summary>
    ''' The clicked item's Tag chooses the action: 0 cut, 1 copy, 2 paste, 3 select all; any other
    ''' value does nothing. The action targets the ClickedTextBox slot named by senderTag, which
    ''' stays -1 until a wired text box has been entered. Any exception from the lookup or the
    ''' action goes to GeneralError, labelled with the form and method name.
    ''' </summary>
    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click, PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click
        menuTag = CInt(CType(sender, ToolStripMenuItem).Tag)
        Try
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
            Dim errString As String = Me.Name + " " + MethodBase.GetCurrentMethod().Name
            GeneralError(errString, ex)
        End Try
    End Sub
End Class
