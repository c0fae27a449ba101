Imports DevExpress.XtraEditors

''' <summary>
''' The floating tool window of the drawing, transform and design tools. ShowDocker shows one frame
''' at a time; each frame's Apply button hands its boxes to the matching modDockerEvents routine.
''' </summary>
Friend Class frmDocker

    ''' <summary>
    ''' True only while frmDocker_Load runs, so that cmdSEButtons ignores any click raised while the
    ''' frames are being filled. The Finally block clears it even after an error.
    ''' </summary>
    Private bIsLoading As Boolean

    Private Sub frmDocker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bIsLoading = True
        Try
            gbShowDocker = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.TopMost = True
            ' The same placement rule as frmDockerOB: no saved point, or one too far right, gives 500,500.
            If (udtGlobal.formDockerPt.X = 0 And udtGlobal.formDockerPt.Y = 0) Or udtGlobal.formDockerPt.X > udtDisplay.Width - 200 Then
                Me.Location = New Point(500, 500)
            Else
                Me.Location = udtGlobal.formDockerPt
            End If

            ' Only these four tools get boxes filled in advance. Every other tool opens with its
            ' frame's boxes as they already are.
            Select Case glCurrUserTool
                Case 2160 'Offset
                    ' A previous offset of zero leaves the box untouched, so it is not filled with
                    ' 0.
                    If gdPrevOffsetDist <> 0 Then txtOF.Text = gdPrevOffsetDist.ToString
                Case 2218 'Specification
                    txtSK.Text = gdDimLength.ToString
                    ' DimTextHeight is stored in drawing units and multiplied by dUnits for
                    ' display, the reverse of the division in cmdGRApply_Click. For example, 0.25
                    ' × 2.54 gives 0.635 before RoundNum.
                    If udtText.DimTextHeight <> 0 Then txtSKTextHeight.Text = RoundNum(udtText.DimTextHeight * udtGlobal.dUnits).ToString
                Case 1048 'Change text
                    LoadTextLists(cboTEChangeFont, cboTEChangeHeight)
                    ' White means "keep each text's colour" to TextChangeEvent.
                    cboTEColorEdit.Color = Color.White
                Case 1062 'Fill symbol
                    ' The fill colour starts at the current object colour.
                    cboFIColorEdit.Color = udtObj.Color
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Errors are logged without a dialog, and Load still completes, so the panel opens
            ' with whatever was filled before the failure.
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmDocker_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by any means, including the title bar, goes through CloseDocker.
        CADMouseEvents.CloseDocker()
    End Sub

    Private Sub frmDocker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape clears the command and aborts the tool, then deselects and redraws before
        ' returning to the selection tool. CloseDocker runs before the form disposes itself.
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

    ''' <summary>
    ''' Enter applies the visible frame: the selection frame finishes the selection, any other frame
    ''' presses its first Apply button.
    ''' </summary>
    Private Sub frmDocker_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        ' The selection frame is checked first, so its own Apply button is never found by the scan
        ' below.
        If fraSE.Visible = True Then
            SelectionEvent()
            Exit Sub
        End If
        ' The first visible top-level control that holds a SimpleButton named "…Apply" wins, in
        ' Controls order. If none is found, Enter does nothing and e.Handled stays False.
        For Each fra As Control In Me.Controls
            If fra.Visible Then
                For Each ctl As Control In fra.Controls
                    ' Only direct children are searched. Preset buttons such as cmdRA0 do not end
                    ' in "Apply", so Enter never presses them.
                    If TypeOf ctl Is SimpleButton AndAlso ctl.Name.EndsWith("Apply") Then
                        CType(ctl, SimpleButton).PerformClick()
                        e.Handled = True
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' The index of the checked option of a frame's direction group, or -1 when none is checked.
    ''' </summary>
    Private Function GetDirection(ByVal ParamArray optDirections() As CheckEdit) As Integer
        ' The option order given by the caller defines the index. For example, with optFD2
        ' checked, FoldOutEvent receives 2. With nothing checked, -1 is passed on to the event as
        ' it is.
        For i As Integer = 0 To optDirections.Length - 1
            If optDirections(i).Checked Then Return i
        Next
        Return -1
    End Function

    Private Sub cmdCOApply_Click(sender As Object, e As EventArgs) Handles cmdCOApply.Click
        CopyObjectsEvent()
    End Sub

    Private Sub cmdDTApply_Click(sender As Object, e As EventArgs) Handles cmdDTApply.Click
        DartTransferEvent(GetDirection(optDT0, optDT1))
    End Sub

    Private Sub cmdFDApply_Click(sender As Object, e As EventArgs) Handles cmdFDApply.Click
        FoldOutEvent(GetDirection(optFD0, optFD1, optFD2, optFD3))
    End Sub

    Private Sub cmdFIApply_Click(sender As Object, e As EventArgs) Handles cmdFIApply.Click
        FillSymbol(cboFIColorEdit.Color)
        ' Fill closes the panel straight away, unlike most other Apply buttons, which leave it
        ' open for another use.
        CADMouseEvents.CloseDocker()
    End Sub

    Private Sub cmdGRApply_Click(sender As Object, e As EventArgs) Handles cmdGRApply.Click
        Try
            ' This only checks that the four boxes are not empty. Non-numeric text fails in CDbl
            ' or CInt below and is reported by the Catch block.
            If txtGR0.Text = vbNullString Or txtGR1.Text = vbNullString Or txtGR2.Text = vbNullString Or txtGR3.Text = vbNullString Then
                CustomBox("Please enter the cell size and the number of rows and columns.", MsgBoxOk)
                Exit Sub
            End If
            ' Both sizes are divided by dUnits, so a typed 5.08 with dUnits 2.54 reaches GridEvent
            ' as 2. The counts go through CInt, which rounds half to even, so "2.5" becomes 2.
            GridEvent(CDbl(txtGR0.Text) / udtGlobal.dUnits, CDbl(txtGR1.Text) / udtGlobal.dUnits, CInt(txtGR2.Text), CInt(txtGR3.Text))
            ' The panel closes only when GridEvent returns without throwing.
            CADMouseEvents.CloseDocker()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub cmdLP0Apply_Click(sender As Object, e As EventArgs) Handles cmdLP0Apply.Click
        LocatePointsEvent(enumLocatePointType.singlePoint)
    End Sub

    Private Sub cmdLP1Apply_Click(sender As Object, e As EventArgs) Handles cmdLP1Apply.Click
        LocatePointsEvent(enumLocatePointType.multiplePoint)
    End Sub

    Private Sub cmdMDApply_Click(sender As Object, e As EventArgs) Handles cmdMDApply.Click
        MoveDartPointEvent()
    End Sub

    Private Sub cmdMTApply_Click(sender As Object, e As EventArgs) Handles cmdMTApply.Click
        MitreEvent()
    End Sub

    Private Sub cmdOFApply_Click(sender As Object, e As EventArgs) Handles cmdOFApply.Click
        OffsetEvent()
    End Sub

    Private Sub cmdRAApply_Click(sender As Object, e As EventArgs) Handles cmdRAApply.Click
        ' -1 is passed in place of a preset step. Unlike the preset buttons, this handler keeps
        ' the angle typed into txtRA.
        RotateByAngleEvent(-1)
    End Sub

    ''' <summary>
    ''' The preset buttons carry their step (0 = 45 degrees … 6 = 315 degrees) in Tag.
    ''' </summary>
    Private Sub cmdRAPresets(sender As Object, e As EventArgs) Handles cmdRA0.Click, cmdRA1.Click, cmdRA2.Click, cmdRA3.Click, cmdRA4.Click, cmdRA5.Click, cmdRA6.Click
        ' The typed angle is cleared first, so the step from Tag is the only angle handed over.
        txtRA.Text = String.Empty
        ' For example, Tag 2 is step 2, which is 135 degrees on the 45-degree scale.
        RotateByAngleEvent(CInt(CType(sender, SimpleButton).Tag))
    End Sub

    Private Sub cmdRCApply_Click(sender As Object, e As EventArgs) Handles cmdRCApply.Click
        RadialCopyEvent()
    End Sub

    Private Sub cmdRNApply_Click(sender As Object, e As EventArgs) Handles cmdRNApply.Click
        RoundingEvent()
    End Sub

    Private Sub cmdRUApply_Click(sender As Object, e As EventArgs) Handles cmdRUApply.Click
        RotateByUnitsEvent(GetDirection(optRU0, optRU1))
    End Sub

    Private Sub cmdSEButtons(sender As Object, e As EventArgs) Handles cmdSE0.Click, cmdSE1.Click, cmdSE2.Click, cmdSE3.Click
        If bIsLoading Then Exit Sub
        ' Tags 0 to 3 pick select all, crossing window, window and adjoining selection.
        Select Case CInt(CType(sender, SimpleButton).Tag)
            Case 0 : gActiveCAD.SelectAll()
            Case 1 : gActiveCAD.SelectCrossingTool()
            Case 2 : gActiveCAD.SelectWindowTool()
            Case 3 : gActiveCAD.SelectAdjoiningTool()
        End Select
        ' The flag is set after any of the four buttons, even one whose Tag is outside 0 to 3.
        gbDockerSelect = True
    End Sub

    Private Sub cmdSEApply_Click(sender As Object, e As EventArgs) Handles cmdSEApply.Click
        SelectionEvent()
    End Sub

    Private Sub cmdSGApply_Click(sender As Object, e As EventArgs) Handles cmdSGApply.Click
        SegmentEvent()
    End Sub

    Private Sub cmdSKApply_Click(sender As Object, e As EventArgs) Handles cmdSKApply.Click
        SpecEvent()
    End Sub

    Private Sub cmdSLApply_Click(sender As Object, e As EventArgs) Handles cmdSLApply.Click
        ' Objects that do not qualify are deselected first, so SeamAllowanceEvent works only on
        ' what stays selected. The mitre tick box decides the corner handling passed in.
        DeselectInvalidObjects()
        SeamAllowanceEvent(chkSLMitre.Checked)
    End Sub

    Private Sub cmdSQApply_Click(sender As Object, e As EventArgs) Handles cmdSQApply.Click
        ' This frame always passes 0.
        SquareLineEvent(0)
    End Sub

    Private Sub cmdSSApply_Click(sender As Object, e As EventArgs) Handles cmdSSApply.Click
        SlashSpreadEvent(GetDirection(optSS0, optSS1, optSS2, optSS3))
    End Sub

    Private Sub cmdSVApply_Click(sender As Object, e As EventArgs) Handles cmdSVApply.Click
        SlashPivotEvent(GetDirection(optSV0, optSV1))
    End Sub

    ''' <summary>
    ''' Shrink carries 1 and Grow 2 in Tag, as ScaleEvent takes them.
    ''' </summary>
    Private Sub cmdSZButtons(sender As Object, e As EventArgs) Handles cmdSZ1.Click, cmdSZ2.Click
        ' Only 1 or 2 reaches ScaleEvent from these two buttons.
        ScaleEvent(CInt(CType(sender, SimpleButton).Tag))
    End Sub

    Private Sub cmdTEApply_Click(sender As Object, e As EventArgs) Handles cmdTEApply.Click
        TextChangeEvent()
    End Sub

End Class
