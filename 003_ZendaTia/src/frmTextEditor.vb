''' <summary>
''' Text entry of the Text tool. With tool 2241 the text is added at the clicked point gdpP0; with
''' 1048 the one selected text (glEHandle0 at gdpP0) is replaced by the edited one. Font, height,
''' angle and colour become the text defaults in udtText.
''' </summary>
Friend Class frmTextEditor

    ''' <summary>
    ''' In edit mode the fields come from the selected text; otherwise they come from the udtText
    ''' defaults. Heights are shown in the current units by multiplying by dUnits, and btnOK_Click
    ''' divides that back out.
    ''' </summary>
    Private Sub frmTextEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            TopMost = True
            ' A saved point of (0,0) counts as none saved, so the window keeps its designer start
            ' position.
            If udtGlobal.formTextPt.X <> 0 Or udtGlobal.formTextPt.Y <> 0 Then
                StartPosition = FormStartPosition.Manual
                Location = udtGlobal.formTextPt
            End If
            LoadTextLists(cboFont, cboHeight)
            If glCurrUserTool = 1048 And glEHandle0 <> 0 Then
                txtText.Text = gActiveCAD.GetTextString(glEHandle0)
                cboFont.Text = gActiveCAD.GetTextFont(glEHandle0)
                ' For example, a stored height of 0.25 with dUnits 10 is shown as 2.5 before
                ' RoundNum is applied.
                cboHeight.Text = RoundNum(gActiveCAD.GetTextHeight(glEHandle0) * udtGlobal.dUnits).ToString
                txtAngle.Text = Math.Round(gActiveCAD.ToDegrees(gActiveCAD.GetTextAngle(glEHandle0)), 2).ToString
            Else
                cboFont.Text = udtText.FontName
                cboHeight.Text = RoundNum(udtText.TextHeight * udtGlobal.dUnits).ToString
                txtAngle.Text = Math.Round(gActiveCAD.ToDegrees(udtText.TextAngle), 2).ToString
            End If
            ' An unassigned TextColor is Color.Empty, so black is offered instead.
            cboColorEdit.Color = If(udtText.TextColor.IsEmpty, Color.Black, udtText.TextColor)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim lEntity As Long
        Try
            ' Empty text leaves the editor open and the drawing unchanged.
            If txtText.Text = vbNullString Then
                CustomBox("Please enter the text.", MsgBoxOk)
                Exit Sub
            End If
            If cboFont.Text <> vbNullString Then udtText.FontName = cboFont.Text
            ' A non-numeric height or angle keeps the previous default; 2.5 typed with dUnits 10
            ' stores 0.25.
            If IsNumeric(cboHeight.Text) Then udtText.TextHeight = CDbl(cboHeight.Text) / udtGlobal.dUnits
            If IsNumeric(txtAngle.Text) Then udtText.TextAngle = gActiveCAD.ToRadians(CDbl(txtAngle.Text))
            udtText.TextColor = cboColorEdit.Color

            ' An edited text is replaced by a new one at its base point.
            If glCurrUserTool = 1048 And glEHandle0 <> 0 Then gActiveCAD.SetErased(glEHandle0, True)
            AddTextBP(gdpP0, txtText.Text)
            ' When Last yields an entity in lEntity, it gets the chosen font, height, angle and
            ' layer 15 and is drawn; otherwise the text keeps what AddTextBP gave it.
            If gActiveCAD.Last(lEntity) Then
                gActiveCAD.SetTextFont(lEntity, udtText.FontName)
                gActiveCAD.SetTextHeight(lEntity, udtText.TextHeight)
                gActiveCAD.SetTextAngle(lEntity, udtText.TextAngle)
                gActiveCAD.SetLayer(lEntity, 15)
                gActiveCAD.Draw(lEntity)
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gbDrawingHasChanged = True
            Settings.UpdateSettings()
            CloseEditor()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CloseEditor()
    End Sub

    ''' <summary>
    ''' OK and Cancel both end here. The position is saved before Dispose so Load can restore it,
    ''' and zeroing glEHandle0 means the next Load fills from the defaults unless a handle is set
    ''' again.
    ''' </summary>
    Private Sub CloseEditor()
        udtGlobal.formTextPt = Location
        glClickCount = 0
        glEHandle0 = 0
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = 0
        gActiveCAD.AbortTool()
        frmPatterns.lblCmd.Text = String.Empty
        Me.Dispose()
    End Sub

End Class
