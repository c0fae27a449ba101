''' <summary>
''' The tape measure: a length typed in the current units is shown in inches and centimetres. The
''' window keeps its place in udtGlobal.formTapeMeasPt.
''' </summary>
Friend Class frmTapeMeas

    Private Sub frmTapeMeas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        TopMost = True
        If udtGlobal.formTapeMeasPt.X <> 0 Or udtGlobal.formTapeMeasPt.Y <> 0 Then
            StartPosition = FormStartPosition.Manual
            Location = udtGlobal.formTapeMeasPt
        End If
        If gdPasteLength <> 0 Then txtValue.Text = gdPasteLength.ToString
    End Sub

    Private Sub txtValue_TextChanged(sender As Object, e As EventArgs) Handles txtValue.TextChanged
        Dim dValue As Double
        If Double.TryParse(txtValue.Text, dValue) = False Then
            lblInches.Text = String.Empty
            lblCentimetres.Text = String.Empty
            Exit Sub
        End If
        ' Units 1 is centimetres (dUnits 2.54); every other value is inches.
        Dim dInches As Double = If(udtGlobal.iUnits = 1, dValue / 2.54, dValue)
        lblInches.Text = Format(dInches, "0.000") & " in"
        lblCentimetres.Text = Format(dInches * 2.54, "0.00") & " cm"
    End Sub

    Private Sub frmTapeMeas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        udtGlobal.formTapeMeasPt = Location
        glCurrUserTool = 0
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
