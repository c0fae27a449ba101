''' <summary>
''' The floating window of the measuring tools (distance, angle, X/Y), the decimal chart and the
''' unalign step. The CAD events write their results into its labels.
''' </summary>
Friend Class frmDockerMS

    Private Sub frmDockerMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            gbShowDocker = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.TopMost = True
            ' This uses the same rule as frmDocker. For example, on a display 1920 wide, a saved X
            ' of 1800 is greater than 1720, so the panel goes to 500,500.
            If (udtGlobal.formDockerPt.X = 0 And udtGlobal.formDockerPt.Y = 0) Or udtGlobal.formDockerPt.X > udtDisplay.Width - 200 Then
                Me.Location = New Point(500, 500)
            Else
                Me.Location = udtGlobal.formDockerPt
            End If
            ' The chart is built only for tool 2050. Other measuring tools leave lblDC as
            ' designed.
            If glCurrUserTool = 2050 Then FillDecimalChart()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sixteenths of an inch with their decimal and centimetre values, one a line.
    ''' </summary>
    Private Sub FillDecimalChart()
        Dim sChart As String = String.Empty
        For i As Integer = 1 To 16
            Dim iNum As Integer = i, iDen As Integer = 16
            ' The fraction is reduced by halving both parts while the numerator is even. For
            ' example, 12/16 becomes 6/8 and then 3/4, and 16/16 becomes 1/1, shown as "1".
            Do While iNum Mod 2 = 0 And iDen > 1
                iNum \= 2 : iDen \= 2
            Loop
            Dim sFraction As String = If(iDen = 1, iNum.ToString, iNum & "/" & iDen)
            ' For example, i = 8 gives "1/2 in = 0.5000 = 1.27 cm".
            sChart &= sFraction & " in" & vbTab & "= " & Format(i / 16, "0.0000") & vbTab & "= " & Format(i / 16 * 2.54, "0.00") & " cm" & vbCrLf
        Next
        lblDC.Text = sChart
    End Sub

    Private Sub frmDockerMS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CADMouseEvents.CloseDocker()
    End Sub

    Private Sub frmDockerMS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Unlike frmDocker, Escape here keeps the current selection.
        If e.KeyData = Keys.Escape Then
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SelectionTool()
            lblCmd.Text = String.Empty
            CADMouseEvents.CloseDocker()
            Me.Dispose()
        ElseIf e.KeyData = Keys.Enter And fraUA.Visible Then
            UnAlignEvent()
        End If
    End Sub

    Private Sub cmdUAApply_Click(sender As Object, e As EventArgs) Handles cmdUAApply.Click
        UnAlignEvent()
    End Sub

End Class
