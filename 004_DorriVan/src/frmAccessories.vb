''' <summary>
''' The accessories screen: style lists, option pages and the three drawings (CAD1 the patterns, CAD2/CAD3 the
''' front and back sketches). ShowForm binds its controls into the shared globals
''' (LoadAccessoriesControlArrays) before showing it; the toolbar buttons run GarmentToolbars by their tags.
''' </summary>
Public Class frmAccessories

    Private Sub frmAccessories_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmSlopers.LoadGarmentScreen(Me, False, modEnumerations.Components.Torso)
    End Sub

    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, _
        tbGuideSheet.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick, _
        tbFullScreen.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, _
        tbEase.ItemClick, tbDecimal.ItemClick, tbSloper.ItemClick

        ' Each tag is the button's name ("tbHome", "tbSave" ...), as GarmentToolbars expects.
        GarmentToolbars(e.Item.Tag)
    End Sub

    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        ' A-Z sorts the main style list; unticked it keeps the order the styles were loaded in.
        lstMainStyles.SortOrder = If(chkSort.Checked, SortOrder.Ascending, SortOrder.None)
    End Sub

    Private Sub SettingCombos_EditValueChanged(sender As Object, e As EventArgs) _
        Handles cmbLength.EditValueChanged, cmbWidth.EditValueChanged, cmbDepth.EditValueChanged, _
        cmbHeight.EditValueChanged, cmbDiameter.EditValueChanged, _
        cmbCircum.EditValueChanged, cmbOpenHeight.EditValueChanged, _
        cmbOpenWidth.EditValueChanged, cmbSeams.EditValueChanged, _
        cmbPocket1.EditValueChanged, cmbPocket5.EditValueChanged, cmbPktWidth1.EditValueChanged, cmbPktWidth5.EditValueChanged, _
        cmbPktHeight1.EditValueChanged, cmbPktHeight5.EditValueChanged

        frmSlopers.SettingComboChanged(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit), True)
    End Sub

End Class
