''' <summary>
''' Works out the percentage between a current and a wanted length and scales the selected objects
''' by it about the centre of the first one, as ScaleEvent does.
''' </summary>
Friend Class frmCalcScale

    Private dFactor As Double

    Private Sub frmCalcScale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        TopMost = True
        ' The last measured length is offered as the current one.
        If gdPasteLength <> 0 Then txtCurrent.Text = gdPasteLength.ToString
    End Sub

    Private Sub btnCalculate_Click(sender As Object, e As EventArgs) Handles btnCalculate.Click
        Try
            If txtCurrent.Text = vbNullString Or txtWanted.Text = vbNullString OrElse CDbl(txtCurrent.Text) = 0 Then
                CustomBox("Please enter the current and the new length.", MsgBoxOk)
                Exit Sub
            End If
            dFactor = CDbl(txtWanted.Text) / CDbl(txtCurrent.Text)
            lblPercent.Text = Format(dFactor * 100, "0.00") & " %"
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnScale_Click(sender As Object, e As EventArgs) Handles btnScale.Click
        Dim lObjectID As Long = -1
        Dim dpFactor As Point2d
        Try
            btnCalculate.PerformClick()
            If dFactor = 0 Or gActiveCAD.IsAnythingSelected = False Then Exit Sub
            dpFactor.X = dFactor
            dpFactor.Y = dFactor
            gActiveCAD.FirstSelected(lObjectID)
            gActiveCAD.ComputeCenter(lObjectID, gdpP0.X, gdpP0.Y)
            ScaleSelectedBP(gdpP0, dpFactor)
            gActiveCAD.RedrawTool()
            CADMouseEvents.CloseDocker()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        CADMouseEvents.CloseDocker()
    End Sub

End Class
