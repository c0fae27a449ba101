''' <summary>
''' The shirts screen: style lists, option pages and the three drawings (CAD1 the patterns, CAD2/CAD3 the
''' front and back sketches). ShowForm binds its controls into the shared globals
''' (LoadShirtControlArrays) before showing it; the toolbar buttons run GarmentToolbars by their tags.
''' </summary>
Public Class frmShirts

    ''' <summary>
    ''' Binds this screen's option buttons and toggle boxes (the True), then sets giComponentFlag to
    ''' Torso so it starts at its torso pieces, loads the style list and drafts. Any exception goes
    ''' to GeneralError, not to the caller.
    ''' </summary>
    Private Sub frmShirts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmSlopers.LoadGarmentScreen(Me, True, modEnumerations.Components.Torso)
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

    ''' <summary>
    ''' Only the neck and armhole spinners are wired here. ShapeSpinnerChanged picks the udtSetting
    ''' field by the spinner's Name and drafts again only when the value differs from it. Its
    ''' bApplying flag stops the spinners that the redraft refills from applying their values again.
    ''' </summary>
    Private Sub ShapeSpinners_ValueChanged(sender As Object, e As EventArgs) _
        Handles seBNeckUpDown.ValueChanged, seBNeckLeftRight.ValueChanged, _
        seFNeckUpDown.ValueChanged, seFNeckLeftRight.ValueChanged, _
        seBArmUpDown.ValueChanged, seBArmLeftRight.ValueChanged, _
        seFArmUpDown.ValueChanged, seFArmLeftRight.ValueChanged

        ' Because the field is picked by Name, a renamed spinner matches no case and stores
        ' nothing.
        frmSlopers.ShapeSpinnerChanged(DirectCast(sender, DevExpress.XtraEditors.SpinEdit))
    End Sub

    Private Sub ResetButtons_Click(sender As Object, e As EventArgs) _
        Handles btnFNeckReset.Click, btnBNeckReset.Click, btnFArmReset.Click, btnBArmReset.Click

        ' The part is cut from the button's name by dropping "btn" and "Reset": for
        ' "btnFNeckReset", Substring(3, 13 - 8) gives "FNeck". Then seFNeckUpDown and
        ' seFNeckLeftRight are looked up on this form. The back neck button also gets the front
        ' neck defaults. Setting each Value fires ShapeSpinners_ValueChanged, which does the
        ' redraft.
        frmSlopers.ResetShapeSpinners(Me, DirectCast(sender, Control).Name)
    End Sub

    ''' <summary>
    ''' SettingComboChanged picks the setting by each combo's Tag, not by its name, so a combo
    ''' without a matching Tag stores nothing.
    ''' </summary>
    Private Sub SettingCombos_EditValueChanged(sender As Object, e As EventArgs) _
        Handles cmbRuffleWidth.EditValueChanged, cmbPleatWidth.EditValueChanged, _
        cmbFHemDepth.EditValueChanged, cmbFNeckDepth.EditValueChanged, _
        cmbBNeckDepth.EditValueChanged, cmbNeckPoint.EditValueChanged, _
        cmbNeckWidth.EditValueChanged, cmbNeckSplit.EditValueChanged, _
        cmbCasingWidth.EditValueChanged, cmbFTorsoDartPosition.EditValueChanged, _
        cmbBTorsoDartPosition.EditValueChanged, cmbButton.EditValueChanged, _
        cmbShoulderDartPos.EditValueChanged, cmbBShoulderDartLen.EditValueChanged, _
        cmbFLDartLength.EditValueChanged, cmbBLDartLength.EditValueChanged, _
        cmbFUDartLength.EditValueChanged, cmbBUDartLength.EditValueChanged, _
        cmbSideArmPoint.EditValueChanged, cmbTummyAdj.EditValueChanged, _
        cmbShoulderLength.EditValueChanged, cmbShoulderPoint.EditValueChanged, _
        cmbShoulderHeight.EditValueChanged, cmbArmhole.EditValueChanged, _
        cmbDartWidth.EditValueChanged, cmbFYokeDepth.EditValueChanged, _
        cmbBYokeDepth.EditValueChanged, cmbLPocketHeight.EditValueChanged, _
        cmbPktDepth.EditValueChanged, cmbPktOpen.EditValueChanged, _
        cmbPktBag.EditValueChanged, cmbSleeveHemCir.EditValueChanged, _
        cmbSleeveCuffWidth.EditValueChanged, cmbSleeveCuffLength.EditValueChanged, _
        cmbSleeveCapHeight.EditValueChanged, cmbSleeveLength.EditValueChanged, _
        cmbSleeveHemWidth.EditValueChanged, cmbSleeveFlare.EditValueChanged, _
        cmbSleeveElbowCir.EditValueChanged, cmbSleeveElbowDepth.EditValueChanged, _
        cmbSleevePleatWidth.EditValueChanged, cmbCollar.EditValueChanged, _
        cmbCollarBandWidth.EditValueChanged, cmbCollarBandHeight.EditValueChanged, _
        cmbCollarPoints.EditValueChanged, cmbCollarSpread.EditValueChanged, _
        cmbNotchWidth.EditValueChanged, cmbNotchDepth.EditValueChanged, _
        cmbNotchPoint.EditValueChanged, cmbLapelAngle.EditValueChanged, _
        cmbLapelWidth.EditValueChanged, cmbPeakDepth.EditValueChanged, _
        cmbNotchAngle.EditValueChanged, cmbCfExtension.EditValueChanged, _
        cmbCbExtension.EditValueChanged, cmbFlare.EditValueChanged, _
        cmbChestEase.EditValueChanged, cmbWaistEase.EditValueChanged, _
        cmbHipEase.EditValueChanged, cmbFacings.EditValueChanged, _
        cmbHem.EditValueChanged, cmbSeams.EditValueChanged, _
        cmbPocket1.EditValueChanged, cmbPocket2.EditValueChanged, cmbPocket3.EditValueChanged, cmbPocket4.EditValueChanged, _
        cmbPocket5.EditValueChanged, cmbPocket6.EditValueChanged, cmbPocket7.EditValueChanged, cmbPocket8.EditValueChanged, _
        cmbPktWidth1.EditValueChanged, cmbPktWidth2.EditValueChanged, cmbPktWidth3.EditValueChanged, cmbPktWidth4.EditValueChanged, _
        cmbPktWidth5.EditValueChanged, cmbPktWidth6.EditValueChanged, cmbPktWidth7.EditValueChanged, cmbPktWidth8.EditValueChanged, _
        cmbPktHeight1.EditValueChanged, cmbPktHeight2.EditValueChanged, cmbPktHeight3.EditValueChanged, cmbPktHeight4.EditValueChanged, _
        cmbPktHeight5.EditValueChanged, cmbPktHeight6.EditValueChanged, cmbPktHeight7.EditValueChanged, cmbPktHeight8.EditValueChanged

        ' The combo must have focus, and its text must parse as a number unless it is a pocket
        ' list; otherwise nothing is stored. The number is divided by udtGlobal.dUnits to store
        ' inches: with dUnits 2, a shown 3 stores 1.5. The exceptions are angles, which are stored
        ' as typed, and seams, which are converted from centimetres. True drafts the style again
        ' afterwards.
        frmSlopers.SettingComboChanged(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit), True)
    End Sub

End Class
