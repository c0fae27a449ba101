''' <summary>
''' A small calculator: the typed expression (+ - * / and brackets) is worked out on "=" or Enter,
''' and the result is kept in gdPasteLength like the measuring tools do.
''' </summary>
Friend Class frmCalc

    Private Sub frmCalc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        TopMost = True
        If udtGlobal.formDockerPt.X <> 0 Or udtGlobal.formDockerPt.Y <> 0 Then
            StartPosition = FormStartPosition.Manual
            Location = udtGlobal.formDockerPt
        End If
    End Sub

    Private Sub btnEquals_Click(sender As Object, e As EventArgs) Handles btnEquals.Click
        Try
            Dim dResult As Double = CDbl(New DataTable().Compute(txtCalc.Text, String.Empty))
            gdPasteLength = dResult
            lblResult.Text = dResult.ToString
        Catch ex As Exception
            lblResult.Text = "Error"
        End Try
    End Sub

    Private Sub txtCalc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCalc.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnEquals.PerformClick()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        CADMouseEvents.CloseDocker()
    End Sub

End Class
