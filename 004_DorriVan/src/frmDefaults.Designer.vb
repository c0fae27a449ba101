<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barMain = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReset = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabBody = New DevExpress.XtraTab.XtraTabPage()
        Me.flpBody = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpBody1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblSeams = New DevExpress.XtraEditors.LabelControl()
        Me.lblCfExtension = New DevExpress.XtraEditors.LabelControl()
        Me.lblCbExtension = New DevExpress.XtraEditors.LabelControl()
        Me.lblWaistband = New DevExpress.XtraEditors.LabelControl()
        Me.lblChestEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblWaistEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblSideArmPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblArmhole = New DevExpress.XtraEditors.LabelControl()
        Me.lblTummyAdj = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderHeight = New DevExpress.XtraEditors.LabelControl()
        Me.grpBody2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblShoulderLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblSsMove = New DevExpress.XtraEditors.LabelControl()
        Me.lblCfDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblCbDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblSsDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblLowWaist = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipShape = New DevExpress.XtraEditors.LabelControl()
        Me.lblShellLength = New DevExpress.XtraEditors.LabelControl()
        Me.tabDarts = New DevExpress.XtraTab.XtraTabPage()
        Me.flpDarts = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpDarts1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblFUDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBUDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBShoulderDartLen = New DevExpress.XtraEditors.LabelControl()
        Me.lblDartWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTorsoDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblBTorsoDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblFDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblBDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.grpFTorsoDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpBTorsoDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpFWaistDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpBWaistDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpBDarts = New DevExpress.XtraEditors.GroupControl()
        Me.tabNeckline = New DevExpress.XtraTab.XtraTabPage()
        Me.flpNeckline = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpNeckline1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFacings = New DevExpress.XtraEditors.LabelControl()
        Me.lblCollar = New DevExpress.XtraEditors.LabelControl()
        Me.lblFNeckDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblBNeckDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblNeckPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblNeckWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblNeckSplit = New DevExpress.XtraEditors.LabelControl()
        Me.tabSleeves = New DevExpress.XtraTab.XtraTabPage()
        Me.flpSleeves = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpSleeves1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblSleeveHemWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveCuffWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveCuffLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveCapHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveElbowCirc = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveElbowDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveShort = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveThree = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveElbowLen = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveWrist = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveShortHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveThreeHem = New DevExpress.XtraEditors.LabelControl()
        Me.grpSleeves2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblSleeveElbowHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveWristHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantCapri = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantCapriHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblShellSleeveLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblShellSleeveHemCir = New DevExpress.XtraEditors.LabelControl()
        Me.grpSlvLength = New DevExpress.XtraEditors.GroupControl()
        Me.tabPockets = New DevExpress.XtraTab.XtraTabPage()
        Me.flpPockets = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpPockets1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPktBag = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktOpen = New DevExpress.XtraEditors.LabelControl()
        Me.tabPants = New DevExpress.XtraTab.XtraTabPage()
        Me.flpPants = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpPants1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblKneeDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblKneeWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantFlare = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantShorts = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantBermuda = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantKnee = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantAnkle = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantShortsHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantBermudaHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantKneeHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantAnkleHem = New DevExpress.XtraEditors.LabelControl()
        Me.lblCrotchEase = New DevExpress.XtraEditors.LabelControl()
        Me.grpPants2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPantHemMove = New DevExpress.XtraEditors.LabelControl()
        Me.lblFCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblBCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblShellKneeDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblShellKneeWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblShellPantLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblShellPantHemCir = New DevExpress.XtraEditors.LabelControl()
        Me.grpPantLength = New DevExpress.XtraEditors.GroupControl()
        Me.grpPantCut = New DevExpress.XtraEditors.GroupControl()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.flpDetails = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpDetails1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblHem = New DevExpress.XtraEditors.LabelControl()
        Me.tabShaping = New DevExpress.XtraTab.XtraTabPage()
        Me.flpShaping = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpShapeBArm = New DevExpress.XtraEditors.GroupControl()
        Me.lblBArmUpDown = New DevExpress.XtraEditors.LabelControl()
        Me.lblBArmLeftRight = New DevExpress.XtraEditors.LabelControl()
        Me.grpShapeFArm = New DevExpress.XtraEditors.GroupControl()
        Me.lblFArmUpDown = New DevExpress.XtraEditors.LabelControl()
        Me.lblFArmLeftRight = New DevExpress.XtraEditors.LabelControl()
        Me.grpShapeBPant = New DevExpress.XtraEditors.GroupControl()
        Me.lblBPantUpDown = New DevExpress.XtraEditors.LabelControl()
        Me.lblBPantLeftRight = New DevExpress.XtraEditors.LabelControl()
        Me.grpShapeFPant = New DevExpress.XtraEditors.GroupControl()
        Me.lblFPantUpDown = New DevExpress.XtraEditors.LabelControl()
        Me.lblFPantLeftRight = New DevExpress.XtraEditors.LabelControl()
        Me.tabNotes = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDefaults = New DevExpress.XtraTab.XtraTabPage()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.rtfNotes = New System.Windows.Forms.RichTextBox()
        Me.rtfDefaults = New DevExpress.XtraRichEdit.RichEditControl()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFacings = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfExtension = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCbExtension = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistband = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveHemWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCuffLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCapHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowCirc = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCollar = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktBag = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktOpen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optSlvLength1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSlvLength2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSlvLength3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSlvLength4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbSleeveShort = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveThree = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowLen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveWrist = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveShortHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveThreeHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveWristHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantShorts = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantBermuda = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantKnee = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantCapri = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantAnkle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantShortsHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantBermudaHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantKneeHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantCapriHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantAnkleHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbChestEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkZeroEase = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbFNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckSplit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideArmPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbArmhole = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbTummyAdj = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShellSleeveLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShellSleeveHemCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBShoulderDartLen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFTorsoDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBTorsoDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSsMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantHemMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCbDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSsDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLowWaist = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShellKneeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShellKneeWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShellPantLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShellPantHemCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShellLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optFTorsoDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFTorsoDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFTorsoDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBTorsoDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBTorsoDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBTorsoDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkWildCut = New DevExpress.XtraEditors.CheckEdit()
        Me.seBArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seBPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBody2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFTorsoDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBTorsoDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSleeves1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSleeves2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPants2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDetails1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShapeBArm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShapeFArm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShapeBPant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShapeFPant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMain})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnSave, Me.btnPrint, Me.btnReset, Me.btnHelp})
        Me.barTools.MaxItemId = 5
        Me.barMain.BarName = "barMain"
        Me.barMain.DockCol = 0
        Me.barMain.DockRow = 0
        Me.barMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnDone), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReset), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp)})
        Me.barMain.OptionsBar.DrawDragBorder = False
        Me.barMain.OptionsBar.UseWholeRow = True
        Me.barMain.Text = "Tools"
        Me.btnDone.Caption = "Done"
        Me.btnDone.Id = 0
        Me.btnDone.Name = "btnDone"
        Me.btnDone.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.btnDone.Tag = "btnDone"
        Me.btnSave.Caption = "Save"
        Me.btnSave.Id = 1
        Me.btnSave.Name = "btnSave"
        Me.btnSave.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.btnSave.Tag = "btnSave"
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Id = 2
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.btnPrint.Tag = "btnPrint"
        Me.btnReset.Caption = "Reset"
        Me.btnReset.Id = 3
        Me.btnReset.Name = "btnReset"
        Me.btnReset.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.btnReset.Tag = "btnReset"
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 4
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.btnHelp.Tag = "btnHelp"
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Manager = Me.barTools
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Name = "tabAll"
        Me.tabBody.Name = "tabBody"
        Me.tabBody.Text = "Body"
        Me.flpBody.AutoScroll = True
        Me.flpBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBody.Name = "flpBody"
        Me.lblSeams.Location = New System.Drawing.Point(8, 29)
        Me.lblSeams.Name = "lblSeams"
        Me.lblSeams.Text = "Seams"
        Me.grpBody1.Controls.Add(Me.lblSeams)
        Me.cmbSeams.Location = New System.Drawing.Point(160, 26)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Size = New System.Drawing.Size(110, 20)
        Me.cmbSeams.Tag = "cmbSeams"
        Me.grpBody1.Controls.Add(Me.cmbSeams)
        Me.lblCfExtension.Location = New System.Drawing.Point(8, 55)
        Me.lblCfExtension.Name = "lblCfExtension"
        Me.lblCfExtension.Text = "Center Front Extension"
        Me.grpBody1.Controls.Add(Me.lblCfExtension)
        Me.cmbCfExtension.Location = New System.Drawing.Point(160, 52)
        Me.cmbCfExtension.Name = "cmbCfExtension"
        Me.cmbCfExtension.Size = New System.Drawing.Size(110, 20)
        Me.cmbCfExtension.Tag = "cmbCfExtension"
        Me.grpBody1.Controls.Add(Me.cmbCfExtension)
        Me.lblCbExtension.Location = New System.Drawing.Point(8, 81)
        Me.lblCbExtension.Name = "lblCbExtension"
        Me.lblCbExtension.Text = "Center Back Extension"
        Me.grpBody1.Controls.Add(Me.lblCbExtension)
        Me.cmbCbExtension.Location = New System.Drawing.Point(160, 78)
        Me.cmbCbExtension.Name = "cmbCbExtension"
        Me.cmbCbExtension.Size = New System.Drawing.Size(110, 20)
        Me.cmbCbExtension.Tag = "cmbCbExtension"
        Me.grpBody1.Controls.Add(Me.cmbCbExtension)
        Me.lblWaistband.Location = New System.Drawing.Point(8, 107)
        Me.lblWaistband.Name = "lblWaistband"
        Me.lblWaistband.Text = "Waistband"
        Me.grpBody1.Controls.Add(Me.lblWaistband)
        Me.cmbWaistband.Location = New System.Drawing.Point(160, 104)
        Me.cmbWaistband.Name = "cmbWaistband"
        Me.cmbWaistband.Size = New System.Drawing.Size(110, 20)
        Me.cmbWaistband.Tag = "cmbWaistband"
        Me.grpBody1.Controls.Add(Me.cmbWaistband)
        Me.lblChestEase.Location = New System.Drawing.Point(8, 133)
        Me.lblChestEase.Name = "lblChestEase"
        Me.lblChestEase.Text = "Chest Ease"
        Me.grpBody1.Controls.Add(Me.lblChestEase)
        Me.cmbChestEase.Location = New System.Drawing.Point(160, 130)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbChestEase.Tag = "cmbChestEase"
        Me.grpBody1.Controls.Add(Me.cmbChestEase)
        Me.lblWaistEase.Location = New System.Drawing.Point(8, 159)
        Me.lblWaistEase.Name = "lblWaistEase"
        Me.lblWaistEase.Text = "Waist Ease"
        Me.grpBody1.Controls.Add(Me.lblWaistEase)
        Me.cmbWaistEase.Location = New System.Drawing.Point(160, 156)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbWaistEase.Tag = "cmbWaistEase"
        Me.grpBody1.Controls.Add(Me.cmbWaistEase)
        Me.lblHipEase.Location = New System.Drawing.Point(8, 185)
        Me.lblHipEase.Name = "lblHipEase"
        Me.lblHipEase.Text = "Hip Ease"
        Me.grpBody1.Controls.Add(Me.lblHipEase)
        Me.cmbHipEase.Location = New System.Drawing.Point(160, 182)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipEase.Tag = "cmbHipEase"
        Me.grpBody1.Controls.Add(Me.cmbHipEase)
        Me.chkZeroEase.Location = New System.Drawing.Point(8, 208)
        Me.chkZeroEase.Name = "chkZeroEase"
        Me.chkZeroEase.Properties.Caption = "Zero Ease"
        Me.chkZeroEase.Size = New System.Drawing.Size(264, 20)
        Me.grpBody1.Controls.Add(Me.chkZeroEase)
        Me.lblSideArmPoint.Location = New System.Drawing.Point(8, 237)
        Me.lblSideArmPoint.Name = "lblSideArmPoint"
        Me.lblSideArmPoint.Text = "Side Arm Point"
        Me.grpBody1.Controls.Add(Me.lblSideArmPoint)
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(160, 234)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbSideArmPoint.Tag = "cmbSideArmPoint"
        Me.grpBody1.Controls.Add(Me.cmbSideArmPoint)
        Me.lblArmhole.Location = New System.Drawing.Point(8, 263)
        Me.lblArmhole.Name = "lblArmhole"
        Me.lblArmhole.Text = "Armhole"
        Me.grpBody1.Controls.Add(Me.lblArmhole)
        Me.cmbArmhole.Location = New System.Drawing.Point(160, 260)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Size = New System.Drawing.Size(110, 20)
        Me.cmbArmhole.Tag = "cmbArmhole"
        Me.grpBody1.Controls.Add(Me.cmbArmhole)
        Me.lblTummyAdj.Location = New System.Drawing.Point(8, 289)
        Me.lblTummyAdj.Name = "lblTummyAdj"
        Me.lblTummyAdj.Text = "Tummy Adj"
        Me.grpBody1.Controls.Add(Me.lblTummyAdj)
        Me.cmbTummyAdj.Location = New System.Drawing.Point(160, 286)
        Me.cmbTummyAdj.Name = "cmbTummyAdj"
        Me.cmbTummyAdj.Size = New System.Drawing.Size(110, 20)
        Me.cmbTummyAdj.Tag = "cmbTummyAdj"
        Me.grpBody1.Controls.Add(Me.cmbTummyAdj)
        Me.lblShoulderHeight.Location = New System.Drawing.Point(8, 315)
        Me.lblShoulderHeight.Name = "lblShoulderHeight"
        Me.lblShoulderHeight.Text = "Shoulder Height"
        Me.grpBody1.Controls.Add(Me.lblShoulderHeight)
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(160, 312)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderHeight.Tag = "cmbShoulderHeight"
        Me.grpBody1.Controls.Add(Me.cmbShoulderHeight)
        Me.grpBody1.Name = "grpBody1"
        Me.grpBody1.Size = New System.Drawing.Size(284, 344)
        Me.grpBody1.Text = "Body 1"
        Me.flpBody.Controls.Add(Me.grpBody1)
        Me.lblShoulderLength.Location = New System.Drawing.Point(8, 29)
        Me.lblShoulderLength.Name = "lblShoulderLength"
        Me.lblShoulderLength.Text = "Shoulder Length"
        Me.grpBody2.Controls.Add(Me.lblShoulderLength)
        Me.cmbShoulderLength.Location = New System.Drawing.Point(160, 26)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderLength.Tag = "cmbShoulderLength"
        Me.grpBody2.Controls.Add(Me.cmbShoulderLength)
        Me.lblShoulderPoint.Location = New System.Drawing.Point(8, 55)
        Me.lblShoulderPoint.Name = "lblShoulderPoint"
        Me.lblShoulderPoint.Text = "Shoulder Point"
        Me.grpBody2.Controls.Add(Me.lblShoulderPoint)
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(160, 52)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderPoint.Tag = "cmbShoulderPoint"
        Me.grpBody2.Controls.Add(Me.cmbShoulderPoint)
        Me.lblSsMove.Location = New System.Drawing.Point(8, 81)
        Me.lblSsMove.Name = "lblSsMove"
        Me.lblSsMove.Text = "Side Seam Move"
        Me.grpBody2.Controls.Add(Me.lblSsMove)
        Me.cmbSsMove.Location = New System.Drawing.Point(160, 78)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Size = New System.Drawing.Size(110, 20)
        Me.cmbSsMove.Tag = "cmbSsMove"
        Me.grpBody2.Controls.Add(Me.cmbSsMove)
        Me.lblCfDrop.Location = New System.Drawing.Point(8, 107)
        Me.lblCfDrop.Name = "lblCfDrop"
        Me.lblCfDrop.Text = "Center Front Drop"
        Me.grpBody2.Controls.Add(Me.lblCfDrop)
        Me.cmbCfDrop.Location = New System.Drawing.Point(160, 104)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbCfDrop.Tag = "cmbCfDrop"
        Me.grpBody2.Controls.Add(Me.cmbCfDrop)
        Me.lblCbDrop.Location = New System.Drawing.Point(8, 133)
        Me.lblCbDrop.Name = "lblCbDrop"
        Me.lblCbDrop.Text = "Center Back Drop"
        Me.grpBody2.Controls.Add(Me.lblCbDrop)
        Me.cmbCbDrop.Location = New System.Drawing.Point(160, 130)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbCbDrop.Tag = "cmbCbDrop"
        Me.grpBody2.Controls.Add(Me.cmbCbDrop)
        Me.lblSsDrop.Location = New System.Drawing.Point(8, 159)
        Me.lblSsDrop.Name = "lblSsDrop"
        Me.lblSsDrop.Text = "Side Seam Drop"
        Me.grpBody2.Controls.Add(Me.lblSsDrop)
        Me.cmbSsDrop.Location = New System.Drawing.Point(160, 156)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbSsDrop.Tag = "cmbSsDrop"
        Me.grpBody2.Controls.Add(Me.cmbSsDrop)
        Me.lblLowWaist.Location = New System.Drawing.Point(8, 185)
        Me.lblLowWaist.Name = "lblLowWaist"
        Me.lblLowWaist.Text = "Low Waist"
        Me.grpBody2.Controls.Add(Me.lblLowWaist)
        Me.cmbLowWaist.Location = New System.Drawing.Point(160, 182)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Size = New System.Drawing.Size(110, 20)
        Me.cmbLowWaist.Tag = "cmbLowWaist"
        Me.grpBody2.Controls.Add(Me.cmbLowWaist)
        Me.lblHipDepth.Location = New System.Drawing.Point(8, 211)
        Me.lblHipDepth.Name = "lblHipDepth"
        Me.lblHipDepth.Text = "Hip Depth"
        Me.grpBody2.Controls.Add(Me.lblHipDepth)
        Me.cmbHipDepth.Location = New System.Drawing.Point(160, 208)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipDepth.Tag = "cmbHipDepth"
        Me.grpBody2.Controls.Add(Me.cmbHipDepth)
        Me.lblHipShape.Location = New System.Drawing.Point(8, 237)
        Me.lblHipShape.Name = "lblHipShape"
        Me.lblHipShape.Text = "Hip Shape"
        Me.grpBody2.Controls.Add(Me.lblHipShape)
        Me.cmbHipShape.Location = New System.Drawing.Point(160, 234)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipShape.Tag = "cmbHipShape"
        Me.grpBody2.Controls.Add(Me.cmbHipShape)
        Me.lblShellLength.Location = New System.Drawing.Point(8, 263)
        Me.lblShellLength.Name = "lblShellLength"
        Me.lblShellLength.Text = "Shell Length"
        Me.grpBody2.Controls.Add(Me.lblShellLength)
        Me.cmbShellLength.Location = New System.Drawing.Point(160, 260)
        Me.cmbShellLength.Name = "cmbShellLength"
        Me.cmbShellLength.Size = New System.Drawing.Size(110, 20)
        Me.grpBody2.Controls.Add(Me.cmbShellLength)
        Me.chkWildCut.Location = New System.Drawing.Point(8, 286)
        Me.chkWildCut.Name = "chkWildCut"
        Me.chkWildCut.Properties.Caption = "Wild Cut"
        Me.chkWildCut.Size = New System.Drawing.Size(264, 20)
        Me.grpBody2.Controls.Add(Me.chkWildCut)
        Me.grpBody2.Name = "grpBody2"
        Me.grpBody2.Size = New System.Drawing.Size(284, 318)
        Me.grpBody2.Text = "Body 2"
        Me.flpBody.Controls.Add(Me.grpBody2)
        Me.tabDarts.Name = "tabDarts"
        Me.tabDarts.Text = "Darts"
        Me.flpDarts.AutoScroll = True
        Me.flpDarts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDarts.Name = "flpDarts"
        Me.lblFLDartLength.Location = New System.Drawing.Point(8, 29)
        Me.lblFLDartLength.Name = "lblFLDartLength"
        Me.lblFLDartLength.Text = "Front Lower Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblFLDartLength)
        Me.cmbFLDartLength.Location = New System.Drawing.Point(160, 26)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbFLDartLength.Tag = "cmbFLDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbFLDartLength)
        Me.lblBLDartLength.Location = New System.Drawing.Point(8, 55)
        Me.lblBLDartLength.Name = "lblBLDartLength"
        Me.lblBLDartLength.Text = "Back Lower Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBLDartLength)
        Me.cmbBLDartLength.Location = New System.Drawing.Point(160, 52)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbBLDartLength.Tag = "cmbBLDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbBLDartLength)
        Me.lblFUDartLength.Location = New System.Drawing.Point(8, 81)
        Me.lblFUDartLength.Name = "lblFUDartLength"
        Me.lblFUDartLength.Text = "Front Upper Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblFUDartLength)
        Me.cmbFUDartLength.Location = New System.Drawing.Point(160, 78)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbFUDartLength.Tag = "cmbFUDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbFUDartLength)
        Me.lblBUDartLength.Location = New System.Drawing.Point(8, 107)
        Me.lblBUDartLength.Name = "lblBUDartLength"
        Me.lblBUDartLength.Text = "Back Upper Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBUDartLength)
        Me.cmbBUDartLength.Location = New System.Drawing.Point(160, 104)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbBUDartLength.Tag = "cmbBUDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbBUDartLength)
        Me.lblBShoulderDartLen.Location = New System.Drawing.Point(8, 133)
        Me.lblBShoulderDartLen.Name = "lblBShoulderDartLen"
        Me.lblBShoulderDartLen.Text = "Back Shoulder Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBShoulderDartLen)
        Me.cmbBShoulderDartLen.Location = New System.Drawing.Point(160, 130)
        Me.cmbBShoulderDartLen.Name = "cmbBShoulderDartLen"
        Me.cmbBShoulderDartLen.Size = New System.Drawing.Size(110, 20)
        Me.cmbBShoulderDartLen.Tag = "cmbBShoulderDartLen"
        Me.grpDarts1.Controls.Add(Me.cmbBShoulderDartLen)
        Me.lblDartWidth.Location = New System.Drawing.Point(8, 159)
        Me.lblDartWidth.Name = "lblDartWidth"
        Me.lblDartWidth.Text = "Dart Width"
        Me.grpDarts1.Controls.Add(Me.lblDartWidth)
        Me.cmbDartWidth.Location = New System.Drawing.Point(160, 156)
        Me.cmbDartWidth.Name = "cmbDartWidth"
        Me.cmbDartWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbDartWidth.Tag = "cmbDartWidth"
        Me.grpDarts1.Controls.Add(Me.cmbDartWidth)
        Me.lblFTorsoDartPosition.Location = New System.Drawing.Point(8, 185)
        Me.lblFTorsoDartPosition.Name = "lblFTorsoDartPosition"
        Me.lblFTorsoDartPosition.Text = "Front Torso Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblFTorsoDartPosition)
        Me.cmbFTorsoDartPosition.Location = New System.Drawing.Point(160, 182)
        Me.cmbFTorsoDartPosition.Name = "cmbFTorsoDartPosition"
        Me.cmbFTorsoDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbFTorsoDartPosition.Tag = "cmbFTorsoDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbFTorsoDartPosition)
        Me.lblBTorsoDartPosition.Location = New System.Drawing.Point(8, 211)
        Me.lblBTorsoDartPosition.Name = "lblBTorsoDartPosition"
        Me.lblBTorsoDartPosition.Text = "Back Torso Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblBTorsoDartPosition)
        Me.cmbBTorsoDartPosition.Location = New System.Drawing.Point(160, 208)
        Me.cmbBTorsoDartPosition.Name = "cmbBTorsoDartPosition"
        Me.cmbBTorsoDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbBTorsoDartPosition.Tag = "cmbBTorsoDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbBTorsoDartPosition)
        Me.lblFDartPosition.Location = New System.Drawing.Point(8, 237)
        Me.lblFDartPosition.Name = "lblFDartPosition"
        Me.lblFDartPosition.Text = "Front Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblFDartPosition)
        Me.cmbFDartPosition.Location = New System.Drawing.Point(160, 234)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbFDartPosition.Tag = "cmbFDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbFDartPosition)
        Me.lblBDartPosition.Location = New System.Drawing.Point(8, 263)
        Me.lblBDartPosition.Name = "lblBDartPosition"
        Me.lblBDartPosition.Text = "Back Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblBDartPosition)
        Me.cmbBDartPosition.Location = New System.Drawing.Point(160, 260)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbBDartPosition.Tag = "cmbBDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbBDartPosition)
        Me.grpDarts1.Name = "grpDarts1"
        Me.grpDarts1.Size = New System.Drawing.Size(284, 292)
        Me.grpDarts1.Text = "Darts"
        Me.flpDarts.Controls.Add(Me.grpDarts1)
        Me.optFTorsoDarts0.Location = New System.Drawing.Point(8, 26)
        Me.optFTorsoDarts0.Name = "optFTorsoDarts0"
        Me.optFTorsoDarts0.Properties.Caption = "None"
        Me.optFTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts0.Properties.RadioGroupIndex = 0
        Me.optFTorsoDarts0.Size = New System.Drawing.Size(264, 20)
        Me.grpFTorsoDarts.Controls.Add(Me.optFTorsoDarts0)
        Me.optFTorsoDarts1.Location = New System.Drawing.Point(8, 52)
        Me.optFTorsoDarts1.Name = "optFTorsoDarts1"
        Me.optFTorsoDarts1.Properties.Caption = "One"
        Me.optFTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts1.Properties.RadioGroupIndex = 0
        Me.optFTorsoDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpFTorsoDarts.Controls.Add(Me.optFTorsoDarts1)
        Me.optFTorsoDarts2.Location = New System.Drawing.Point(8, 78)
        Me.optFTorsoDarts2.Name = "optFTorsoDarts2"
        Me.optFTorsoDarts2.Properties.Caption = "Two"
        Me.optFTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts2.Properties.RadioGroupIndex = 0
        Me.optFTorsoDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpFTorsoDarts.Controls.Add(Me.optFTorsoDarts2)
        Me.grpFTorsoDarts.Name = "grpFTorsoDarts"
        Me.grpFTorsoDarts.Size = New System.Drawing.Size(284, 110)
        Me.grpFTorsoDarts.Text = "Front Torso Darts"
        Me.flpDarts.Controls.Add(Me.grpFTorsoDarts)
        Me.optBTorsoDarts0.Location = New System.Drawing.Point(8, 26)
        Me.optBTorsoDarts0.Name = "optBTorsoDarts0"
        Me.optBTorsoDarts0.Properties.Caption = "None"
        Me.optBTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts0.Properties.RadioGroupIndex = 0
        Me.optBTorsoDarts0.Size = New System.Drawing.Size(264, 20)
        Me.grpBTorsoDarts.Controls.Add(Me.optBTorsoDarts0)
        Me.optBTorsoDarts1.Location = New System.Drawing.Point(8, 52)
        Me.optBTorsoDarts1.Name = "optBTorsoDarts1"
        Me.optBTorsoDarts1.Properties.Caption = "One"
        Me.optBTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts1.Properties.RadioGroupIndex = 0
        Me.optBTorsoDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpBTorsoDarts.Controls.Add(Me.optBTorsoDarts1)
        Me.optBTorsoDarts2.Location = New System.Drawing.Point(8, 78)
        Me.optBTorsoDarts2.Name = "optBTorsoDarts2"
        Me.optBTorsoDarts2.Properties.Caption = "Two"
        Me.optBTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts2.Properties.RadioGroupIndex = 0
        Me.optBTorsoDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpBTorsoDarts.Controls.Add(Me.optBTorsoDarts2)
        Me.grpBTorsoDarts.Name = "grpBTorsoDarts"
        Me.grpBTorsoDarts.Size = New System.Drawing.Size(284, 110)
        Me.grpBTorsoDarts.Text = "Back Torso Darts"
        Me.flpDarts.Controls.Add(Me.grpBTorsoDarts)
        Me.optFWaistDarts0.Location = New System.Drawing.Point(8, 26)
        Me.optFWaistDarts0.Name = "optFWaistDarts0"
        Me.optFWaistDarts0.Properties.Caption = "None"
        Me.optFWaistDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts0.Properties.RadioGroupIndex = 0
        Me.optFWaistDarts0.Size = New System.Drawing.Size(264, 20)
        Me.grpFWaistDarts.Controls.Add(Me.optFWaistDarts0)
        Me.optFWaistDarts1.Location = New System.Drawing.Point(8, 52)
        Me.optFWaistDarts1.Name = "optFWaistDarts1"
        Me.optFWaistDarts1.Properties.Caption = "One"
        Me.optFWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts1.Properties.RadioGroupIndex = 0
        Me.optFWaistDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpFWaistDarts.Controls.Add(Me.optFWaistDarts1)
        Me.optFWaistDarts2.Location = New System.Drawing.Point(8, 78)
        Me.optFWaistDarts2.Name = "optFWaistDarts2"
        Me.optFWaistDarts2.Properties.Caption = "Two"
        Me.optFWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts2.Properties.RadioGroupIndex = 0
        Me.optFWaistDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpFWaistDarts.Controls.Add(Me.optFWaistDarts2)
        Me.optFWaistDarts3.Location = New System.Drawing.Point(8, 104)
        Me.optFWaistDarts3.Name = "optFWaistDarts3"
        Me.optFWaistDarts3.Properties.Caption = "Three"
        Me.optFWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts3.Properties.RadioGroupIndex = 0
        Me.optFWaistDarts3.Size = New System.Drawing.Size(264, 20)
        Me.grpFWaistDarts.Controls.Add(Me.optFWaistDarts3)
        Me.grpFWaistDarts.Name = "grpFWaistDarts"
        Me.grpFWaistDarts.Size = New System.Drawing.Size(284, 136)
        Me.grpFWaistDarts.Text = "Front Waist Darts"
        Me.flpDarts.Controls.Add(Me.grpFWaistDarts)
        Me.optBWaistDarts1.Location = New System.Drawing.Point(8, 26)
        Me.optBWaistDarts1.Name = "optBWaistDarts1"
        Me.optBWaistDarts1.Properties.Caption = "One"
        Me.optBWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts1.Properties.RadioGroupIndex = 0
        Me.optBWaistDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpBWaistDarts.Controls.Add(Me.optBWaistDarts1)
        Me.optBWaistDarts2.Location = New System.Drawing.Point(8, 52)
        Me.optBWaistDarts2.Name = "optBWaistDarts2"
        Me.optBWaistDarts2.Properties.Caption = "Two"
        Me.optBWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts2.Properties.RadioGroupIndex = 0
        Me.optBWaistDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpBWaistDarts.Controls.Add(Me.optBWaistDarts2)
        Me.optBWaistDarts3.Location = New System.Drawing.Point(8, 78)
        Me.optBWaistDarts3.Name = "optBWaistDarts3"
        Me.optBWaistDarts3.Properties.Caption = "Three"
        Me.optBWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts3.Properties.RadioGroupIndex = 0
        Me.optBWaistDarts3.Size = New System.Drawing.Size(264, 20)
        Me.grpBWaistDarts.Controls.Add(Me.optBWaistDarts3)
        Me.grpBWaistDarts.Name = "grpBWaistDarts"
        Me.grpBWaistDarts.Size = New System.Drawing.Size(284, 110)
        Me.grpBWaistDarts.Text = "Back Waist Darts"
        Me.flpDarts.Controls.Add(Me.grpBWaistDarts)
        Me.optBDarts0.Location = New System.Drawing.Point(8, 26)
        Me.optBDarts0.Name = "optBDarts0"
        Me.optBDarts0.Properties.Caption = "No Darts"
        Me.optBDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts0.Properties.RadioGroupIndex = 0
        Me.optBDarts0.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts0)
        Me.optBDarts1.Location = New System.Drawing.Point(8, 52)
        Me.optBDarts1.Name = "optBDarts1"
        Me.optBDarts1.Properties.Caption = "Shoulder Dart"
        Me.optBDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts1.Properties.RadioGroupIndex = 0
        Me.optBDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts1)
        Me.optBDarts2.Location = New System.Drawing.Point(8, 78)
        Me.optBDarts2.Name = "optBDarts2"
        Me.optBDarts2.Properties.Caption = "Neck Dart"
        Me.optBDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts2.Properties.RadioGroupIndex = 0
        Me.optBDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts2)
        Me.optBDarts3.Location = New System.Drawing.Point(8, 104)
        Me.optBDarts3.Name = "optBDarts3"
        Me.optBDarts3.Properties.Caption = "Armscye Dart"
        Me.optBDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts3.Properties.RadioGroupIndex = 0
        Me.optBDarts3.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts3)
        Me.optBDarts4.Location = New System.Drawing.Point(8, 130)
        Me.optBDarts4.Name = "optBDarts4"
        Me.optBDarts4.Properties.Caption = "Center Dart"
        Me.optBDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts4.Properties.RadioGroupIndex = 0
        Me.optBDarts4.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts4)
        Me.grpBDarts.Name = "grpBDarts"
        Me.grpBDarts.Size = New System.Drawing.Size(284, 162)
        Me.grpBDarts.Text = "Back Darts"
        Me.flpDarts.Controls.Add(Me.grpBDarts)
        Me.tabNeckline.Name = "tabNeckline"
        Me.tabNeckline.Text = "Neckline and Collar"
        Me.flpNeckline.AutoScroll = True
        Me.flpNeckline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpNeckline.Name = "flpNeckline"
        Me.lblFacings.Location = New System.Drawing.Point(8, 29)
        Me.lblFacings.Name = "lblFacings"
        Me.lblFacings.Text = "Facings"
        Me.grpNeckline1.Controls.Add(Me.lblFacings)
        Me.cmbFacings.Location = New System.Drawing.Point(160, 26)
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFacings.Size = New System.Drawing.Size(110, 20)
        Me.cmbFacings.Tag = "cmbFacings"
        Me.grpNeckline1.Controls.Add(Me.cmbFacings)
        Me.lblCollar.Location = New System.Drawing.Point(8, 55)
        Me.lblCollar.Name = "lblCollar"
        Me.lblCollar.Text = "Collar"
        Me.grpNeckline1.Controls.Add(Me.lblCollar)
        Me.cmbCollar.Location = New System.Drawing.Point(160, 52)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Size = New System.Drawing.Size(110, 20)
        Me.cmbCollar.Tag = "cmbCollar"
        Me.grpNeckline1.Controls.Add(Me.cmbCollar)
        Me.lblFNeckDepth.Location = New System.Drawing.Point(8, 81)
        Me.lblFNeckDepth.Name = "lblFNeckDepth"
        Me.lblFNeckDepth.Text = "Front Neck Depth"
        Me.grpNeckline1.Controls.Add(Me.lblFNeckDepth)
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(160, 78)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbFNeckDepth.Tag = "cmbFNeckDepth"
        Me.grpNeckline1.Controls.Add(Me.cmbFNeckDepth)
        Me.lblBNeckDepth.Location = New System.Drawing.Point(8, 107)
        Me.lblBNeckDepth.Name = "lblBNeckDepth"
        Me.lblBNeckDepth.Text = "Back Neck Depth"
        Me.grpNeckline1.Controls.Add(Me.lblBNeckDepth)
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(160, 104)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbBNeckDepth.Tag = "cmbBNeckDepth"
        Me.grpNeckline1.Controls.Add(Me.cmbBNeckDepth)
        Me.lblNeckPoint.Location = New System.Drawing.Point(8, 133)
        Me.lblNeckPoint.Name = "lblNeckPoint"
        Me.lblNeckPoint.Text = "Neck Point"
        Me.grpNeckline1.Controls.Add(Me.lblNeckPoint)
        Me.cmbNeckPoint.Location = New System.Drawing.Point(160, 130)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbNeckPoint.Tag = "cmbNeckPoint"
        Me.grpNeckline1.Controls.Add(Me.cmbNeckPoint)
        Me.lblNeckWidth.Location = New System.Drawing.Point(8, 159)
        Me.lblNeckWidth.Name = "lblNeckWidth"
        Me.lblNeckWidth.Text = "Neck Width"
        Me.grpNeckline1.Controls.Add(Me.lblNeckWidth)
        Me.cmbNeckWidth.Location = New System.Drawing.Point(160, 156)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbNeckWidth.Tag = "cmbNeckWidth"
        Me.grpNeckline1.Controls.Add(Me.cmbNeckWidth)
        Me.lblNeckSplit.Location = New System.Drawing.Point(8, 185)
        Me.lblNeckSplit.Name = "lblNeckSplit"
        Me.lblNeckSplit.Text = "Neck Split"
        Me.grpNeckline1.Controls.Add(Me.lblNeckSplit)
        Me.cmbNeckSplit.Location = New System.Drawing.Point(160, 182)
        Me.cmbNeckSplit.Name = "cmbNeckSplit"
        Me.cmbNeckSplit.Size = New System.Drawing.Size(110, 20)
        Me.cmbNeckSplit.Tag = "cmbNeckSplit"
        Me.grpNeckline1.Controls.Add(Me.cmbNeckSplit)
        Me.grpNeckline1.Name = "grpNeckline1"
        Me.grpNeckline1.Size = New System.Drawing.Size(284, 214)
        Me.grpNeckline1.Text = "Neckline and Collar"
        Me.flpNeckline.Controls.Add(Me.grpNeckline1)
        Me.tabSleeves.Name = "tabSleeves"
        Me.tabSleeves.Text = "Sleeves"
        Me.flpSleeves.AutoScroll = True
        Me.flpSleeves.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpSleeves.Name = "flpSleeves"
        Me.lblSleeveHemWidth.Location = New System.Drawing.Point(8, 29)
        Me.lblSleeveHemWidth.Name = "lblSleeveHemWidth"
        Me.lblSleeveHemWidth.Text = "Sleeve Hem Width"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveHemWidth)
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(160, 26)
        Me.cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        Me.cmbSleeveHemWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveHemWidth.Tag = "cmbSleeveHemCir"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveHemWidth)
        Me.lblSleeveCuffWidth.Location = New System.Drawing.Point(8, 55)
        Me.lblSleeveCuffWidth.Name = "lblSleeveCuffWidth"
        Me.lblSleeveCuffWidth.Text = "Sleeve Cuff Width"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveCuffWidth)
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(160, 52)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveCuffWidth.Tag = "cmbSleeveCuffWidth"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.lblSleeveCuffLength.Location = New System.Drawing.Point(8, 81)
        Me.lblSleeveCuffLength.Name = "lblSleeveCuffLength"
        Me.lblSleeveCuffLength.Text = "Sleeve Cuff Length"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveCuffLength)
        Me.cmbSleeveCuffLength.Location = New System.Drawing.Point(160, 78)
        Me.cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        Me.cmbSleeveCuffLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveCuffLength.Tag = "cmbSleeveCuffLength"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveCuffLength)
        Me.lblSleeveCapHeight.Location = New System.Drawing.Point(8, 107)
        Me.lblSleeveCapHeight.Name = "lblSleeveCapHeight"
        Me.lblSleeveCapHeight.Text = "Sleeve Cap Height"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveCapHeight)
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(160, 104)
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCapHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveCapHeight.Tag = "cmbSleeveCapHeight"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveCapHeight)
        Me.lblSleeveElbowCirc.Location = New System.Drawing.Point(8, 133)
        Me.lblSleeveElbowCirc.Name = "lblSleeveElbowCirc"
        Me.lblSleeveElbowCirc.Text = "Sleeve Elbow Circ"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveElbowCirc)
        Me.cmbSleeveElbowCirc.Location = New System.Drawing.Point(160, 130)
        Me.cmbSleeveElbowCirc.Name = "cmbSleeveElbowCirc"
        Me.cmbSleeveElbowCirc.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveElbowCirc.Tag = "cmbSleeveElbowCir"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveElbowCirc)
        Me.lblSleeveElbowDepth.Location = New System.Drawing.Point(8, 159)
        Me.lblSleeveElbowDepth.Name = "lblSleeveElbowDepth"
        Me.lblSleeveElbowDepth.Text = "Sleeve Elbow Depth"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveElbowDepth)
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(160, 156)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveElbowDepth.Tag = "cmbSleeveElbowDepth"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.lblSleeveShort.Location = New System.Drawing.Point(8, 185)
        Me.lblSleeveShort.Name = "lblSleeveShort"
        Me.lblSleeveShort.Text = "Sleeve Short"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveShort)
        Me.cmbSleeveShort.Location = New System.Drawing.Point(160, 182)
        Me.cmbSleeveShort.Name = "cmbSleeveShort"
        Me.cmbSleeveShort.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveShort)
        Me.lblSleeveThree.Location = New System.Drawing.Point(8, 211)
        Me.lblSleeveThree.Name = "lblSleeveThree"
        Me.lblSleeveThree.Text = "Sleeve Three"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveThree)
        Me.cmbSleeveThree.Location = New System.Drawing.Point(160, 208)
        Me.cmbSleeveThree.Name = "cmbSleeveThree"
        Me.cmbSleeveThree.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveThree)
        Me.lblSleeveElbowLen.Location = New System.Drawing.Point(8, 237)
        Me.lblSleeveElbowLen.Name = "lblSleeveElbowLen"
        Me.lblSleeveElbowLen.Text = "Sleeve Elbow Length"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveElbowLen)
        Me.cmbSleeveElbowLen.Location = New System.Drawing.Point(160, 234)
        Me.cmbSleeveElbowLen.Name = "cmbSleeveElbowLen"
        Me.cmbSleeveElbowLen.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveElbowLen)
        Me.lblSleeveWrist.Location = New System.Drawing.Point(8, 263)
        Me.lblSleeveWrist.Name = "lblSleeveWrist"
        Me.lblSleeveWrist.Text = "Sleeve Wrist"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveWrist)
        Me.cmbSleeveWrist.Location = New System.Drawing.Point(160, 260)
        Me.cmbSleeveWrist.Name = "cmbSleeveWrist"
        Me.cmbSleeveWrist.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveWrist)
        Me.lblSleeveShortHem.Location = New System.Drawing.Point(8, 289)
        Me.lblSleeveShortHem.Name = "lblSleeveShortHem"
        Me.lblSleeveShortHem.Text = "Sleeve Short Hem"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveShortHem)
        Me.cmbSleeveShortHem.Location = New System.Drawing.Point(160, 286)
        Me.cmbSleeveShortHem.Name = "cmbSleeveShortHem"
        Me.cmbSleeveShortHem.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveShortHem)
        Me.lblSleeveThreeHem.Location = New System.Drawing.Point(8, 315)
        Me.lblSleeveThreeHem.Name = "lblSleeveThreeHem"
        Me.lblSleeveThreeHem.Text = "Sleeve Three Hem"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveThreeHem)
        Me.cmbSleeveThreeHem.Location = New System.Drawing.Point(160, 312)
        Me.cmbSleeveThreeHem.Name = "cmbSleeveThreeHem"
        Me.cmbSleeveThreeHem.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveThreeHem)
        Me.grpSleeves1.Name = "grpSleeves1"
        Me.grpSleeves1.Size = New System.Drawing.Size(284, 344)
        Me.grpSleeves1.Text = "Sleeves 1"
        Me.flpSleeves.Controls.Add(Me.grpSleeves1)
        Me.lblSleeveElbowHem.Location = New System.Drawing.Point(8, 29)
        Me.lblSleeveElbowHem.Name = "lblSleeveElbowHem"
        Me.lblSleeveElbowHem.Text = "Sleeve Elbow Hem"
        Me.grpSleeves2.Controls.Add(Me.lblSleeveElbowHem)
        Me.cmbSleeveElbowHem.Location = New System.Drawing.Point(160, 26)
        Me.cmbSleeveElbowHem.Name = "cmbSleeveElbowHem"
        Me.cmbSleeveElbowHem.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves2.Controls.Add(Me.cmbSleeveElbowHem)
        Me.lblSleeveWristHem.Location = New System.Drawing.Point(8, 55)
        Me.lblSleeveWristHem.Name = "lblSleeveWristHem"
        Me.lblSleeveWristHem.Text = "Sleeve Wrist Hem"
        Me.grpSleeves2.Controls.Add(Me.lblSleeveWristHem)
        Me.cmbSleeveWristHem.Location = New System.Drawing.Point(160, 52)
        Me.cmbSleeveWristHem.Name = "cmbSleeveWristHem"
        Me.cmbSleeveWristHem.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves2.Controls.Add(Me.cmbSleeveWristHem)
        Me.lblPantCapri.Location = New System.Drawing.Point(8, 81)
        Me.lblPantCapri.Name = "lblPantCapri"
        Me.lblPantCapri.Text = "Pant Capri"
        Me.grpSleeves2.Controls.Add(Me.lblPantCapri)
        Me.cmbPantCapri.Location = New System.Drawing.Point(160, 78)
        Me.cmbPantCapri.Name = "cmbPantCapri"
        Me.cmbPantCapri.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves2.Controls.Add(Me.cmbPantCapri)
        Me.lblPantCapriHem.Location = New System.Drawing.Point(8, 107)
        Me.lblPantCapriHem.Name = "lblPantCapriHem"
        Me.lblPantCapriHem.Text = "Pant Capri Hem"
        Me.grpSleeves2.Controls.Add(Me.lblPantCapriHem)
        Me.cmbPantCapriHem.Location = New System.Drawing.Point(160, 104)
        Me.cmbPantCapriHem.Name = "cmbPantCapriHem"
        Me.cmbPantCapriHem.Size = New System.Drawing.Size(110, 20)
        Me.grpSleeves2.Controls.Add(Me.cmbPantCapriHem)
        Me.lblShellSleeveLength.Location = New System.Drawing.Point(8, 133)
        Me.lblShellSleeveLength.Name = "lblShellSleeveLength"
        Me.lblShellSleeveLength.Text = "Shell Sleeve Length"
        Me.grpSleeves2.Controls.Add(Me.lblShellSleeveLength)
        Me.cmbShellSleeveLength.Location = New System.Drawing.Point(160, 130)
        Me.cmbShellSleeveLength.Name = "cmbShellSleeveLength"
        Me.cmbShellSleeveLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbShellSleeveLength.Tag = "cmbSleeveLength"
        Me.grpSleeves2.Controls.Add(Me.cmbShellSleeveLength)
        Me.lblShellSleeveHemCir.Location = New System.Drawing.Point(8, 159)
        Me.lblShellSleeveHemCir.Name = "lblShellSleeveHemCir"
        Me.lblShellSleeveHemCir.Text = "Shell Sleeve Hem Circ."
        Me.grpSleeves2.Controls.Add(Me.lblShellSleeveHemCir)
        Me.cmbShellSleeveHemCir.Location = New System.Drawing.Point(160, 156)
        Me.cmbShellSleeveHemCir.Name = "cmbShellSleeveHemCir"
        Me.cmbShellSleeveHemCir.Size = New System.Drawing.Size(110, 20)
        Me.cmbShellSleeveHemCir.Tag = "cmbSleeveHemCir"
        Me.grpSleeves2.Controls.Add(Me.cmbShellSleeveHemCir)
        Me.grpSleeves2.Name = "grpSleeves2"
        Me.grpSleeves2.Size = New System.Drawing.Size(284, 188)
        Me.grpSleeves2.Text = "Sleeves 2"
        Me.flpSleeves.Controls.Add(Me.grpSleeves2)
        Me.optSlvLength1.Location = New System.Drawing.Point(8, 26)
        Me.optSlvLength1.Name = "optSlvLength1"
        Me.optSlvLength1.Properties.Caption = "Short"
        Me.optSlvLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength1.Properties.RadioGroupIndex = 0
        Me.optSlvLength1.Size = New System.Drawing.Size(264, 20)
        Me.grpSlvLength.Controls.Add(Me.optSlvLength1)
        Me.optSlvLength2.Location = New System.Drawing.Point(8, 52)
        Me.optSlvLength2.Name = "optSlvLength2"
        Me.optSlvLength2.Properties.Caption = "Elbow"
        Me.optSlvLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength2.Properties.RadioGroupIndex = 0
        Me.optSlvLength2.Size = New System.Drawing.Size(264, 20)
        Me.grpSlvLength.Controls.Add(Me.optSlvLength2)
        Me.optSlvLength3.Location = New System.Drawing.Point(8, 78)
        Me.optSlvLength3.Name = "optSlvLength3"
        Me.optSlvLength3.Properties.Caption = "Three Quarter"
        Me.optSlvLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength3.Properties.RadioGroupIndex = 0
        Me.optSlvLength3.Size = New System.Drawing.Size(264, 20)
        Me.grpSlvLength.Controls.Add(Me.optSlvLength3)
        Me.optSlvLength4.Location = New System.Drawing.Point(8, 104)
        Me.optSlvLength4.Name = "optSlvLength4"
        Me.optSlvLength4.Properties.Caption = "Wrist"
        Me.optSlvLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength4.Properties.RadioGroupIndex = 0
        Me.optSlvLength4.Size = New System.Drawing.Size(264, 20)
        Me.grpSlvLength.Controls.Add(Me.optSlvLength4)
        Me.grpSlvLength.Name = "grpSlvLength"
        Me.grpSlvLength.Size = New System.Drawing.Size(284, 136)
        Me.grpSlvLength.Text = "Sleeve Length"
        Me.flpSleeves.Controls.Add(Me.grpSlvLength)
        Me.tabPockets.Name = "tabPockets"
        Me.tabPockets.Text = "Pockets"
        Me.flpPockets.AutoScroll = True
        Me.flpPockets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPockets.Name = "flpPockets"
        Me.lblPktBag.Location = New System.Drawing.Point(8, 29)
        Me.lblPktBag.Name = "lblPktBag"
        Me.lblPktBag.Text = "Pocket Bag"
        Me.grpPockets1.Controls.Add(Me.lblPktBag)
        Me.cmbPktBag.Location = New System.Drawing.Point(160, 26)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktBag.Tag = "cmbPktBag"
        Me.grpPockets1.Controls.Add(Me.cmbPktBag)
        Me.lblPktDepth.Location = New System.Drawing.Point(8, 55)
        Me.lblPktDepth.Name = "lblPktDepth"
        Me.lblPktDepth.Text = "Pocket Depth"
        Me.grpPockets1.Controls.Add(Me.lblPktDepth)
        Me.cmbPktDepth.Location = New System.Drawing.Point(160, 52)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktDepth.Tag = "cmbPktDepth"
        Me.grpPockets1.Controls.Add(Me.cmbPktDepth)
        Me.lblPktOpen.Location = New System.Drawing.Point(8, 81)
        Me.lblPktOpen.Name = "lblPktOpen"
        Me.lblPktOpen.Text = "Pocket Open"
        Me.grpPockets1.Controls.Add(Me.lblPktOpen)
        Me.cmbPktOpen.Location = New System.Drawing.Point(160, 78)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktOpen.Tag = "cmbPktOpen"
        Me.grpPockets1.Controls.Add(Me.cmbPktOpen)
        Me.grpPockets1.Name = "grpPockets1"
        Me.grpPockets1.Size = New System.Drawing.Size(284, 110)
        Me.grpPockets1.Text = "Pockets"
        Me.flpPockets.Controls.Add(Me.grpPockets1)
        Me.tabPants.Name = "tabPants"
        Me.tabPants.Text = "Pants and Legs"
        Me.flpPants.AutoScroll = True
        Me.flpPants.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPants.Name = "flpPants"
        Me.lblKneeDepth.Location = New System.Drawing.Point(8, 29)
        Me.lblKneeDepth.Name = "lblKneeDepth"
        Me.lblKneeDepth.Text = "Knee Depth"
        Me.grpPants1.Controls.Add(Me.lblKneeDepth)
        Me.cmbKneeDepth.Location = New System.Drawing.Point(160, 26)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbKneeDepth.Tag = "cmbKneeDepth"
        Me.grpPants1.Controls.Add(Me.cmbKneeDepth)
        Me.lblKneeWidth.Location = New System.Drawing.Point(8, 55)
        Me.lblKneeWidth.Name = "lblKneeWidth"
        Me.lblKneeWidth.Text = "Knee Width"
        Me.grpPants1.Controls.Add(Me.lblKneeWidth)
        Me.cmbKneeWidth.Location = New System.Drawing.Point(160, 52)
        Me.cmbKneeWidth.Name = "cmbKneeWidth"
        Me.cmbKneeWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbKneeWidth.Tag = "cmbKneeWidth"
        Me.grpPants1.Controls.Add(Me.cmbKneeWidth)
        Me.lblPantFlare.Location = New System.Drawing.Point(8, 81)
        Me.lblPantFlare.Name = "lblPantFlare"
        Me.lblPantFlare.Text = "Pant Flare"
        Me.grpPants1.Controls.Add(Me.lblPantFlare)
        Me.cmbPantFlare.Location = New System.Drawing.Point(160, 78)
        Me.cmbPantFlare.Name = "cmbPantFlare"
        Me.cmbPantFlare.Size = New System.Drawing.Size(110, 20)
        Me.cmbPantFlare.Tag = "cmbFlare"
        Me.grpPants1.Controls.Add(Me.cmbPantFlare)
        Me.lblPantShorts.Location = New System.Drawing.Point(8, 107)
        Me.lblPantShorts.Name = "lblPantShorts"
        Me.lblPantShorts.Text = "Pant Shorts"
        Me.grpPants1.Controls.Add(Me.lblPantShorts)
        Me.cmbPantShorts.Location = New System.Drawing.Point(160, 104)
        Me.cmbPantShorts.Name = "cmbPantShorts"
        Me.cmbPantShorts.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantShorts)
        Me.lblPantBermuda.Location = New System.Drawing.Point(8, 133)
        Me.lblPantBermuda.Name = "lblPantBermuda"
        Me.lblPantBermuda.Text = "Pant Bermuda"
        Me.grpPants1.Controls.Add(Me.lblPantBermuda)
        Me.cmbPantBermuda.Location = New System.Drawing.Point(160, 130)
        Me.cmbPantBermuda.Name = "cmbPantBermuda"
        Me.cmbPantBermuda.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantBermuda)
        Me.lblPantKnee.Location = New System.Drawing.Point(8, 159)
        Me.lblPantKnee.Name = "lblPantKnee"
        Me.lblPantKnee.Text = "Pant Knee"
        Me.grpPants1.Controls.Add(Me.lblPantKnee)
        Me.cmbPantKnee.Location = New System.Drawing.Point(160, 156)
        Me.cmbPantKnee.Name = "cmbPantKnee"
        Me.cmbPantKnee.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantKnee)
        Me.lblPantAnkle.Location = New System.Drawing.Point(8, 185)
        Me.lblPantAnkle.Name = "lblPantAnkle"
        Me.lblPantAnkle.Text = "Pant Ankle"
        Me.grpPants1.Controls.Add(Me.lblPantAnkle)
        Me.cmbPantAnkle.Location = New System.Drawing.Point(160, 182)
        Me.cmbPantAnkle.Name = "cmbPantAnkle"
        Me.cmbPantAnkle.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantAnkle)
        Me.lblPantShortsHem.Location = New System.Drawing.Point(8, 211)
        Me.lblPantShortsHem.Name = "lblPantShortsHem"
        Me.lblPantShortsHem.Text = "Pant Shorts Hem"
        Me.grpPants1.Controls.Add(Me.lblPantShortsHem)
        Me.cmbPantShortsHem.Location = New System.Drawing.Point(160, 208)
        Me.cmbPantShortsHem.Name = "cmbPantShortsHem"
        Me.cmbPantShortsHem.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantShortsHem)
        Me.lblPantBermudaHem.Location = New System.Drawing.Point(8, 237)
        Me.lblPantBermudaHem.Name = "lblPantBermudaHem"
        Me.lblPantBermudaHem.Text = "Pant Bermuda Hem"
        Me.grpPants1.Controls.Add(Me.lblPantBermudaHem)
        Me.cmbPantBermudaHem.Location = New System.Drawing.Point(160, 234)
        Me.cmbPantBermudaHem.Name = "cmbPantBermudaHem"
        Me.cmbPantBermudaHem.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantBermudaHem)
        Me.lblPantKneeHem.Location = New System.Drawing.Point(8, 263)
        Me.lblPantKneeHem.Name = "lblPantKneeHem"
        Me.lblPantKneeHem.Text = "Pant Knee Hem"
        Me.grpPants1.Controls.Add(Me.lblPantKneeHem)
        Me.cmbPantKneeHem.Location = New System.Drawing.Point(160, 260)
        Me.cmbPantKneeHem.Name = "cmbPantKneeHem"
        Me.cmbPantKneeHem.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantKneeHem)
        Me.lblPantAnkleHem.Location = New System.Drawing.Point(8, 289)
        Me.lblPantAnkleHem.Name = "lblPantAnkleHem"
        Me.lblPantAnkleHem.Text = "Pant Ankle Hem"
        Me.grpPants1.Controls.Add(Me.lblPantAnkleHem)
        Me.cmbPantAnkleHem.Location = New System.Drawing.Point(160, 286)
        Me.cmbPantAnkleHem.Name = "cmbPantAnkleHem"
        Me.cmbPantAnkleHem.Size = New System.Drawing.Size(110, 20)
        Me.grpPants1.Controls.Add(Me.cmbPantAnkleHem)
        Me.lblCrotchEase.Location = New System.Drawing.Point(8, 315)
        Me.lblCrotchEase.Name = "lblCrotchEase"
        Me.lblCrotchEase.Text = "Crotch Ease"
        Me.grpPants1.Controls.Add(Me.lblCrotchEase)
        Me.cmbCrotchEase.Location = New System.Drawing.Point(160, 312)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbCrotchEase.Tag = "cmbCrotchEase"
        Me.grpPants1.Controls.Add(Me.cmbCrotchEase)
        Me.grpPants1.Name = "grpPants1"
        Me.grpPants1.Size = New System.Drawing.Size(284, 344)
        Me.grpPants1.Text = "Pants and Legs 1"
        Me.flpPants.Controls.Add(Me.grpPants1)
        Me.lblPantHemMove.Location = New System.Drawing.Point(8, 29)
        Me.lblPantHemMove.Name = "lblPantHemMove"
        Me.lblPantHemMove.Text = "Pant Hem Move"
        Me.grpPants2.Controls.Add(Me.lblPantHemMove)
        Me.cmbPantHemMove.Location = New System.Drawing.Point(160, 26)
        Me.cmbPantHemMove.Name = "cmbPantHemMove"
        Me.cmbPantHemMove.Size = New System.Drawing.Size(110, 20)
        Me.cmbPantHemMove.Tag = "cmbPantHemMove"
        Me.grpPants2.Controls.Add(Me.cmbPantHemMove)
        Me.lblFCrotchExt.Location = New System.Drawing.Point(8, 55)
        Me.lblFCrotchExt.Name = "lblFCrotchExt"
        Me.lblFCrotchExt.Text = "Front Crotch Extension"
        Me.grpPants2.Controls.Add(Me.lblFCrotchExt)
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(160, 52)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbFCrotchExt.Tag = "cmbFCrotchExt"
        Me.grpPants2.Controls.Add(Me.cmbFCrotchExt)
        Me.lblBCrotchExt.Location = New System.Drawing.Point(8, 81)
        Me.lblBCrotchExt.Name = "lblBCrotchExt"
        Me.lblBCrotchExt.Text = "Back Crotch Extension"
        Me.grpPants2.Controls.Add(Me.lblBCrotchExt)
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(160, 78)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbBCrotchExt.Tag = "cmbBCrotchExt"
        Me.grpPants2.Controls.Add(Me.cmbBCrotchExt)
        Me.lblShellKneeDepth.Location = New System.Drawing.Point(8, 107)
        Me.lblShellKneeDepth.Name = "lblShellKneeDepth"
        Me.lblShellKneeDepth.Text = "Shell Knee Depth"
        Me.grpPants2.Controls.Add(Me.lblShellKneeDepth)
        Me.cmbShellKneeDepth.Location = New System.Drawing.Point(160, 104)
        Me.cmbShellKneeDepth.Name = "cmbShellKneeDepth"
        Me.cmbShellKneeDepth.Size = New System.Drawing.Size(110, 20)
        Me.grpPants2.Controls.Add(Me.cmbShellKneeDepth)
        Me.lblShellKneeWidth.Location = New System.Drawing.Point(8, 133)
        Me.lblShellKneeWidth.Name = "lblShellKneeWidth"
        Me.lblShellKneeWidth.Text = "Shell Knee Width"
        Me.grpPants2.Controls.Add(Me.lblShellKneeWidth)
        Me.cmbShellKneeWidth.Location = New System.Drawing.Point(160, 130)
        Me.cmbShellKneeWidth.Name = "cmbShellKneeWidth"
        Me.cmbShellKneeWidth.Size = New System.Drawing.Size(110, 20)
        Me.grpPants2.Controls.Add(Me.cmbShellKneeWidth)
        Me.lblShellPantLength.Location = New System.Drawing.Point(8, 159)
        Me.lblShellPantLength.Name = "lblShellPantLength"
        Me.lblShellPantLength.Text = "Shell Pant Length"
        Me.grpPants2.Controls.Add(Me.lblShellPantLength)
        Me.cmbShellPantLength.Location = New System.Drawing.Point(160, 156)
        Me.cmbShellPantLength.Name = "cmbShellPantLength"
        Me.cmbShellPantLength.Size = New System.Drawing.Size(110, 20)
        Me.grpPants2.Controls.Add(Me.cmbShellPantLength)
        Me.lblShellPantHemCir.Location = New System.Drawing.Point(8, 185)
        Me.lblShellPantHemCir.Name = "lblShellPantHemCir"
        Me.lblShellPantHemCir.Text = "Shell Pant Hem Circ."
        Me.grpPants2.Controls.Add(Me.lblShellPantHemCir)
        Me.cmbShellPantHemCir.Location = New System.Drawing.Point(160, 182)
        Me.cmbShellPantHemCir.Name = "cmbShellPantHemCir"
        Me.cmbShellPantHemCir.Size = New System.Drawing.Size(110, 20)
        Me.grpPants2.Controls.Add(Me.cmbShellPantHemCir)
        Me.grpPants2.Name = "grpPants2"
        Me.grpPants2.Size = New System.Drawing.Size(284, 214)
        Me.grpPants2.Text = "Pants and Legs 2"
        Me.flpPants.Controls.Add(Me.grpPants2)
        Me.optPantLength1.Location = New System.Drawing.Point(8, 26)
        Me.optPantLength1.Name = "optPantLength1"
        Me.optPantLength1.Properties.Caption = "Shorts"
        Me.optPantLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength1.Properties.RadioGroupIndex = 0
        Me.optPantLength1.Size = New System.Drawing.Size(264, 20)
        Me.grpPantLength.Controls.Add(Me.optPantLength1)
        Me.optPantLength2.Location = New System.Drawing.Point(8, 52)
        Me.optPantLength2.Name = "optPantLength2"
        Me.optPantLength2.Properties.Caption = "Bermuda"
        Me.optPantLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength2.Properties.RadioGroupIndex = 0
        Me.optPantLength2.Size = New System.Drawing.Size(264, 20)
        Me.grpPantLength.Controls.Add(Me.optPantLength2)
        Me.optPantLength3.Location = New System.Drawing.Point(8, 78)
        Me.optPantLength3.Name = "optPantLength3"
        Me.optPantLength3.Properties.Caption = "Knee"
        Me.optPantLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength3.Properties.RadioGroupIndex = 0
        Me.optPantLength3.Size = New System.Drawing.Size(264, 20)
        Me.grpPantLength.Controls.Add(Me.optPantLength3)
        Me.optPantLength4.Location = New System.Drawing.Point(8, 104)
        Me.optPantLength4.Name = "optPantLength4"
        Me.optPantLength4.Properties.Caption = "Capri"
        Me.optPantLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength4.Properties.RadioGroupIndex = 0
        Me.optPantLength4.Size = New System.Drawing.Size(264, 20)
        Me.grpPantLength.Controls.Add(Me.optPantLength4)
        Me.optPantLength5.Location = New System.Drawing.Point(8, 130)
        Me.optPantLength5.Name = "optPantLength5"
        Me.optPantLength5.Properties.Caption = "Pant"
        Me.optPantLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantLength5.Properties.RadioGroupIndex = 0
        Me.optPantLength5.Size = New System.Drawing.Size(264, 20)
        Me.grpPantLength.Controls.Add(Me.optPantLength5)
        Me.grpPantLength.Name = "grpPantLength"
        Me.grpPantLength.Size = New System.Drawing.Size(284, 162)
        Me.grpPantLength.Text = "Pant Length"
        Me.flpPants.Controls.Add(Me.grpPantLength)
        Me.optPantCut1.Location = New System.Drawing.Point(8, 26)
        Me.optPantCut1.Name = "optPantCut1"
        Me.optPantCut1.Properties.Caption = "Slack Cut"
        Me.optPantCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantCut1.Properties.RadioGroupIndex = 0
        Me.optPantCut1.Size = New System.Drawing.Size(264, 20)
        Me.grpPantCut.Controls.Add(Me.optPantCut1)
        Me.optPantCut2.Location = New System.Drawing.Point(8, 52)
        Me.optPantCut2.Name = "optPantCut2"
        Me.optPantCut2.Properties.Caption = "Trousers Cut"
        Me.optPantCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantCut2.Properties.RadioGroupIndex = 0
        Me.optPantCut2.Size = New System.Drawing.Size(264, 20)
        Me.grpPantCut.Controls.Add(Me.optPantCut2)
        Me.optPantCut3.Location = New System.Drawing.Point(8, 78)
        Me.optPantCut3.Name = "optPantCut3"
        Me.optPantCut3.Properties.Caption = "Jeans Cut"
        Me.optPantCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantCut3.Properties.RadioGroupIndex = 0
        Me.optPantCut3.Size = New System.Drawing.Size(264, 20)
        Me.grpPantCut.Controls.Add(Me.optPantCut3)
        Me.grpPantCut.Name = "grpPantCut"
        Me.grpPantCut.Size = New System.Drawing.Size(284, 110)
        Me.grpPantCut.Text = "Pant Cut"
        Me.flpPants.Controls.Add(Me.grpPantCut)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Text = "Closures and Details"
        Me.flpDetails.AutoScroll = True
        Me.flpDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDetails.Name = "flpDetails"
        Me.lblHem.Location = New System.Drawing.Point(8, 29)
        Me.lblHem.Name = "lblHem"
        Me.lblHem.Text = "Hem"
        Me.grpDetails1.Controls.Add(Me.lblHem)
        Me.cmbHem.Location = New System.Drawing.Point(160, 26)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Size = New System.Drawing.Size(110, 20)
        Me.cmbHem.Tag = "cmbHemWidth"
        Me.grpDetails1.Controls.Add(Me.cmbHem)
        Me.grpDetails1.Name = "grpDetails1"
        Me.grpDetails1.Size = New System.Drawing.Size(284, 58)
        Me.grpDetails1.Text = "Closures and Details"
        Me.flpDetails.Controls.Add(Me.grpDetails1)
        Me.tabShaping.Name = "tabShaping"
        Me.tabShaping.Text = "Shaping"
        Me.flpShaping.AutoScroll = True
        Me.flpShaping.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpShaping.Name = "flpShaping"
        Me.lblBArmUpDown.Location = New System.Drawing.Point(8, 29)
        Me.lblBArmUpDown.Name = "lblBArmUpDown"
        Me.lblBArmUpDown.Text = "Back Arm Up Down"
        Me.grpShapeBArm.Controls.Add(Me.lblBArmUpDown)
        Me.seBArmUpDown.Location = New System.Drawing.Point(160, 26)
        Me.seBArmUpDown.Name = "seBArmUpDown"
        Me.seBArmUpDown.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeBArm.Controls.Add(Me.seBArmUpDown)
        Me.lblBArmLeftRight.Location = New System.Drawing.Point(8, 55)
        Me.lblBArmLeftRight.Name = "lblBArmLeftRight"
        Me.lblBArmLeftRight.Text = "Back Arm Left Right"
        Me.grpShapeBArm.Controls.Add(Me.lblBArmLeftRight)
        Me.seBArmLeftRight.Location = New System.Drawing.Point(160, 52)
        Me.seBArmLeftRight.Name = "seBArmLeftRight"
        Me.seBArmLeftRight.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeBArm.Controls.Add(Me.seBArmLeftRight)
        Me.grpShapeBArm.Name = "grpShapeBArm"
        Me.grpShapeBArm.Size = New System.Drawing.Size(284, 84)
        Me.grpShapeBArm.Text = "Back Arm"
        Me.flpShaping.Controls.Add(Me.grpShapeBArm)
        Me.lblFArmUpDown.Location = New System.Drawing.Point(8, 29)
        Me.lblFArmUpDown.Name = "lblFArmUpDown"
        Me.lblFArmUpDown.Text = "Front Arm Up Down"
        Me.grpShapeFArm.Controls.Add(Me.lblFArmUpDown)
        Me.seFArmUpDown.Location = New System.Drawing.Point(160, 26)
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeFArm.Controls.Add(Me.seFArmUpDown)
        Me.lblFArmLeftRight.Location = New System.Drawing.Point(8, 55)
        Me.lblFArmLeftRight.Name = "lblFArmLeftRight"
        Me.lblFArmLeftRight.Text = "Front Arm Left Right"
        Me.grpShapeFArm.Controls.Add(Me.lblFArmLeftRight)
        Me.seFArmLeftRight.Location = New System.Drawing.Point(160, 52)
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmLeftRight.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeFArm.Controls.Add(Me.seFArmLeftRight)
        Me.grpShapeFArm.Name = "grpShapeFArm"
        Me.grpShapeFArm.Size = New System.Drawing.Size(284, 84)
        Me.grpShapeFArm.Text = "Front Arm"
        Me.flpShaping.Controls.Add(Me.grpShapeFArm)
        Me.lblBPantUpDown.Location = New System.Drawing.Point(8, 29)
        Me.lblBPantUpDown.Name = "lblBPantUpDown"
        Me.lblBPantUpDown.Text = "Back Pant Up Down"
        Me.grpShapeBPant.Controls.Add(Me.lblBPantUpDown)
        Me.seBPantUpDown.Location = New System.Drawing.Point(160, 26)
        Me.seBPantUpDown.Name = "seBPantUpDown"
        Me.seBPantUpDown.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeBPant.Controls.Add(Me.seBPantUpDown)
        Me.lblBPantLeftRight.Location = New System.Drawing.Point(8, 55)
        Me.lblBPantLeftRight.Name = "lblBPantLeftRight"
        Me.lblBPantLeftRight.Text = "Back Pant Left Right"
        Me.grpShapeBPant.Controls.Add(Me.lblBPantLeftRight)
        Me.seBPantLeftRight.Location = New System.Drawing.Point(160, 52)
        Me.seBPantLeftRight.Name = "seBPantLeftRight"
        Me.seBPantLeftRight.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeBPant.Controls.Add(Me.seBPantLeftRight)
        Me.grpShapeBPant.Name = "grpShapeBPant"
        Me.grpShapeBPant.Size = New System.Drawing.Size(284, 84)
        Me.grpShapeBPant.Text = "Back Pant"
        Me.flpShaping.Controls.Add(Me.grpShapeBPant)
        Me.lblFPantUpDown.Location = New System.Drawing.Point(8, 29)
        Me.lblFPantUpDown.Name = "lblFPantUpDown"
        Me.lblFPantUpDown.Text = "Front Pant Up Down"
        Me.grpShapeFPant.Controls.Add(Me.lblFPantUpDown)
        Me.seFPantUpDown.Location = New System.Drawing.Point(160, 26)
        Me.seFPantUpDown.Name = "seFPantUpDown"
        Me.seFPantUpDown.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeFPant.Controls.Add(Me.seFPantUpDown)
        Me.lblFPantLeftRight.Location = New System.Drawing.Point(8, 55)
        Me.lblFPantLeftRight.Name = "lblFPantLeftRight"
        Me.lblFPantLeftRight.Text = "Front Pant Left Right"
        Me.grpShapeFPant.Controls.Add(Me.lblFPantLeftRight)
        Me.seFPantLeftRight.Location = New System.Drawing.Point(160, 52)
        Me.seFPantLeftRight.Name = "seFPantLeftRight"
        Me.seFPantLeftRight.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeFPant.Controls.Add(Me.seFPantLeftRight)
        Me.grpShapeFPant.Name = "grpShapeFPant"
        Me.grpShapeFPant.Size = New System.Drawing.Size(284, 84)
        Me.grpShapeFPant.Text = "Front Pant"
        Me.flpShaping.Controls.Add(Me.grpShapeFPant)
        Me.tabBody.Controls.Add(Me.flpBody)
        Me.tabDarts.Controls.Add(Me.flpDarts)
        Me.tabNeckline.Controls.Add(Me.flpNeckline)
        Me.tabSleeves.Controls.Add(Me.flpSleeves)
        Me.tabPockets.Controls.Add(Me.flpPockets)
        Me.tabPants.Controls.Add(Me.flpPants)
        Me.tabDetails.Controls.Add(Me.flpDetails)
        Me.tabShaping.Controls.Add(Me.flpShaping)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Text = "Notes"
        Me.rtfNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfNotes.Name = "rtfNotes"
        Me.tabNotes.Controls.Add(Me.rtfNotes)
        Me.tabDefaults.Name = "tabDefaults"
        Me.tabDefaults.Text = "Defaults"
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.tabDefaults.Controls.Add(Me.rtfDefaults)
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        Me.PrintableComponentLink1.Component = Me.rtfDefaults
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabBody, Me.tabDarts, Me.tabNeckline, Me.tabSleeves, Me.tabPockets, Me.tabPants, Me.tabDetails, Me.tabShaping, Me.tabNotes, Me.tabDefaults})
        Me.tabAll.SelectedTabPage = Me.tabBody
        '
        'frmDefaults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmDefaults"
        Me.Text = "Defaults"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFTorsoDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBTorsoDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSleeves1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSleeves2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPants2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDetails1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShapeBArm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShapeFArm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShapeBPant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShapeFPant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents barMain As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabBody As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpBody As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpBody1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSeams As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCfExtension As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCbExtension As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWaistband As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChestEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWaistEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSideArmPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblArmhole As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTummyAdj As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpBody2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblShoulderLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSsMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCfDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCbDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSsDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLowWaist As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipShape As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShellLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabDarts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpDarts As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpDarts1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFUDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBUDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBShoulderDartLen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDartWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTorsoDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBTorsoDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpFTorsoDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBTorsoDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpFWaistDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBWaistDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabNeckline As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpNeckline As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpNeckline1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFacings As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCollar As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFNeckDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBNeckDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNeckPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNeckWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNeckSplit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabSleeves As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpSleeves As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpSleeves1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSleeveHemWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveCuffWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveCuffLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveCapHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveElbowCirc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveElbowDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveShort As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveThree As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveElbowLen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveWrist As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveShortHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveThreeHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpSleeves2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSleeveElbowHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveWristHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantCapri As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantCapriHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShellSleeveLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShellSleeveHemCir As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpSlvLength As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabPockets As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpPockets As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpPockets1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPktBag As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabPants As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpPants As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpPants1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblKneeDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblKneeWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantFlare As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantShorts As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantBermuda As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantKnee As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantAnkle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantShortsHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantBermudaHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantKneeHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantAnkleHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCrotchEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpPants2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPantHemMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShellKneeDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShellKneeWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShellPantLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShellPantHemCir As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpPantLength As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpPantCut As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpDetails As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpDetails1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabShaping As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpShaping As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpShapeBArm As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblBArmUpDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBArmLeftRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpShapeFArm As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFArmUpDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFArmLeftRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpShapeBPant As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblBPantUpDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBPantLeftRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpShapeFPant As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFPantUpDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFPantLeftRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabNotes As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDefaults As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents rtfNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFacings As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistband As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveHemWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCuffWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCuffLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCapHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowCirc As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktBag As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktOpen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optSlvLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbSleeveShort As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveThree As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveWrist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveShortHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveThreeHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveWristHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantShorts As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantBermuda As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantKnee As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantCapri As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantAnkle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantShortsHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantBermudaHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantKneeHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantCapriHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantAnkleHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkZeroEase As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbFNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckSplit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideArmPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbArmhole As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbTummyAdj As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShellSleeveLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShellSleeveHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBShoulderDartLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFTorsoDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBTorsoDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSsMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCbDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSsDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLowWaist As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipShape As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShellKneeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShellKneeWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShellPantLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShellPantHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShellLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optFTorsoDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkWildCut As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantLeftRight As DevExpress.XtraEditors.SpinEdit

End Class
