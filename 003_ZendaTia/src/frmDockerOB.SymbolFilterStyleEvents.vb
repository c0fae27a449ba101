' Event handlers for three tool panels of the docker form: symbol placement and editing, selection
' filters, and user line styles. Most handlers return early while bIsLoading is True, so controls
' can be filled in code without changing shared state. Symbol handlers share iSymPlaceDirection,
' iScaleDirection and bScaleProportional; cboYP_SelectedIndexChanged enables the inputs that
' cmdYPApply_Click later validates. Filter handlers build up udtSelFilter one field at a time, and
' cmdSFApply_Click passes it to gActiveCAD. Style handlers edit udtStyle in the same way, and
' btnSTApply_Click saves it or updates it as a stored record.
Imports System.Reflection

Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Turns on the controls that every symbol uses, then enables the length box or the diameter
    ''' box for the chosen name and gives it focus. The match is on the exact text, so a name not
    ''' listed falls to Case Else, which keeps copies and offset on but disables length, diameter
    ''' and both direction options. The enabled state set here decides which checks cmdYPApply_Click
    ''' makes.
    ''' </summary>
    Private Sub cboYP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYP.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        txtYP0.Enabled = True
        txtYP1.Enabled = True
        cmdYPApply.Enabled = True
        cmdYPAlign.Enabled = True
        cmdYPFlip0.Enabled = True
        cmdYPFlip1.Enabled = True
        cmdYPRotate.Enabled = True
        cmdYPScale.Enabled = True
        cmdYPTilt0.Enabled = True
        cmdYPTilt1.Enabled = True
        txtYPCopies.Enabled = True
        txtYPOffset.Enabled = True
        cboPSColorEdit.Enabled = True
        Select Case cboYP.Text

            Case "Vertical Buttonhole"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()

            Case "Horizontal Buttonhole"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()

            Case "Circles", "Circle", "Filled Circle"
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = True
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPDiam.Select()

            Case "Square", "Filled Square", "Diamond", "Filled Diamond", "Triangle", "Filled Triangle", "Star", "X Mark", "Cross"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()

            ' The test square is placed as a single item, so copies, offset, color and direction
            ' are all turned off.
            Case "Print Test Square"

                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                cboPSColorEdit.Enabled = False
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
                txtYPLength.Select()

            ' Drill holes need a diameter but no direction, so the direction check in
            ' cmdYPApply_Click is skipped for them.
            Case "Drill Holes", "Drill Hole"
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = True
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
                txtYPDiam.Select()

            Case "Place on Fold"

                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()

            Case "Grainlines", "One-way Grain", "Two-way Grain"

                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()

            Case Else

                txtYPLength.Enabled = False
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False

        End Select
    End Sub


    ''' <summary>
    ''' Both direction options share this handler, and the option's Tag is stored as the direction.
    ''' For example, a Tag of "1" sets iSymPlaceDirection to 1. cmdYPApply_Click treats -1 as no
    ''' direction chosen.
    ''' </summary>
    Private Sub optYPDirectionButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles optYPDirection0.Click,
        optYPDirection1.Click
        Dim iIndex As Integer

        If bIsLoading = True Then Exit Sub

        iIndex = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        iSymPlaceDirection = iIndex

    End Sub

    ''' <summary>
    ''' Checks the inputs, loads the chosen symbol's definitions and starts the placement tool. Any
    ''' exception in the block, such as a copies box that will not convert with CInt, goes to
    ''' GeneralErrorNoDialog with this method's name.
    ''' </summary>
    Private Sub cmdYPApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPApply.Click
        Dim sFileName, sSymName As String

        Try


            ' An offset is needed only when more than one copy is asked for. With copies "3" and
            ' an empty offset the user is prompted and nothing is placed, but with copies "1" an
            ' empty offset is accepted.
            If CInt(txtYPCopies.Text) > 1 Then
                If txtYPOffset.Text = vbNullString Then
                    sMsg = My.Resources.str902
                    CustomBox(sMsg, MsgBoxOk)
                    txtYPOffset.Select()
                    Exit Sub
                End If
            End If

            ' In VB, = binds tighter than And, so this is true only when both options are enabled.
            ' That happens only for the symbol types that cboYP_SelectedIndexChanged leaves
            ' directional.
            If optYPDirection0.Enabled And optYPDirection1.Enabled = True Then
                If iSymPlaceDirection = -1 Then
                    sMsg = "Please select vertical or horizontal direction for the symbol placement."
                    CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
            End If

            sSymName = cboYP.Text
            ' The symbol file is found by name under the system path. For example, "Star" becomes
            ' gsSystemPath\Patterns\Symbols\Star.sym.
            sFileName = gsSystemPath & "\Patterns\Symbols\" & sSymName & ".sym"

            ' When the file is missing, no definitions are loaded, but the tool below is still
            ' started.
            If System.IO.File.Exists(sFileName) = True Then
                gActiveCAD.LoadDXFDefs(sFileName)
            End If ' now set place symbol tool indicate which global symbol def to use 
            ' The tool number and a click count of zero must be set before UserTool starts the
            ' tool. The tool id is read back only after the tool has started.
            glCurrUserTool = 2182
            glClickCount = 0 ' start the symbol place now
            gActiveCAD.UserTool(1)

            glToolID = gActiveCAD.GetCurrentToolId()
            lblCmd.Text = My.Resources.str1700

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Private Sub cmdYPFlip0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPFlip0.Click

        FlipHorizontal()

    End Sub

    Private Sub cmdYPFlip1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPFlip1.Click

        FlipVertical()

    End Sub

    Private Sub cmdYPRotate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPRotate.Click

        RotateSymbols()

    End Sub
    Private Sub cmdYPTilt0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPTilt0.Click

        TiltSymbols(0)

    End Sub

    Private Sub cmdYPTilt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPTilt1.Click

        TiltSymbols(1)

    End Sub
    ''' <summary>
    ''' Builds the same file path as cmdYPApply_Click and deletes the file only after the user
    ''' confirms. LoadSymbols runs on any Yes, even when no file was found, so the list is refreshed
    ''' either way.
    ''' </summary>
    Private Sub cmdYPDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPDelete.Click
        Dim sSymName As String

        sSymName = gsSystemPath & "\Patterns\Symbols\" & cboYP.Text & ".sym"
        sMsg = "This command cannot be undone.  Delete the symbol " & cboYP.Text & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo) 'yesno

        If iResponse = MsgYes Then
            If System.IO.File.Exists(sSymName) = True Then Kill(sSymName)
            LoadSymbols()
        End If

    End Sub

    Private Sub cmdYPAlign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPAlign.Click

        AlignSymbols()

    End Sub
    Private Sub cmdYPScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPScale.Click

        ' Scales in the direction last chosen in optYPScale_Click.
        ScaleSymbols(iScaleDirection)

    End Sub
    Private Sub chkYP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkYP.CheckedChanged

        If bIsLoading = True Then Exit Sub
        ' This flag decides whether the two size boxes are kept equal by their TextChanged
        ' handlers.
        bScaleProportional = chkYP.Checked

    End Sub

    ''' <summary>
    ''' Both scale options share this handler, and the option's Tag becomes iScaleDirection.
    ''' </summary>
    Private Sub optYPScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optYPScale1.Click,
        optYPScale2.Click
        Dim iIndex As Integer

        iIndex = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        iScaleDirection = iIndex

    End Sub

    ''' <summary>
    ''' Adds 1 to the first size box. For example, "2.5" becomes "3.5".
    ''' </summary>
    Private Sub cmdYPUP0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPUp0.Click
        Static XLEN As Double

        XLEN = CDbl(txtYP0.Text) + 1
        txtYP0.Text = CStr(XLEN)

    End Sub

    Private Sub cmdYPDown0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPDown0.Click
        Static XLEN As Double

        XLEN = CDbl(txtYP0.Text) - 1
        txtYP0.Text = CStr(XLEN)

    End Sub

    Private Sub cmdYPUp1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPUp1.Click
        Static XLEN As Double

        XLEN = CDbl(txtYP1.Text) + 1
        txtYP1.Text = CStr(XLEN)

    End Sub

    Private Sub cmdYPDown1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYPDown1.Click
        Static XLEN As Double

        XLEN = CDbl(txtYP1.Text) - 1
        txtYP1.Text = CStr(XLEN)

    End Sub

    Private Sub txtYP0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYP0.TextChanged

        If bIsLoading = True Then Exit Sub


        ' When proportional scaling is on, the value typed in one size box is copied to the other,
        ' so both boxes hold the same value.
        If bScaleProportional = True Then
            txtYP1.Text = txtYP0.Text
        End If

    End Sub

    Private Sub txtYP1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYP1.TextChanged

        If bIsLoading = True Then Exit Sub

        If bScaleProportional = True Then
            txtYP0.Text = txtYP1.Text
        End If

    End Sub

    ''' <summary>
    ''' The filter is turned on only when SetSelectionFilter reports success. SelectAll and the
    ''' redraw run either way. The third argument is always passed as -1.
    ''' </summary>
    Private Sub cmdSFApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSFApply.Click

        bReturnVal = gActiveCAD.SetSelectionFilter(udtSelFilter.Kind, udtSelFilter.Layer, -1, udtSelFilter.Style, udtSelFilter.Width)
        If bReturnVal = True Then
            gActiveCAD.SetSelectionFilterActive(True)
        End If
        bReturnVal = gActiveCAD.SelectAll()

        gActiveCAD.RedrawTool()

    End Sub

    Private Sub cboSFObject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSFObject.SelectedIndexChanged

        ' Converts the list position into the kind code that SetSelectionFilter expects. The codes
        ' match the ones btnBFApply_Click uses for its checkboxes: position 1 gives 1 and position
        ' 2 gives 8. Any other position leaves the kind as it was.
        Select Case cboSFObject.SelectedIndex
            Case 0
                udtSelFilter.Kind = -1
            Case 1
                udtSelFilter.Kind = 1
            Case 2
                udtSelFilter.Kind = 8
            Case 3
                udtSelFilter.Kind = 3
            Case 4
                udtSelFilter.Kind = 102 'dimension
            Case 5
                udtSelFilter.Kind = 2
            Case 6
                udtSelFilter.Kind = 14
            Case 7
                udtSelFilter.Kind = 7 'symbol
        End Select

    End Sub

    ''' <summary>
    ''' Sets every udtSelFilter field back to -1, the value btnBFApply_Click passes for each
    ''' argument other than the kind. Color is set to Empty. The filter is turned off and the
    ''' selection is cleared.
    ''' </summary>
    Private Sub cmdSFReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSFReset.Click
        Dim bReturnVal As Boolean

        udtSelFilter.Width = -1
        udtSelFilter.Style = -1
        udtSelFilter.Color = System.Drawing.Color.Empty
        udtSelFilter.Layer = -1
        udtSelFilter.Kind = -1
        cboSFObject.Text = "All Objects"

        gActiveCAD.SetSelectionFilterActive(False)

        gActiveCAD.RedrawTool()
        bReturnVal = gActiveCAD.DeSelectAll()

    End Sub

    Private Sub cboSFStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSFStyle.SelectedIndexChanged
        Dim i As Integer

        If bIsLoading = True Then Exit Sub

        i = cboSFStyle.SelectedIndex
        ' The list position is mapped through LineStyleArray, so the filter holds the array's
        ' value for that position rather than the position itself.
        udtSelFilter.Style = LineStyleArray(i)

    End Sub

    ''' <summary>
    ''' All five width buttons share this handler. Only the button that becomes checked writes its
    ''' Tag as the width, so the event from the button being unchecked changes nothing.
    ''' </summary>
    Private Sub SFWidthButtons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbtnSFWidth0.CheckedChanged,
        chbtnSFWidth1.CheckedChanged, chbtnSFWidth2.CheckedChanged, chbtnSFWidth3.CheckedChanged, chbtnSFWidth4.CheckedChanged
        Dim cb As DevExpress.XtraEditors.CheckButton

        If bIsLoading = True Then Exit Sub

        cb = DirectCast(sender, DevExpress.XtraEditors.CheckButton)
        If cb IsNot Nothing AndAlso cb.Checked Then
            udtSelFilter.Width = CInt(cb.Tag)
        End If

    End Sub

    ''' <summary>
    ''' Each ticked box applies its own kind filter and then calls SelectAll, one box after another
    ''' in order. After all boxes are done, the filter is cleared and turned off, so later selection
    ''' is not limited by it.
    ''' </summary>
    Private Sub btnBFApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBFApply.Click

        If bIsLoading = True Then Exit Sub

        If chkBF0.Checked = True Then 'points
            bReturnVal = gActiveCAD.SetSelectionFilter(1, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If

        If chkBF1.Checked = True Then 'circles
            bReturnVal = gActiveCAD.SetSelectionFilter(8, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If

        If chkBF2.Checked = True Then 'lines
            bReturnVal = gActiveCAD.SetSelectionFilter(3, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If

        If chkBF3.Checked = True Then 'dimensions
            bReturnVal = gActiveCAD.SetSelectionFilter(102, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If

        If chkBF4.Checked = True Then 'symbols
            bReturnVal = gActiveCAD.SetSelectionFilter(7, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If

        If chkBF5.Checked = True Then 'text
            bReturnVal = gActiveCAD.SetSelectionFilter(2, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If

        gActiveCAD.RedrawTool()
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)

    End Sub

    ''' <summary>
    ''' Clears the selection first and then unticks every box. The boxes only hold choices for the
    ''' next apply, so unticking them selects nothing.
    ''' </summary>
    Private Sub btnBFReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBFReset.Click

        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()

        chkBF0.Checked = False 'points
        chkBF1.Checked = False 'circles
        chkBF2.Checked = False 'lines
        chkBF3.Checked = False 'dimensions
        chkBF4.Checked = False 'symbols
        chkBF5.Checked = False 'text

    End Sub

    Private Sub cboSTStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSTStyles.EditValueChanged

        If bIsLoading = True Then Exit Sub

        ' The name is stored before LoadPEStyleRecord runs, and the controls below are then filled
        ' from udtStyle. A width outside 0 to 4 leaves the width buttons as they were.
        udtStyle.Name = cboSTStyles.Text
        LoadPEStyleRecord()
        txtSTName.Text = udtStyle.Name
        cboStyleColor.Color = udtStyle.Color
        cboStyleLineType.SelectedIndex = GetLineStyle()

        Select Case udtStyle.Width

            Case 0
                ' Setting Checked raises the CheckedChanged event that btnSTWidth0_CheckedChanged
                ' handles, and that handler writes the button's Tag back to udtStyle.Width.
                btnSTWidth0.Checked = True

            Case 1
                btnSTWidth1.Checked = True

            Case 2
                btnSTWidth2.Checked = True

            Case 3
                btnSTWidth3.Checked = True

            Case 4
                btnSTWidth4.Checked = True
        End Select

    End Sub

    Private Sub cboStyleColor_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStyleColor.EditValueChanged

        If bIsLoading = True Then Exit Sub

        TempColor = CType(Me.cboStyleColor.EditValue, System.Drawing.Color)
        ' Any color whose RGB is 255,255,255 is refused, whatever its alpha. In that case the
        ' picker is set to black and this call leaves udtStyle.Color unchanged.
        If TempColor = System.Drawing.Color.White Or (TempColor.R = 255 And TempColor.G = 255 And TempColor.B = 255) Then
            CustomBox("Please choose a color other than white.", MsgBoxOk)
            TempColor = System.Drawing.Color.Black
            cboStyleColor.EditValue = System.Drawing.Color.Black
            Exit Sub
        End If

        udtStyle.Color = TempColor

    End Sub

    Private Sub cboStyleLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStyleLineType.SelectedIndexChanged
        Dim i As Integer

        If bIsLoading = True Then Exit Sub
        i = cboStyleLineType.SelectedIndex
        ' Uses the same LineStyleArray mapping as the filter style list, so the style stores the
        ' array's value for the chosen position.
        udtStyle.LineType = LineStyleArray(i)

    End Sub

    ''' <summary>
    ''' Works like SFWidthButtons_CheckedChanged, but writes to udtStyle instead of the selection
    ''' filter.
    ''' </summary>
    Private Sub btnSTWidth0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSTWidth0.CheckedChanged,
        btnSTWidth1.CheckedChanged, btnSTWidth2.CheckedChanged, btnSTWidth3.CheckedChanged, btnSTWidth4.CheckedChanged
        Dim cb As DevExpress.XtraEditors.CheckButton

        If bIsLoading = True Then Exit Sub

        cb = DirectCast(sender, DevExpress.XtraEditors.CheckButton)
        If cb IsNot Nothing AndAlso cb.Checked Then
            udtStyle.Width = CInt(cb.Tag)
        End If

    End Sub

    Private Sub btnSTApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSTApply.Click

        ' A box that is empty or holds only spaces is refused. The name is trimmed after this check.
        If Trim(txtSTName.Text) = "" Then
            sMsg = "Please enter or select a style name."
            TimedDialog(sMsg, 2000)
            Exit Sub
        End If

        udtStyle.Name = Trim(txtSTName.Text)
        ' An existing record is updated without reloading the lists or showing a message. A new
        ' record is saved, and both style lists are reloaded so the new name appears in them.
        If CheckForPEStyleRecord() = True Then
            UpdatePEStyleRecord()
        Else
            SavePEStyleRecord()
            LoadPEStylesListBox()
            LoadStatusBarSylesListBox()
            sMsg = "User style has been saved."
            TimedDialog(sMsg, 2000)
        End If

    End Sub

    Private Sub btnSTDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSTDelete.Click

        ' Deletes the style by udtStyle.Name, which was set when the style was last loaded or
        ' applied. Text typed into txtSTName but not yet applied does not change which style is
        ' deleted.
        sMsg = "This command CANNOT be undone. Delete style: " & udtStyle.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            DeletePEStyleRecord()
        End If

    End Sub

End Class
