''' <summary>
''' The jackets screen: style lists, option pages and the three drawings (CAD1 the patterns, CAD2/CAD3 the
''' front and back sketches). ShowForm binds its controls into the shared globals
''' (LoadJacketControlArrays) before showing it; the toolbar buttons run GarmentToolbars by their tags.
''' </summary>
Public Class frmJackets

    ''' <summary>
    ''' Setup is handed to the shared garment-screen routine on frmSlopers, which receives this
    ''' form, True and the Torso component. frmJumpsuits makes the same call with the same
    ''' arguments, so any change to that routine affects both screens.
    ''' </summary>
    Private Sub frmJackets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmSlopers.LoadGarmentScreen(Me, True, modEnumerations.Components.Torso)
    End Sub

    ''' <summary>
    ''' One handler serves all thirteen toolbar buttons. A new button needs an entry in this Handles
    ''' list and a Tag that GarmentToolbars recognises. Without the Handles entry, its click never
    ''' reaches GarmentToolbars.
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
    ''' The sort choice lives only in the list's SortOrder property. Nothing else on this form
    ''' records it, and ticking the box has no effect on any other list.
    ''' </summary>
    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        ' A-Z sorts the main style list; unticked it keeps the order the styles were loaded in.
        lstMainStyles.SortOrder = If(chkSort.Checked, SortOrder.Ascending, SortOrder.None)
    End Sub

    ''' <summary>
    ''' All eight neck and armhole spinners share this handler: an up-down and a left-right spinner
    ''' for each of back and front.
    ''' </summary>
    Private Sub ShapeSpinners_ValueChanged(sender As Object, e As EventArgs) _
        Handles seBNeckUpDown.ValueChanged, seBNeckLeftRight.ValueChanged, _
        seFNeckUpDown.ValueChanged, seFNeckLeftRight.ValueChanged, _
        seBArmUpDown.ValueChanged, seBArmLeftRight.ValueChanged, _
        seFArmUpDown.ValueChanged, seFArmLeftRight.ValueChanged

        ' The spinner itself is passed so the shared routine can tell which one changed.
        ' DirectCast throws InvalidCastException if a control that is not a SpinEdit is ever added
        ' to the Handles list.
        frmSlopers.ShapeSpinnerChanged(DirectCast(sender, DevExpress.XtraEditors.SpinEdit))
    End Sub

    ''' <summary>
    ''' Four reset buttons share this handler: front neck, back neck, front armhole and back
    ''' armhole.
    ''' </summary>
    Private Sub ResetButtons_Click(sender As Object, e As EventArgs) _
        Handles btnFNeckReset.Click, btnBNeckReset.Click, btnFArmReset.Click, btnBArmReset.Click

        ' Only the button's Name string goes with this form, and the shared routine picks the
        ' spinners to reset from it. Renaming a reset button in the designer therefore changes the
        ' string that routine receives.
        frmSlopers.ResetShapeSpinners(Me, DirectCast(sender, Control).Name)
    End Sub

    ''' <summary>
    ''' Every option combo on the pages goes through this one handler, including the numbered
    ''' pocket, pocket-width and pocket-height combos 1 to 8. A combo left out of this list still
    ''' changes on screen, but its new value never reaches SettingComboChanged.
    ''' </summary>
    Private Sub SettingCombos_EditValueChanged(sender As Object, e As EventArgs) _
        Handles cmbRaiseWaist.EditValueChanged, cmbCasingWidth.EditValueChanged, _
        cmbFHemDepth.EditValueChanged, cmbPleatWidth.EditValueChanged, _
        cmbRuffleWidth.EditValueChanged, cmbFNeckDepth.EditValueChanged, _
        cmbBNeckDepth.EditValueChanged, cmbNeckPoint.EditValueChanged, _
        cmbNeckWidth.EditValueChanged, cmbNeckSplit.EditValueChanged, _
        cmbButton.EditValueChanged, cmbShoulderDartPos.EditValueChanged, _
        cmbBShoulderDartLen.EditValueChanged, cmbFLDartLength.EditValueChanged, _
        cmbBLDartLength.EditValueChanged, cmbFUDartLength.EditValueChanged, _
        cmbBUDartLength.EditValueChanged, cmbSideArmPoint.EditValueChanged, _
        cmbTummyAdj.EditValueChanged, cmbFTorsoDartPosition.EditValueChanged, _
        cmbBTorsoDartPosition.EditValueChanged, cmbShoulderLength.EditValueChanged, _
        cmbShoulderPoint.EditValueChanged, cmbArmhole.EditValueChanged, _
        cmbShoulderHeight.EditValueChanged, cmbDartWidth.EditValueChanged, _
        cmbFYokeDepth.EditValueChanged, cmbBYokeDepth.EditValueChanged, _
        cmbLPocketHeight.EditValueChanged, cmbPktDepth.EditValueChanged, _
        cmbPktOpen.EditValueChanged, cmbPktBag.EditValueChanged, _
        cmbSleeveHemCir.EditValueChanged, cmbSleeveCuffWidth.EditValueChanged, _
        cmbSleeveCuffLength.EditValueChanged, cmbSleeveCapHeight.EditValueChanged, _
        cmbSleeveLength.EditValueChanged, cmbSleeveHemWidth.EditValueChanged, _
        cmbSleeveFlare.EditValueChanged, cmbSleeveElbowCir.EditValueChanged, _
        cmbSleeveElbowDepth.EditValueChanged, cmbSleevePleatWidth.EditValueChanged, _
        cmbCollar.EditValueChanged, cmbCollarBandWidth.EditValueChanged, _
        cmbCollarBandHeight.EditValueChanged, cmbCollarPoints.EditValueChanged, _
        cmbCollarSpread.EditValueChanged, cmbNotchWidth.EditValueChanged, _
        cmbNotchDepth.EditValueChanged, cmbNotchPoint.EditValueChanged, _
        cmbLapelAngle.EditValueChanged, cmbLapelWidth.EditValueChanged, _
        cmbPeakDepth.EditValueChanged, cmbNotchAngle.EditValueChanged, _
        cmbCfExtension.EditValueChanged, cmbCbExtension.EditValueChanged, _
        cmbFlare.EditValueChanged, cmbKickPleat.EditValueChanged, _
        cmbBeltWidth.EditValueChanged, cmbChestEase.EditValueChanged, _
        cmbWaistEase.EditValueChanged, cmbHipEase.EditValueChanged, _
        cmbFacings.EditValueChanged, cmbHem.EditValueChanged, cmbSeams.EditValueChanged, _
        cmbPocket1.EditValueChanged, cmbPocket2.EditValueChanged, cmbPocket3.EditValueChanged, cmbPocket4.EditValueChanged, _
        cmbPocket5.EditValueChanged, cmbPocket6.EditValueChanged, cmbPocket7.EditValueChanged, cmbPocket8.EditValueChanged, _
        cmbPktWidth1.EditValueChanged, cmbPktWidth2.EditValueChanged, cmbPktWidth3.EditValueChanged, cmbPktWidth4.EditValueChanged, _
        cmbPktWidth5.EditValueChanged, cmbPktWidth6.EditValueChanged, cmbPktWidth7.EditValueChanged, cmbPktWidth8.EditValueChanged, _
        cmbPktHeight1.EditValueChanged, cmbPktHeight2.EditValueChanged, cmbPktHeight3.EditValueChanged, cmbPktHeight4.EditValueChanged, _
        cmbPktHeight5.EditValueChanged, cmbPktHeight6.EditValueChanged, cmbPktHeight7.EditValueChanged, cmbPktHeight8.EditValueChanged

        ' The combo is passed with True, the same flag frmJumpsuits uses. DirectCast throws if a
        ' control that is not a ComboBoxEdit is added to the Handles list.
        frmSlopers.SettingComboChanged(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit), True)
    End Sub

End Class
