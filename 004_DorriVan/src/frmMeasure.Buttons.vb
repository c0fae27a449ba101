' Connects the measurement form's controls to their handlers. Most toolbar and photo buttons hand
' off to shared Measure routines, passing the form's bChartSaved flag to New, Open, Save and Done.
' The remaining handlers filter typed input, store settings or refresh embedded help pages. Help
' pages are written by a generator to the path in gsMeasHelpHTML and then loaded into a browser
' control, with a blank page shown when that file does not exist. The optional-measure and
' checkbox handlers check bIsLoading first, so filling controls during a load does not regenerate
' help or write settings.
Imports DevExpress.XtraEditors

Imports System.IO
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' On leaving the field, only letters, digits, underscores and spaces are kept, so typed or
    ''' pasted punctuation never stays in the name; for example "x-y_z 9!" becomes "xy_z 9".
    ''' </summary>
    Private Sub txtLastName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Leave

        Dim sInput As String = txtLastName.Text
        Dim sBuilder As System.Text.StringBuilder = New System.Text.StringBuilder

        'only allow alphanumeric, '_', or ' ' characters and remove all others (user entered/pasted)
        For Each c As Char In sInput

            ' Chr(32) matches only a plain space, so tabs and other whitespace are dropped, while
            ' Char.IsLetterOrDigit also keeps accented and other non-ASCII letters.
            If Char.IsLetterOrDigit(c) Or c = "_" OrElse c = Chr(32) Then
                sBuilder.Append(c)
            End If

        Next

        ' The text is reassigned even when nothing was removed.
        txtLastName.Text = sBuilder.ToString

    End Sub

    ''' <summary>
    ''' One Enter handler serves every optional measurement box. Each box's Tag holds the index
    ''' given to the help generator, so the Tag must convert with CInt and the sender must be a
    ''' FocusedTextBox, or the casts throw.
    ''' </summary>
    Private Sub txtOptionalMeas(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            txtFloorLength.Enter, txtKneeLength.Enter, txtSideseamFloor.Enter, txtHighHipCir.Enter, txtElbowLength.Enter,
            txtKneeDepth.Enter, txtInseamLength.Enter, txtWristLength.Enter, txtShortLength.Enter, txtDartHorz.Enter,
            txtDartPtVert.Enter, txtUnderBust.Enter

        ' Skipped while the form is loading or gbOpenChart is set, so focus changes made by code
        ' do not rebuild the help page.
        If bIsLoading = False And gbOpenChart = False Then

            Dim iIndex As Integer = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)

            GenerateOptionalMeasuresHelpHTML(iIndex)

            ' Only an existing file is opened; otherwise the blank page replaces any help that was
            ' shown before.
            If File.Exists(gsMeasHelpHTML) Then
                webOptional.Navigate(gsMeasHelpHTML)
            Else
                webOptional.Navigate("about:blank")
            End If

        End If

    End Sub

    ''' <summary>
    ''' The seated flag is taken from chkSeatedFigure, and the result is shown in webMeasuresHelp
    ''' rather than in the optional-measure browser.
    ''' </summary>
    Private Sub chkSeated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSeated.CheckedChanged

        If bIsLoading = False Then
            udtMeas.SeatedFigure = chkSeatedFigure.Checked
            giMeasIndex = mSeated     'need to force display of seated figure help info
            GenerateMeasuresHelpHTML()
            If File.Exists(gsMeasHelpHTML) Then
                webMeasuresHelp.Navigate(gsMeasHelpHTML)
            Else
                webMeasuresHelp.Navigate("about:blank")
            End If
        End If

    End Sub

    ''' <summary>
    ''' When turned on, each non-empty custom label is copied into udtOptionalChart, and blank
    ''' labels leave the earlier default text unchanged. UpdateConfigSettings runs whether the box
    ''' was checked or unchecked.
    ''' </summary>
    Private Sub chkSaveLabels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveLabels.CheckedChanged

        If bIsLoading = False Then
            udtGlobal.MeasLabelDefaults = chkSaveLabels.Checked

            If udtGlobal.MeasLabelDefaults Then

                'update udtOptionalChart if labels have been customized
                If lblMeas1.Text <> String.Empty Then udtOptionalChart.DMeasText1 = lblMeas1.Text
                If lblMeas2.Text <> String.Empty Then udtOptionalChart.DMeasText2 = lblMeas2.Text
                If lblMeas3.Text <> String.Empty Then udtOptionalChart.DMeasText3 = lblMeas3.Text
                If lblMeas4.Text <> String.Empty Then udtOptionalChart.DMeasText4 = lblMeas4.Text
                If lblMeas5.Text <> String.Empty Then udtOptionalChart.DMeasText5 = lblMeas5.Text

                If lblMeas6.Text <> String.Empty Then udtOptionalChart.DMeasText6 = lblMeas6.Text
                If lblMeas7.Text <> String.Empty Then udtOptionalChart.DMeasText7 = lblMeas7.Text
                If lblMeas8.Text <> String.Empty Then udtOptionalChart.DMeasText8 = lblMeas8.Text
                If lblMeas9.Text <> String.Empty Then udtOptionalChart.DMeasText9 = lblMeas9.Text
                If lblMeas10.Text <> String.Empty Then udtOptionalChart.DMeasText10 = lblMeas10.Text

            End If

            'update config settings file
            UpdateConfigSettings()

        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Enter of the custom labels and value boxes and clears
    ''' webOptional, so help for an optional measure is not left showing beside unrelated fields.
    ''' </summary>
    Private Sub txtMeas1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMeas1.Enter, lblMeas2.Enter, lblMeas3.Enter, lblMeas4.Enter, _
        lblMeas5.Enter, lblMeas6.Enter, lblMeas7.Enter, lblMeas8.Enter, lblMeas9.Enter, lblMeas10.Enter, _
        txtMeas1.Enter, txtMeas2.Enter, txtMeas3.Enter, txtMeas4.Enter, txtMeas5.Enter, txtMeas6.Enter, txtMeas7.Enter, _
        txtMeas8.Enter, txtMeas9.Enter, txtMeas10.Enter

        webOptional.Navigate("about:blank")

    End Sub

    ''' <summary>
    ''' New, Open, Save and Done receive bChartSaved; the other toolbar routines take no arguments.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick
        MeasureNewBtn(bChartSaved)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.ItemClick
        MeasureOpenBtn(bChartSaved)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick
        MeasureSaveBtn(bChartSaved)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick
        MeasureDeleteBtn()
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.ItemClick
        MeasureSendBtn()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.ItemClick
        MeasurePrintBtn()
    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor.ItemClick
        MeasureReportBtn()
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        MeasureDoneBtn(bChartSaved)
    End Sub

    ''' <summary>
    ''' The three open buttons share one handler, which passes the clicked button and sPhotoPath to
    ''' the shared routine.
    ''' </summary>
    Private Sub btnOpenPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnOpen0.Click, btnOpen1.Click, btnOpen2.Click

        MeasureOpenPhotoBtns(sender, sPhotoPath)

    End Sub

    ''' <summary>
    ''' The clear buttons also pass the clicked button, so one routine handles all three.
    ''' </summary>
    Private Sub btnClearPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnClear0.Click, btnClear1.Click, btnClear2.Click

        MeasureClearPhotoBtns(sender)

    End Sub

    Private Sub btnAddNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.ItemClick

        ' ShowDialog is modal, so this form waits until the notes window closes.
        frmNotes.ShowDialog()

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick

        ' Show is modeless, and BringToFront raises the help window if it is already open behind
        ' other windows.
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub btnUnits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnits.Click
        MeasureUnitsBtn()
    End Sub

    Private Sub btnDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDB.Click
        MeasureDBBtn()
    End Sub

    Private Sub btnInCm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInCM.Click
        MeasureInCmBtn()
    End Sub

    Private Sub btnCmIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCmIn.Click
        MeasureCmInBtn()
    End Sub

    ''' <summary>
    ''' The save buttons are numbered 1 to 3, while the open and clear buttons are numbered 0 to 2,
    ''' and the shared routine receives the clicked button.
    ''' </summary>
    Private Sub btnSavePhotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            btnSave1.Click, btnSave2.Click, btnSave3.Click

        MeasureSavePhotoBtns(sender)

    End Sub

End Class
