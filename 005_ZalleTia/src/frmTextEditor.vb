''' <summary>
''' Text tool: the text typed here is placed at the point clicked (gdpP0) with the text settings in
''' udtText, which the program keeps in Settings.
''' </summary>
Public Class frmTextEditor
    Private Sub frmTextEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        ' The form reopens where it was last closed, because OK and Cancel both store Me.Location
        ' back into formTextPt before disposing.
        Me.Location = udtGlobal.formTextPt
        txtHeight.Text = udtText.TextHeight.ToString
        txtAngle.Text = udtText.TextAngle.ToString
        btnColor.BackColor = udtText.TextColor
    End Sub

    Private Sub btnColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnColor.Click
        ' The dialog is seeded with the current button colour, so cancelling it leaves the colour
        ' unchanged.
        CD1.Color = btnColor.BackColor
        If CD1.ShowDialog() = DialogResult.OK Then btnColor.BackColor = CD1.Color
    End Sub

    ''' <summary>
    ''' The angle is entered in degrees.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            If Trim(txtText.Text) = "" Then
                CustomBox("Please enter the text to place.", MsgBoxOk)
                Exit Sub
            End If
            ' Val reads only a leading number, so "12abc" gives 12 and non-numeric text gives 0.
            udtText.TextHeight = Val(txtHeight.Text)
            udtText.TextAngle = Val(txtAngle.Text)
            udtText.TextColor = btnColor.BackColor
            ' The layer, height and angle are set on the CAD before AddTextBP, so the new text
            ' takes them.
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
            ' udtText keeps degrees but the CAD takes radians, e.g. 90 becomes PI / 2.
            gActiveCAD.SetTextAngle(-1, DEG2RAD(udtText.TextAngle))
            AddTextBP(gdpP0, txtText.Text)
            gActiveCAD.RedrawTool()
            udtGlobal.formTextPt = Me.Location
            Me.Dispose()
        Catch ex As Exception
            ' After an error the form stays open and its position is not stored.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        udtGlobal.formTextPt = Me.Location
        Me.Dispose()
    End Sub
End Class
