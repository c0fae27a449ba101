''' <summary>
''' The pants screen: style lists, option pages and the three drawings (CAD1 the patterns, CAD2/CAD3 the
''' front and back sketches). ShowForm binds its controls into the shared globals
''' (LoadPantsControlArrays) before showing it; the toolbar buttons run GarmentToolbars by their tags.
''' </summary>
Public Class frmPants

    ''' <summary>
    ''' The Load event is the only setup this form does for itself; the screen itself is built by
    ''' the shared frmSlopers.LoadGarmentScreen routine.
    ''' </summary>
    Private Sub frmPants_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form instance is passed, so the shared routine works on this screen's own controls
        ' rather than on those of another garment screen.
        frmSlopers.LoadGarmentScreen(Me, True, modEnumerations.Components.Skirt)
    End Sub

    ''' <summary>
    ''' One handler serves thirteen toolbar buttons. A new button has to be added to this Handles
    ''' list and given a Tag that GarmentToolbars recognises, or its click goes nowhere.
    ''' </summary>
    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, _
        tbGuideSheet.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick, _
        tbFullScreen.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, _
        tbEase.ItemClick, tbDecimal.ItemClick, tbSloper.ItemClick

        ' Each tag is the button's name ("tbHome", "tbSave" ...), as GarmentToolbars expects.
        GarmentToolbars(e.Item.Tag)
    End Sub

    ''' <summary>
    ''' Only ItemClick is handled, so changing chkSort.Checked from code leaves the list order
    ''' unchanged until the next click.
    ''' </summary>
    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        ' A-Z sorts the main style list; unticked it keeps the order the styles were loaded in.
        lstMainStyles.SortOrder = If(chkSort.Checked, SortOrder.Ascending, SortOrder.None)
    End Sub

    ''' <summary>
    ''' The front and back sketches each have an up/down and a left/right spinner, and all four
    ''' share this handler.
    ''' </summary>
    Private Sub ShapeSpinners_ValueChanged(sender As Object, e As EventArgs) _
        Handles seBPantUpDown.ValueChanged, seBPantLeftRight.ValueChanged, _
        seFPantUpDown.ValueChanged, seFPantLeftRight.ValueChanged

        ' The spinner itself is handed on, so the shared routine can tell from it which sketch and
        ' direction moved.
        frmSlopers.ShapeSpinnerChanged(DirectCast(sender, DevExpress.XtraEditors.SpinEdit))
    End Sub

    Private Sub ResetButtons_Click(sender As Object, e As EventArgs) _
        Handles btnFPantReset.Click, btnBPantReset.Click

        ' The routine receives the button's Name as a string, so renaming either reset button in
        ' the designer changes which spinners it resets.
        frmSlopers.ResetShapeSpinners(Me, DirectCast(sender, Control).Name)
    End Sub

    ''' <summary>
    ''' Every setting combo, including the eight pocket slots with their width and height combos,
    ''' funnels into one shared routine. A combo missing from this list keeps its choice on screen
    ''' but never reaches that routine.
    ''' </summary>
    Private Sub SettingCombos_EditValueChanged(sender As Object, e As EventArgs) _
        Handles cmbCrotchWidth.EditValueChanged, cmbFLDartLength.EditValueChanged, _
        cmbBLDartLength.EditValueChanged, cmbPleatWidth.EditValueChanged, _
        cmbLYokeDepth.EditValueChanged, cmbHipDepth.EditValueChanged, _
        cmbHipShape.EditValueChanged, cmbLPocketHeight.EditValueChanged, _
        cmbPktDepth.EditValueChanged, cmbPktOpen.EditValueChanged, _
        cmbPktBag.EditValueChanged, cmbFlare.EditValueChanged, _
        cmbFDartPosition.EditValueChanged, cmbBDartPosition.EditValueChanged, _
        cmbSsMove.EditValueChanged, cmbPantHemMove.EditValueChanged, _
        cmbCfDrop.EditValueChanged, cmbCbDrop.EditValueChanged, _
        cmbSsDrop.EditValueChanged, cmbFCrotchExt.EditValueChanged, _
        cmbBCrotchExt.EditValueChanged, cmbLowWaist.EditValueChanged, _
        cmbWaistband.EditValueChanged, cmbHemCir.EditValueChanged, _
        cmbKneeWidth.EditValueChanged, cmbKneeDepth.EditValueChanged, _
        cmbPanelWidth.EditValueChanged, cmbCuffWidth.EditValueChanged, _
        cmbFlounceWidth.EditValueChanged, cmbWaistEase.EditValueChanged, _
        cmbHipEase.EditValueChanged, cmbCrotchEase.EditValueChanged, _
        cmbFacings.EditValueChanged, cmbHem.EditValueChanged, cmbSeams.EditValueChanged, _
        cmbPocket1.EditValueChanged, cmbPocket2.EditValueChanged, cmbPocket3.EditValueChanged, cmbPocket4.EditValueChanged, _
        cmbPocket5.EditValueChanged, cmbPocket6.EditValueChanged, cmbPocket7.EditValueChanged, cmbPocket8.EditValueChanged, _
        cmbPktWidth1.EditValueChanged, cmbPktWidth2.EditValueChanged, cmbPktWidth3.EditValueChanged, cmbPktWidth4.EditValueChanged, _
        cmbPktWidth5.EditValueChanged, cmbPktWidth6.EditValueChanged, cmbPktWidth7.EditValueChanged, cmbPktWidth8.EditValueChanged, _
        cmbPktHeight1.EditValueChanged, cmbPktHeight2.EditValueChanged, cmbPktHeight3.EditValueChanged, cmbPktHeight4.EditValueChanged, _
        cmbPktHeight5.EditValueChanged, cmbPktHeight6.EditValueChanged, cmbPktHeight7.EditValueChanged, cmbPktHeight8.EditValueChanged

        ' The combo itself is passed so that the shared routine can read the new value and tell
        ' which setting changed.
        frmSlopers.SettingComboChanged(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit), True)
    End Sub

End Class
