' Builds a floating docker panel for the active CAD tool and routes its input back to the drawing.
' Load hides the form, restores its position, clears the shared change-properties and
' selection-filter state, and fills the controls needed by the current glCurrUserTool before
' showing it. Control handlers then store the user's picks in shared fields: iCH* and bChange* for
' Change Properties, Temp* for Object Settings. The Apply buttons and the Enter key pass those
' fields to ChangePropertiesEvent, PropertiesEvent, SelectionEvent or UnAlignEvent. bIsLoading is
' True for all of Load, and most handlers skip their work while it is set, so filling the controls
' does not overwrite the stored state.
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel

Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label

#Region "Variables"

    'Text

    'Change Properties

#End Region

    ''' <summary>
    ''' Every way of closing the form goes through here, so CloseDocker runs even when the user
    ''' closes the window directly.
    ''' </summary>
    Private Sub frmDockerOB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CADMouseEvents.CloseDocker()
    End Sub

    Private Sub frmDockerOB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the Try so the handler guards are active from the first control change; the
        ' Finally clears it whether Load succeeds or fails.
        bIsLoading = True
        Try
            gbShowDocker = True
            bIsLoading = True
            ' The form is hidden and its layout suspended while the skin and the controls are set,
            ' and only shown again once everything is filled.
            Me.Hide()
            Me.SuspendLayout()
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.WindowState = FormWindowState.Normal
            Me.TopMost = True
            ' A saved point of (0, 0) means no position was stored. A point too far right is also
            ' rejected: on a display 1920 wide, X = 1800 is greater than 1720, so the form is
            ' placed at (500, 500) instead.
            If udtGlobal.formDockerPt.X = 0 And udtGlobal.formDockerPt.Y = 0 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            ElseIf udtGlobal.formDockerPt.X > udtDisplay.Width - 200 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            Else
                Me.Location = udtGlobal.formDockerPt
            End If

            'Change Properties
            iCHStyle = -1
            ' Each docker session starts from these -1 and Nothing values, so picks from an
            ' earlier session do not carry over.
            iCHWidth = -1
            iCHLayer = -1
            iCHColor = Nothing

            'Selection Filter
            udtSelFilter.Kind = -1
            udtSelFilter.Layer = -1
            udtSelFilter.Color = Nothing
            udtSelFilter.Style = -1
            udtSelFilter.Width = -1
            chkYP.Checked = bScaleProportional

            Select Case glCurrUserTool

                Case 1091 'Options
                    Settings.LoadPEStylesListBox()
                    cboStyleLineType.Properties.Items.Clear()
                    ' Index 0 is the solid-line entry and indexes 1 to 7 follow in a fixed order.
                    ' Constants.LineStyleArray is indexed by the same position, so the order of
                    ' these Add calls must stay the same in every combo.
                    cboStyleLineType.Properties.Items.Add("_____________________________")
                    cboStyleLineType.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboStyleLineType.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboStyleLineType.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboStyleLineType.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboStyleLineType.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboStyleLineType.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboStyleLineType.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))
                    btnSTWidth0.Checked = True
                    cboStyleLineType.SelectedIndex = 0

                Case 2164 'Properties
                    cboStyle.Properties.Items.Clear()
                    cboStyle.Properties.Items.Add("_____________________________")
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))
                    cboColorEdit.Color = udtObj.Color
                    ' GetLineStyle returns a list position rather than a style value, which is why
                    ' it is assigned to SelectedIndex.
                    cboStyle.SelectedIndex = GetLineStyle()
                    ' Only widths 0 to 4 have a button; any other width leaves every button
                    ' unchecked.
                    Select Case udtObj.Width
                        Case 0 : btnWidth0.Checked = True
                        Case 1 : btnWidth1.Checked = True
                        Case 2 : btnWidth2.Checked = True
                        Case 3 : btnWidth3.Checked = True
                        Case 4 : btnWidth4.Checked = True
                    End Select

                Case 2032 'Change Properties
                    Select Case udtObj.Width
                        ' iCHWidth is set here directly because CHWidthButtons runs only on a
                        ' click. If the width is outside 0 to 4, iCHWidth stays at -1.
                        Case 0 : chbtnCHWidth0.Checked = True : iCHWidth = 0
                        Case 1 : chbtnCHWidth1.Checked = True : iCHWidth = 1
                        Case 2 : chbtnCHWidth2.Checked = True : iCHWidth = 2
                        Case 3 : chbtnCHWidth3.Checked = True : iCHWidth = 3
                        Case 4 : chbtnCHWidth4.Checked = True : iCHWidth = 4
                    End Select
                    cboCHStyle.Properties.Items.Add("_____________________________")
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))
                    cboCHStyle.SelectedIndex = GetLineStyle()
                    ' cboCHStyle_SelectedIndexChanged skips its work while loading, so the style
                    ' value is mapped from the index here instead.
                    iCHStyle = Constants.LineStyleArray(cboCHStyle.SelectedIndex)
                    cboCHColorEdit.Color = udtObj.Color
                    ' The layer is read once at load and passed unchanged to every later
                    ' ChangePropertiesEvent call.
                    iCHLayer = GetLayerFromType()

                Case 2182 'Print Colors
                    cboPSColorEdit.Color = udtObj.Color

                Case 2214 'Set Font
                    cboSFStyle.Properties.Items.Add("_____________________________")
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))

            End Select

            Me.ResumeLayout()
            Me.Show()
        Catch ex As Exception
            ' Errors are logged under this method's name without a dialog.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub


    Private Sub frmDockerOB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape abandons the tool completely. It clears the command, aborts the tool, deselects
        ' everything, redraws, and returns to the selection tool before the docker closes and the
        ' form is disposed.
        If e.KeyData = Keys.Escape Then
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SelectionTool()
            lblCmd.Text = String.Empty
            CADMouseEvents.CloseDocker()
            Me.Dispose()
        End If
    End Sub

    Private Sub frmDockerOB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                ' While the selection frame is visible, Enter always runs the selection step,
                ' whatever the current tool is.
                If fraSE.Visible = True Then
                    SelectionEvent()
                Else
                    Select Case glCurrUserTool
                        Case 2032 'Change Properties
                            ' Unlike CHApply, Enter copies the colour even when the colour
                            ' checkbox is cleared; bChangeColor is still passed along.
                            iCHColor = cboCHColorEdit.Color
                            ChangePropertiesEvent(iCHWidth, iCHStyle, iCHLayer, iCHColor, bChangeColor, bChangeWidth, bChangeStyle, bChangeType)
                        Case 2164 : PropertiesEvent()
                        Case 2260 : UnAlignEvent()
                    End Select
                End If
            ' Chr(27) is Escape: it returns to the selection tool and disposes the form.
            Case Chr(27) : gActiveCAD.SelectionTool() : lblCmd.Text = String.Empty : Me.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Returns False after telling the user to select something when nothing is selected in the
    ''' drawing, and True otherwise.
    ''' </summary>
    Public Function CheckForSelected() As Boolean
        CheckForSelected = True
        If gActiveCAD.IsAnythingSelected = False Then
            sMsg = "Please select objects."
            CustomBox(sMsg, MsgBoxOk)
            CheckForSelected = False
            Exit Function
        End If
    End Function

    Private Sub CHWidthButtons(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chbtnCHWidth0.Click, chbtnCHWidth1.Click, chbtnCHWidth2.Click, chbtnCHWidth3.Click, chbtnCHWidth4.Click
        If bIsLoading Then Exit Sub
        Dim btnPressed As CheckButton
        btnPressed = sender
        ' The width comes from the pressed button's Tag, so each button's Tag must hold the same 0
        ' to 4 value that Load assigns for that button.
        If btnPressed IsNot Nothing Then iCHWidth = btnPressed.Tag
    End Sub

    Private Sub chkCHStyle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkCHWidth.CheckedChanged, chkCHStyle.CheckedChanged, chkCHColor.CheckedChanged
        If bIsLoading Then Exit Sub
        ' All three checkboxes share this handler, so every change recomputes all three flags and
        ' enables or disables the matching editors together.
        bChangeColor = chkCHColor.Checked : cboCHColorEdit.Enabled = bChangeColor
        bChangeStyle = chkCHStyle.Checked : cboCHStyle.Enabled = bChangeStyle
        bChangeWidth = chkCHWidth.Checked : chbtnCHWidth0.Enabled = bChangeWidth : chbtnCHWidth1.Enabled = bChangeWidth : chbtnCHWidth2.Enabled = bChangeWidth : chbtnCHWidth3.Enabled = bChangeWidth : chbtnCHWidth4.Enabled = bChangeWidth
    End Sub

    Private Sub CHApply(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHApply.Click
        ' When colour changes are off, iCHColor keeps whatever value it last held and is passed
        ' along anyway.
        If bChangeColor = True Then iCHColor = cboCHColorEdit.Color
        ChangePropertiesEvent(iCHWidth, iCHStyle, iCHLayer, iCHColor, bChangeColor, bChangeWidth, bChangeStyle, bChangeType)
    End Sub

    Private Sub cboCHStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCHStyle.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        Dim iIndex As Integer = cboCHStyle.SelectedIndex
        ' Maps the list position to a style value. For example, position 3 gives
        ' LineStyleArray(3), not 3.
        iCHStyle = Constants.LineStyleArray(iIndex)
    End Sub

    Private Sub cboCHColorEdit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCHColorEdit.EditValueChanged
        ' This handler is not skipped during loading, so the colour assigned in Load is checked as
        ' well.
        iCHColor = cboCHColorEdit.EditValue
        'Make sure color is visible on white background
        If iCHColor = Color.White Or iCHColor.R = 255 And iCHColor.G = 255 And iCHColor.B = 255 Then
            iResponse = CustomBox("Please choose a color other than white.", MsgBoxOk)
            iCHColor = Color.Black
            cboCHColorEdit.EditValue = Color.Black
        End If
    End Sub

    Private Sub cmdSEButtons(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSE0.Click, cmdSE1.Click, cmdSE2.Click, cmdSE3.Click
        If bIsLoading Then Exit Sub
        Dim btnPressed As CheckButton
        btnPressed = sender
        If btnPressed IsNot Nothing Then
            ' The Tag picks the selection mode: 0 selects everything, and 1 to 3 start the
            ' crossing, window or adjoining tool.
            Select Case CInt(btnPressed.Tag)
                Case 0 : gActiveCAD.SelectAll()
                Case 1 : gActiveCAD.SelectCrossingTool()
                Case 2 : gActiveCAD.SelectWindowTool()
                Case 3 : gActiveCAD.SelectAdjoiningTool()
            End Select
            ' The shared gbDockerSelect flag is raised after any of these buttons runs a selection
            ' mode.
            gbDockerSelect = True
        End If
    End Sub

    Private Sub cmdSEApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSEApply.Click
        SelectionEvent()
    End Sub

    Private Sub cboColorEdit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColorEdit.EditValueChanged
        ' TempColor is the colour that Object Settings applies, and it is checked the same way as
        ' the Change Properties colour.
        TempColor = cboColorEdit.EditValue
        'Make sure color is visible on white background
        If TempColor = Color.White Or TempColor.R = 255 And TempColor.G = 255 And TempColor.B = 255 Then
            iResponse = CustomBox("Please choose a color other than white.", MsgBoxOk)
            TempColor = Color.Black
            cboColorEdit.EditValue = Color.Black
        End If
    End Sub

    Private Sub btnWidth(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWidth0.CheckedChanged, btnWidth1.CheckedChanged, btnWidth2.CheckedChanged, btnWidth3.CheckedChanged, btnWidth4.CheckedChanged
        If bIsLoading Then Exit Sub
        Dim btnPressed As CheckButton
        btnPressed = sender
        ' The width is held in TempWidth until Apply. A negative TempWidth leaves udtObj.Width
        ' untouched.
        If btnPressed IsNot Nothing Then TempWidth = btnPressed.Tag
    End Sub

    Private Sub cboStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStyle.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        Dim iIndex As Integer = cboStyle.SelectedIndex
        ' Only the mapped style value is stored, not the list position.
        TempStyle = Constants.LineStyleArray(iIndex)
    End Sub

    ''' <summary>
    ''' Apply of Object Settings: the picked width and line type become the defaults, then
    ''' PropertiesEvent applies them with the colour, as Enter does.
    ''' </summary>
    Private Sub btnOPApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPApply.Click
        ' A negative value means nothing was picked, so the current default is kept. For example,
        ' if TempStyle is -1, udtObj.Style stays as it was.
        If TempWidth >= 0 Then udtObj.Width = TempWidth
        If TempStyle >= 0 Then udtObj.Style = TempStyle
        PropertiesEvent()
    End Sub

    Private Sub btnOPReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPReset.Click
        sMsg = "This command cannot be undone.  Reset object defaults?"
        ' Nothing is changed unless the user answers Yes.
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        Try
            If iResponse = MsgYes Then
                ' The dialog controls are set back from udtObj first. The same defaults are then
                ' sent to the CAD control, and finally the status-bar editors are updated so all
                ' three show the same values.
                cboColorEdit.Color = udtObj.Color
                cboStyle.SelectedIndex = GetLineStyle()
                Select Case udtObj.Width
                    Case 0 : btnWidth0.Checked = True
                    Case 1 : btnWidth1.Checked = True
                    Case 2 : btnWidth2.Checked = True
                    Case 3 : btnWidth3.Checked = True
                    Case 4 : btnWidth4.Checked = True
                End Select
                ' The same -1 first argument is used for the layer, colour, width and line type
                ' calls.
                gActiveCAD.SetLayer(-1, udtObj.Layer)
                gActiveCAD.SetColor(-1, udtObj.Color)
                ' udtObj.Width is the 0 to 4 button index, and SetLineWidth is given it as it is,
                ' as the status bar's width box gives it.
                gActiveCAD.SetLineWidth(-1, udtObj.Width)
                gActiveCAD.SetLineType(-1, udtObj.Style)
                sbcboStyles.EditValue = sType
                sbColorEdit.EditValue = udtObj.Color
                sbcboWidth.EditValue = udtObj.Width
                ' The status-bar line-type box takes the ricboStyle entry at the position
                ' GetLineStyle returns, matching the docker's own style list.
                sbcboLineType.EditValue = ricboStyle.Items.Item(GetLineStyle)
            End If
        Catch ex As Exception
            ' A failure while resetting is logged without a dialog, and the rest of the reset is
            ' skipped.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

End Class
