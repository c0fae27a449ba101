Imports System.Reflection

''' <summary>
''' The sloper (fit garment) screen: style lists, option pages and the three drawings (CAD1 the patterns, CAD2/CAD3 the
''' front and back sketches). ShowForm binds its controls into the shared globals
''' (LoadSloperControlArrays) before showing it; the toolbar buttons run GarmentToolbars by their tags.
''' </summary>
Public Class frmSlopers

    Private Sub frmSlopers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Private Sub ShapeSpinners_ValueChanged(sender As Object, e As EventArgs) _
        Handles seBNeckUpDown.ValueChanged, seBNeckLeftRight.ValueChanged, _
        seFNeckUpDown.ValueChanged, seFNeckLeftRight.ValueChanged, _
        seBArmUpDown.ValueChanged, seBArmLeftRight.ValueChanged, _
        seFArmUpDown.ValueChanged, seFArmLeftRight.ValueChanged, _
        seBPantUpDown.ValueChanged, seBPantLeftRight.ValueChanged, _
        seFPantUpDown.ValueChanged, seFPantLeftRight.ValueChanged

        ShapeSpinnerChanged(DirectCast(sender, DevExpress.XtraEditors.SpinEdit))
    End Sub

    Private Sub ResetButtons_Click(sender As Object, e As EventArgs) _
        Handles btnFNeckReset.Click, btnBNeckReset.Click, btnFArmReset.Click, btnBArmReset.Click, _
        btnFPantReset.Click, btnBPantReset.Click

        ResetShapeSpinners(Me, DirectCast(sender, Control).Name)
    End Sub

    Private Sub SettingCombos_EditValueChanged(sender As Object, e As EventArgs) _
        Handles cmbFNeckDepth.EditValueChanged, cmbBNeckDepth.EditValueChanged, _
        cmbNeckPoint.EditValueChanged, cmbNeckWidth.EditValueChanged, _
        cmbNeckSplit.EditValueChanged, cmbChestEase.EditValueChanged, _
        cmbWaistEase.EditValueChanged, cmbHipEase.EditValueChanged, _
        cmbCrotchEase.EditValueChanged, cmbCfExtension.EditValueChanged, _
        cmbTummyAdj.EditValueChanged, cmbFDartPosition.EditValueChanged, _
        cmbBDartPosition.EditValueChanged, cmbSsMove.EditValueChanged, _
        cmbPantHemMove.EditValueChanged, cmbCfDrop.EditValueChanged, _
        cmbCbDrop.EditValueChanged, cmbSsDrop.EditValueChanged, _
        cmbFCrotchExt.EditValueChanged, cmbBCrotchExt.EditValueChanged, _
        cmbLowWaist.EditValueChanged, cmbHipShape.EditValueChanged, _
        cmbDartWidth.EditValueChanged, cmbCrotchWidth.EditValueChanged, _
        cmbHipDepth.EditValueChanged, cmbBShoulderDartLen.EditValueChanged, _
        cmbArmhole.EditValueChanged, cmbSideArmPoint.EditValueChanged, _
        cmbShoulderHeight.EditValueChanged, cmbShoulderLength.EditValueChanged, _
        cmbShoulderPoint.EditValueChanged, cmbFTorsoDartPosition.EditValueChanged, _
        cmbBTorsoDartPosition.EditValueChanged, cmbFUDartLength.EditValueChanged, _
        cmbFLDartLength.EditValueChanged, cmbBUDartLength.EditValueChanged, _
        cmbBLDartLength.EditValueChanged, cmbSeams.EditValueChanged

        SettingComboChanged(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit), True)
    End Sub

#Region "Shared by the garment screens"

    ''' <summary>
    ''' A garment screen's Load (bOptionButtons: it has option buttons to bind; iComponent: the pieces it starts at).
    ''' </summary>
    Friend Shared Sub LoadGarmentScreen(ByVal frm As Form, ByVal bOptionButtons As Boolean, ByVal iComponent As Integer)
        Try
            SetFormControls(frm)
            If bOptionButtons Then WireOptionButtons(frm)
            gsHelpFlag = frm.Name
            ' The screen opens with its style drafted into CAD1 (ShowForm made it gActiveCAD) and
            ' its sketches into CAD2/CAD3, as each option change drafts it again.
            ' It starts at its own main pieces, whatever pieces the screen before it drafted.
            giComponentFlag = iComponent
            ' Its style list; opened from the home screen it starts a new style of its garment type.
            LoadMainStylesList(Not gbOpenFromDesigner AndAlso Not gbLoadStyle AndAlso gsPrevFormLoadedFlag = "frmWelcome")
            AddHandler modGlobalControls.lstMainStyles.SelectedIndexChanged, AddressOf MainStylesListClick
            LoadDrawingSymbolFiles()
            GetStretchReduction()
            UpdateStyle()
            LoadGarmentControls()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' True while a value is being applied, so the combos and spinners that the redraft refills do not
    ''' apply theirs.
    ''' </summary>
    Private Shared bApplying As Boolean

    ''' <summary>
    ''' A setting picked or typed in a garment screen's combo is stored and the style drafted again. The combo
    ''' is named in Tag by the shared combo it is bound to (modControlArrays). The Load*ComboBoxes routines show
    ''' each setting times udtGlobal.dUnits, so the value is divided by it; angles are shown as they are, the seam
    ''' allowance in centimetres as ConvertINCM lists it (ConvertCMIN turns it back).
    ''' A pocket or flap list (cmbPocket(N), N its index in the array) stores its pick's index and text in
    ''' udtStyle.PocketN and udtStyleText.PocketN, its width and height lists udtSetting.PktWidthN and PktHeightN.
    ''' Values those routines set while the combo has no focus are not applied again. The defaults screen
    ''' stores without drafting (bRedraft False).
    ''' </summary>
    Friend Shared Sub SettingComboChanged(ByVal cmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal bRedraft As Boolean)
        Dim dValue As Double
        If bApplying OrElse Not cmb.Focused OrElse Not (Double.TryParse(cmb.Text, dValue) OrElse CStr(cmb.Tag) = "cmbPocket") Then Exit Sub
        bApplying = True
        Try
            Dim dInches As Double = If(udtGlobal.dUnits = 0, dValue, dValue / udtGlobal.dUnits)
            Select Case CStr(cmb.Tag)
                Case "cmbACircum" : udtAccess.Circum = dInches
                Case "cmbADepth" : udtAccess.Depth = dInches
                Case "cmbADiameter" : udtAccess.Diameter = dInches
                Case "cmbAHeight" : udtAccess.Height = dInches
                Case "cmbALength" : udtAccess.Length = dInches
                Case "cmbAWidth" : udtAccess.Width = dInches
                Case "cmbArmhole" : udtSetting.ArmDropSetting = dInches
                Case "cmbBCrotchExt" : udtSetting.BCrotchExt = dInches
                Case "cmbBDartPosition" : udtSetting.BDartPosition = dInches
                Case "cmbBLDartLength" : udtSetting.LBDartLength = dInches
                Case "cmbBNeckDepth" : udtSetting.BNeckDepth = dInches
                Case "cmbBShoulderDartLen" : udtSetting.BShoulderDartLength = dInches
                Case "cmbBTorsoDartPosition" : udtSetting.BTorsoDartPosition = dInches
                Case "cmbBUDartLength" : udtSetting.UBDartLength = dInches
                Case "cmbBYokeDepth" : udtSetting.BYokeDepth = dInches
                Case "cmbBeltWidth" : udtSetting.BeltWidth = dInches
                Case "cmbButton" : udtSetting.ButtonWidth = dInches
                Case "cmbCasingWidth" : udtSetting.CasingWidth = dInches
                Case "cmbCbDrop" : udtSetting.CbDrop = dInches
                Case "cmbCbExtension" : udtSetting.CbExtension = dInches
                Case "cmbCfDrop" : udtSetting.CfDrop = dInches
                Case "cmbCfExtension" : udtSetting.CfExtension = dInches
                Case "cmbChestEase" : udtSetting.ChestEase = dInches
                Case "cmbCollar" : udtSetting.CollarWidth = dInches
                Case "cmbCollarBandHeight" : udtSetting.CollarBandHeight = dInches
                Case "cmbCollarBandWidth" : udtSetting.CollarBandWidth = dInches
                Case "cmbCollarPoints" : udtSetting.CollarPoint = dInches
                Case "cmbCollarSpread" : udtSetting.CollarSpread = dInches
                Case "cmbCrotchEase" : udtSetting.CrotchEase = dInches
                Case "cmbCrotchWidth" : udtSetting.CrotchWidth = dInches
                Case "cmbCuffWidth" : udtSetting.PantCuffWidth = dInches
                Case "cmbDartWidth" : udtSetting.DartWidth = dInches
                Case "cmbFCrotchExt" : udtSetting.FCrotchExt = dInches
                Case "cmbFDartPosition" : udtSetting.FDartPosition = dInches
                Case "cmbFHemDepth" : udtSetting.FrontHemDepth = dInches
                Case "cmbFLDartLength" : udtSetting.LFDartLength = dInches
                Case "cmbFNeckDepth" : udtSetting.FNeckDepth = dInches
                Case "cmbFTorsoDartPosition" : udtSetting.FTorsoDartPosition = dInches
                Case "cmbFUDartLength" : udtSetting.UFDartLength = dInches
                Case "cmbFYokeDepth" : udtSetting.FYokeDepth = dInches
                Case "cmbFacings" : udtSetting.FacingWidth = dInches
                Case "cmbFlare" : udtSetting.HemFlare = dInches
                Case "cmbHemCir" : udtSetting.PantHemCir = dInches
                Case "cmbHemWidth" : udtSetting.HemWidth = dInches
                Case "cmbHipDepth" : udtSetting.HipDepth = dInches
                Case "cmbHipEase" : udtSetting.HipEase = dInches
                Case "cmbHipShape" : udtSetting.HipShape = dInches
                Case "cmbKickPleat" : udtSetting.KickPleatHeight = dInches
                Case "cmbKneeDepth" : udtSetting.KneeDepth = dInches
                Case "cmbKneeWidth" : udtSetting.KneeCir = dInches
                Case "cmbLPocketHeight" : udtSetting.LPocketHeight = dInches
                Case "cmbLYokeDepth" : udtSetting.LYokeDepth = dInches
                Case "cmbLapelAngle" : udtSetting.LapelAngle = dValue
                Case "cmbLapelWidth" : udtSetting.LapelWidth = dInches
                Case "cmbLowWaist" : udtSetting.LowWaist = dInches
                Case "cmbNeckPoint" : udtSetting.NeckPoint = dInches
                Case "cmbNeckSplit" : udtSetting.NeckSplit = dInches
                Case "cmbNeckWidth" : udtSetting.NeckWidth = dInches
                Case "cmbNotchAngle" : udtSetting.NotchAngle = dValue
                Case "cmbNotchDepth" : udtSetting.NotchDepth = dInches
                Case "cmbNotchPoint" : udtSetting.NotchPoint = dInches
                Case "cmbNotchWidth" : udtSetting.NotchWidth = dInches
                Case "cmbOpenHeight" : udtAccess.OpenHeight = dInches
                Case "cmbOpenWidth" : udtAccess.OpenWidth = dInches
                Case "cmbPanelWidth" : udtSetting.PantPanelWidth = dInches
                Case "cmbPantHemMove" : udtSetting.PantHemMove = dInches
                Case "cmbPeakDepth" : udtSetting.PeakDepth = dInches
                Case "cmbPktBag" : udtSetting.BagDepth = dInches
                Case "cmbPktDepth" : udtSetting.PktDepth = dInches
                Case "cmbPktOpen" : udtSetting.PktOpen = dInches
                Case "cmbPleatWidth" : udtSetting.PleatWidth = dInches
                Case "cmbPocket" : SetStyleChoice("Pocket" & Array.IndexOf(cmbPocket, cmb), Math.Max(cmb.SelectedIndex, 0), cmb.Text)
                Case "cmbPocketHeight", "cmbPocketWidth"
                    Dim o As ValueType = udtSetting
                    GetType(NewStyleSetting).GetField(If(CStr(cmb.Tag) = "cmbPocketWidth", "PktWidth" & Array.IndexOf(cmbPocketWidth, cmb),
                        "PktHeight" & Array.IndexOf(cmbPocketHeight, cmb)), BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(o, dInches)
                    udtSetting = CType(o, NewStyleSetting)
                Case "cmbRaiseWaist" : udtSetting.RaiseWaist = dInches
                Case "cmbRuffleWidth" : udtSetting.RuffleWidth = dInches
                Case "cmbSeams" : udtSetting.SeamAll = If(udtGlobal.iUnits = giCENT, ConvertCMIN(dValue), dValue)
                Case "cmbShoulderDartPos" : udtSetting.ShoulderDartPos = dInches
                Case "cmbShoulderHeight" : udtSetting.ShoulderHeight = dInches
                Case "cmbShoulderLength" : udtSetting.ShoulderLength = dInches
                Case "cmbShoulderPoint" : udtSetting.ShoulderPoint = dInches
                Case "cmbSideArmPoint" : udtSetting.SideArmPoint = dInches
                Case "cmbSleeveCapHeight" : udtSetting.SleeveCapHeight = dInches
                Case "cmbSleeveCuffLength" : udtSetting.SleeveCuffLength = dInches
                Case "cmbSleeveCuffWidth" : udtSetting.SleeveCuffWidth = dInches
                Case "cmbSleeveElbowCir" : udtSetting.SleeveElbowCir = dInches
                Case "cmbSleeveElbowDepth" : udtSetting.SleeveElbowDepth = dInches
                Case "cmbSleeveFlare" : udtSetting.SleeveFlare = dInches
                Case "cmbSleeveHemCir" : udtSetting.SleeveHemCir = dInches
                Case "cmbSleeveHemWidth" : udtSetting.SleeveHemWidth = dInches
                Case "cmbSleeveLength" : udtSetting.SleeveLength = dInches
                Case "cmbSleevePleatWidth" : udtSetting.SleevePleatWidth = dInches
                Case "cmbSsDrop" : udtSetting.SsDrop = dInches
                Case "cmbSsMove" : udtSetting.SSMove = dInches
                Case "cmbTummyAdj" : udtSetting.TummyAdj = dInches
                Case "cmbWaistEase" : udtSetting.WaistEase = dInches
                Case "cmbWaistband" : udtSetting.WaistbandWidth = dInches
            End Select
            If bRedraft Then UpdateStyle()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bApplying = False
        End Try
    End Sub

    ''' <summary>
    ''' The udtStyle field that each option button array and toggle box of modControlArrays keeps its choice
    ''' in (as the designer's steps keep them); a button's index in its array is the choice's code.
    ''' </summary>
    Private Shared ReadOnly OptionFields As New Dictionary(Of String, String) From {
        {"UClosureBtns", "UClosure"}, {"BClosureBtns", "BClosure"}, {"LClosureBtns", "LClosure"}, {"BNeckBtns", "BNeckline"},
        {"UFDartBtns", "FDarts"}, {"UBDartBtns", "BDarts"}, {"FTorsoDartBtns", "NumFTorsoDarts"}, {"BTorsoDartBtns", "NumBTorsoDarts"},
        {"FWaistDartBtns", "NumFWaistDarts"}, {"BWaistDartBtns", "NumBWaistDarts"}, {"WaistFitBtns", "WaistFit"}, {"CbStyleBtns", "CbBackStyle"},
        {"SleeveLengthBtns", "SleeveLenOption"}, {"SleeveSeamBtns", "SleeveSeam"}, {"SleeveHemShapeBtns", "SleeveHemShape"},
        {"SleevePlacketBtns", "SleevePlacket"}, {"CollarStyleBtns", "CollarStyleLine"}, {"CollarRollBtns", "CollarRollType"},
        {"CollarShawlNotchBtns", "NotchShape"}, {"CollarNotchBtns", "NotchShape"}, {"LapelBtns", "LapelStyle"}, {"LapelShapeBtns", "LapelShape"},
        {"LiningBtns", "Lining"}, {"HemSweepBtns", "HemlineSweep"}, {"HemBtns", "HemlineTreatment"}, {"HemShapeBtns", "HemShape"},
        {"PantLengthBtns", "PantLenOption"}, {"PantLegStyleBtns", "PantLegStyle"}, {"PantHemBtns", "PantsHemline"}, {"WaistBtns", "LWaist"},
        {"LDartBtns", "LDarts"}, {"PeplumBtns", "PeplumStyle"}, {"YokeSeamBtns", "YokeSeam"}, {"YokeStyleBtns", "YokeStyle"},
        {"CrotchCutBtns", "CrotchCut"}, {"BikiniStyleBtns", "LeotardLegStyle"}, {"LPockets", "LPocket"},
        {"chkFYoke", "FYoke"}, {"chkBYoke", "BYoke"}, {"chkCfBoxPleat", "CFBoxPleat"}, {"chkCbBoxPleat", "CbBoxPleat"},
        {"chkSfBoxPleat", "SsBoxPleat"}, {"chkBKickPleat", "BKickPleat"}, {"chkBeltFront", "BeltedFront"}, {"chkBeltBack", "BeltedBack"},
        {"chkCollarBand", "CollarBand"}, {"chkWildCut", "WildCut"}, {"chkBeltLoops", "BeltLoops"}, {"chkCasing", "Casing"},
        {"chkDetachableSleeve", "SleeveDetachable"}}

    ''' <summary>
    ''' Binds this screen's option buttons and toggle boxes (those modControlArrays put in the shared arrays
    ''' before the screen loads): a button picked or a box ticked by the user is stored in udtStyle and the
    ''' style drafted again.
    ''' </summary>
    Friend Shared Sub WireOptionButtons(ByVal frm As Form)
        For Each f As FieldInfo In GetType(modGlobalControls).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If Not OptionFields.ContainsKey(f.Name) Then Continue For
            Dim sField As String = OptionFields(f.Name)
            Dim o As Object = f.GetValue(Nothing)
            Dim bToggle As Boolean = Not TypeOf o Is Array
            Dim chks() As DevExpress.XtraEditors.CheckEdit = If(bToggle, {TryCast(o, DevExpress.XtraEditors.CheckEdit)}, CType(o, DevExpress.XtraEditors.CheckEdit()))
            For i As Integer = 0 To chks.Length - 1
                Dim chk As DevExpress.XtraEditors.CheckEdit = chks(i), iCode As Integer = i
                If chk Is Nothing OrElse chk.FindForm() IsNot frm Then Continue For
                AddHandler chk.CheckedChanged, Sub() OptionButtonChanged(chk, sField, If(bToggle, -1, iCode))
            Next
        Next
    End Sub

    ''' <summary>
    ''' iCode -1 is a toggle box (its state is stored); a button stores its code when it becomes checked.
    ''' </summary>
    Private Shared Sub OptionButtonChanged(ByVal chk As DevExpress.XtraEditors.CheckEdit, ByVal sField As String, ByVal iCode As Integer)
        If bApplying OrElse Not chk.Focused OrElse (iCode >= 0 AndAlso Not chk.Checked) Then Exit Sub
        bApplying = True
        Try
            SetStyleChoice(sField, If(iCode < 0, If(chk.Checked, 1, 0), iCode), chk.Text)
            ' A length pick sets the length as the designer's does, and the length box shows it.
            Select Case sField
                Case "SleeveLenOption"
                    ChangeDesignerSleeveSettings()
                    If udtSetting.SleeveLength = 0 Then GetSleeveLength()
                    LoadSleeveComboBoxes()
                Case "PantLenOption"
                    GetPantLength()
                    If cmbLength IsNot Nothing Then cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            End Select
            UpdateStyle()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bApplying = False
        End Try
    End Sub

    ''' <summary>
    ''' A shaping spinner moves a neck, armhole or crotch point (the settings LoadShapeSettings shows in them);
    ''' the style is drafted again only when the value differs from the setting.
    ''' </summary>
    Friend Shared Sub ShapeSpinnerChanged(ByVal se As DevExpress.XtraEditors.SpinEdit)
        If bApplying Then Exit Sub
        bApplying = True
        Try
            Dim dValue As Double = CDbl(se.Value)
            Select Case se.Name
                Case "seFPantUpDown"
                    If udtSetting.FCrotchHeight = dValue Then Exit Try
                    udtSetting.FCrotchHeight = dValue
                Case "seFPantLeftRight"
                    If udtSetting.FCrotchWidth = dValue Then Exit Try
                    udtSetting.FCrotchWidth = dValue
                Case "seBPantUpDown"
                    If udtSetting.BCrotchHeight = dValue Then Exit Try
                    udtSetting.BCrotchHeight = dValue
                Case "seBPantLeftRight"
                    If udtSetting.BCrotchWidth = dValue Then Exit Try
                    udtSetting.BCrotchWidth = dValue
                Case "seFNeckUpDown"
                    If udtSetting.FNeckHeight = dValue Then Exit Try
                    udtSetting.FNeckHeight = dValue
                Case "seFNeckLeftRight"
                    If udtSetting.FNeckWidth = dValue Then Exit Try
                    udtSetting.FNeckWidth = dValue
                Case "seBNeckUpDown"
                    If udtSetting.BNeckHeight = dValue Then Exit Try
                    udtSetting.BNeckHeight = dValue
                Case "seBNeckLeftRight"
                    If udtSetting.BNeckWidth = dValue Then Exit Try
                    udtSetting.BNeckWidth = dValue
                Case "seFArmUpDown"
                    If udtSetting.FChestLevel = dValue Then Exit Try
                    udtSetting.FChestLevel = dValue
                Case "seBArmUpDown"
                    If udtSetting.BChestLevel = dValue Then Exit Try
                    udtSetting.BChestLevel = dValue
                Case "seFArmLeftRight"
                    If udtSetting.FChestWidth = dValue Then Exit Try
                    udtSetting.FChestWidth = dValue
                Case "seBArmLeftRight"
                    If udtSetting.BChestWidth = dValue Then Exit Try
                    udtSetting.BChestWidth = dValue
            End Select
            UpdateStyle()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bApplying = False
        End Try
    End Sub

    ''' <summary>
    ''' A reset button (btnFNeckReset ...) puts its two spinners (seFNeckUpDown, seFNeckLeftRight ...) back to
    ''' the fit defaults; their ValueChanged drafts again. udtDefault holds only the front neck values, and the
    ''' back neck takes them as LoadShellDefaultSettings does.
    ''' </summary>
    Friend Shared Sub ResetShapeSpinners(ByVal frm As Form, ByVal sButton As String)
        Dim sPart As String = sButton.Substring(3, sButton.Length - 8)
        Dim seUpDown As DevExpress.XtraEditors.SpinEdit = DirectCast(frm.Controls.Find("se" & sPart & "UpDown", True)(0), DevExpress.XtraEditors.SpinEdit)
        Dim seLeftRight As DevExpress.XtraEditors.SpinEdit = DirectCast(frm.Controls.Find("se" & sPart & "LeftRight", True)(0), DevExpress.XtraEditors.SpinEdit)
        Select Case sPart
            Case "FNeck", "BNeck"
                seUpDown.Value = CDec(udtDefault.FNeckHeight)
                seLeftRight.Value = CDec(udtDefault.FNeckWidth)
            Case "FArm"
                seUpDown.Value = CDec(udtDefault.FChestLevel)
                seLeftRight.Value = CDec(udtDefault.FChestWidth)
            Case "BArm"
                seUpDown.Value = CDec(udtDefault.BChestLevel)
                seLeftRight.Value = CDec(udtDefault.BChestWidth)
            Case "FPant"
                seUpDown.Value = CDec(udtDefault.FCrotchHeight)
                seLeftRight.Value = CDec(udtDefault.FCrotchWidth)
            Case "BPant"
                seUpDown.Value = CDec(udtDefault.BCrotchHeight)
                seLeftRight.Value = CDec(udtDefault.BCrotchWidth)
        End Select
    End Sub

#End Region

End Class
