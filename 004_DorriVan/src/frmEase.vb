Imports System.Reflection

''' <summary>
''' The ease chart of the garment toolbars (tbEase): for chest, waist, hip and crotch, the body
''' measurement of the open chart, the ease of the current style and the finished garment size, in
''' the units chosen in the settings.
''' </summary>
Public Class frmEase

    ''' <summary>
    ''' Shown with ShowDialog on one instance, so the chart is filled each time it becomes visible.
    ''' </summary>
    Private Sub frmEase_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Dim dUnits As Double = If(udtGlobal.dUnits = 0, 1, udtGlobal.dUnits)
            lvwEase.Columns(1).Text = "Body (" & If(udtGlobal.iUnits = 1, "cm", "in") & ")"
            lvwEase.Items.Clear()
            AddRow("Chest", udtMeas.ChestCir, udtSetting.ChestEase, dUnits)
            AddRow("Waist", udtMeas.WaistCir, udtSetting.WaistEase, dUnits)
            AddRow("Hip", udtMeas.HipCir, udtSetting.HipEase, dUnits)
            AddRow("Crotch", udtMeas.CrotchLength, udtSetting.CrotchEase, dUnits)
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub AddRow(ByVal sName As String, ByVal dBody As Double, ByVal dEase As Double, ByVal dUnits As Double)
        Dim oItem As New ListViewItem(sName)
        oItem.SubItems.Add(RoundNum(dBody * dUnits).ToString)
        oItem.SubItems.Add(RoundNum(dEase * dUnits).ToString)
        oItem.SubItems.Add(RoundNum((dBody + dEase) * dUnits).ToString)
        lvwEase.Items.Add(oItem)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
