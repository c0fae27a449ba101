Imports System.Reflection

''' <summary>
''' The fit and design defaults screen: ease, neck, shoulder, dart, crotch, sleeve and pant defaults,
''' the shaping spinners (udtDefault), notes and the defaults summary. Done returns to the screen that
''' opened it (GarmentToolbars "tbDefaults" stores it in gsPrevFormLoadedFlag).
''' </summary>
Public Class frmDefaults

    Private Sub frmDefaults_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadDefaultsControlArrays()
            SetFormControls(Me)
            ' The lists of the garment type, set to its settings.
            LoadGarmentControls()
            ' The defaults summary (DefaultsSummaries) in rtfDefaults.
            DisplaySummaries(2)
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        Try
            ' UnloadPrevFormLoaded does not list this screen, so it disposes itself before the
            ' screen that opened it is shown again.
            gsFormFlag = gsPrevFormLoadedFlag
            gsPrevFormLoadedFlag = "frmDefaults"
            Me.Dispose()
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnReset_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReset.ItemClick
        ' CustomBox style 2 returns 2 for Yes.
        If CustomBox("Reset all defaults to the factory settings?", MsgBoxYesNo) = MsgYes Then
            ResetDefaults()
        End If
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' LoadDefaultsControlArrays pointed ctrlPrintLink at this screen's defaults link.
        PrintRTFDocument(True, ctrlPrintLink)
    End Sub

    ''' <summary>
    ''' Saves the defaults of the garment type as the user's records (Temp 0): the fit defaults (udtDefault,
    ''' table FitDefaults) and the design defaults (udtSetting, table Defaults), the records that
    ''' LoadFitDefaultsRecord and LoadDesignDefaultsRecord read and ResetDefaults deletes.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            SaveDefaultsRecord("FitDefaults", RecordValues(udtDefault, Nothing), CheckforFitDefaultsRecord())
            SaveDefaultsRecord("Defaults", RecordValues(udtSetting, Nothing), CheckforDesignDefaultsRecord())
            DisplaySummaries(2)
            TimedDialog("The defaults have been saved.", 3000)
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub SaveDefaultsRecord(ByVal sTable As String, ByVal oValues As Dictionary(Of String, Object), ByVal bExists As Boolean)
        Dim oKeys As Dictionary(Of String, Object) = Params("GarmentType", giGarmentType, "Temp", 0)
        For Each kv In oKeys
            oValues(kv.Key) = kv.Value
        Next
        If bExists Then
            UpdateRecord(gsChartsData, sTable, oValues, oKeys)
        Else
            InsertRecord(gsChartsData, sTable, oValues)
        End If
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        GarmentToolbars("tbHelp")
    End Sub

    ''' <summary>
    ''' A shaping spinner sets the fit default that LoadShellDefaultSettings copies into the style settings.
    ''' </summary>
    Private Sub ShapeSpinners_ValueChanged(sender As Object, e As EventArgs) _
        Handles seBArmUpDown.ValueChanged, seBArmLeftRight.ValueChanged, _
        seFArmUpDown.ValueChanged, seFArmLeftRight.ValueChanged, _
        seBPantUpDown.ValueChanged, seBPantLeftRight.ValueChanged, _
        seFPantUpDown.ValueChanged, seFPantLeftRight.ValueChanged

        Dim dValue As Double = CDbl(DirectCast(sender, DevExpress.XtraEditors.SpinEdit).Value)
        Select Case DirectCast(sender, Control).Name
            Case "seBArmUpDown" : udtDefault.BChestLevel = dValue
            Case "seBArmLeftRight" : udtDefault.BChestWidth = dValue
            Case "seFArmUpDown" : udtDefault.FChestLevel = dValue
            Case "seFArmLeftRight" : udtDefault.FChestWidth = dValue
            Case "seBPantUpDown" : udtDefault.BCrotchHeight = dValue
            Case "seBPantLeftRight" : udtDefault.BCrotchWidth = dValue
            Case "seFPantUpDown" : udtDefault.FCrotchHeight = dValue
            Case "seFPantLeftRight" : udtDefault.FCrotchWidth = dValue
        End Select
    End Sub

    ''' <summary>
    ''' The design defaults are the style settings (LoadDesignDefaultsRecord reads them into udtSetting);
    ''' nothing is drawn on this screen.
    ''' </summary>
    Private Sub SettingCombos_EditValueChanged(sender As Object, e As EventArgs) _
        Handles cmbHem.EditValueChanged, cmbFacings.EditValueChanged, _
        cmbCfExtension.EditValueChanged, cmbCbExtension.EditValueChanged, _
        cmbKneeDepth.EditValueChanged, cmbKneeWidth.EditValueChanged, _
        cmbWaistband.EditValueChanged, cmbPantFlare.EditValueChanged, _
        cmbSleeveHemWidth.EditValueChanged, cmbSleeveCuffWidth.EditValueChanged, _
        cmbSleeveCuffLength.EditValueChanged, cmbSleeveCapHeight.EditValueChanged, _
        cmbSleeveElbowCirc.EditValueChanged, cmbSleeveElbowDepth.EditValueChanged, _
        cmbCollar.EditValueChanged, cmbPktBag.EditValueChanged, _
        cmbPktDepth.EditValueChanged, cmbPktOpen.EditValueChanged, _
        cmbChestEase.EditValueChanged, cmbWaistEase.EditValueChanged, _
        cmbHipEase.EditValueChanged, cmbCrotchEase.EditValueChanged, _
        cmbFNeckDepth.EditValueChanged, cmbBNeckDepth.EditValueChanged, _
        cmbNeckPoint.EditValueChanged, cmbNeckWidth.EditValueChanged, _
        cmbNeckSplit.EditValueChanged, cmbSideArmPoint.EditValueChanged, _
        cmbArmhole.EditValueChanged, cmbTummyAdj.EditValueChanged, _
        cmbShoulderHeight.EditValueChanged, cmbShoulderLength.EditValueChanged, _
        cmbShoulderPoint.EditValueChanged, cmbShellSleeveLength.EditValueChanged, _
        cmbShellSleeveHemCir.EditValueChanged, cmbFLDartLength.EditValueChanged, _
        cmbBLDartLength.EditValueChanged, cmbFUDartLength.EditValueChanged, _
        cmbBUDartLength.EditValueChanged, cmbBShoulderDartLen.EditValueChanged, _
        cmbDartWidth.EditValueChanged, cmbFTorsoDartPosition.EditValueChanged, _
        cmbBTorsoDartPosition.EditValueChanged, cmbFDartPosition.EditValueChanged, _
        cmbBDartPosition.EditValueChanged, cmbSsMove.EditValueChanged, _
        cmbPantHemMove.EditValueChanged, cmbCfDrop.EditValueChanged, _
        cmbCbDrop.EditValueChanged, cmbSsDrop.EditValueChanged, _
        cmbFCrotchExt.EditValueChanged, cmbBCrotchExt.EditValueChanged, _
        cmbLowWaist.EditValueChanged, cmbHipDepth.EditValueChanged, _
        cmbHipShape.EditValueChanged, cmbSeams.EditValueChanged

        frmSlopers.SettingComboChanged(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit), False)
    End Sub

End Class
