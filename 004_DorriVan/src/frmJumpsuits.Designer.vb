<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJumpsuits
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
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDefaults = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGuideSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCalc = New DevExpress.XtraBars.BarEditItem()
        Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEase = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDecimal = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSort = New DevExpress.XtraBars.BarCheckItem()
        Me.tbSloper = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlSketch = New System.Windows.Forms.Panel()
        Me.flpStyles = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblMainStyles = New DevExpress.XtraEditors.LabelControl()
        Me.lblFNeckStyles = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveStyles = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveCuffs = New DevExpress.XtraEditors.LabelControl()
        Me.lblCollarStyles = New DevExpress.XtraEditors.LabelControl()
        Me.tabBody = New DevExpress.XtraTab.XtraTabPage()
        Me.flpBody = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpBody1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblStretch = New DevExpress.XtraEditors.LabelControl()
        Me.lblSideArmPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblArmhole = New DevExpress.XtraEditors.LabelControl()
        Me.lblLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipShape = New DevExpress.XtraEditors.LabelControl()
        Me.lblChestEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblWaistEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipEase = New DevExpress.XtraEditors.LabelControl()
        Me.grpBody2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblSeams = New DevExpress.XtraEditors.LabelControl()
        Me.grpPStyle = New DevExpress.XtraEditors.GroupControl()
        Me.tabDarts = New DevExpress.XtraTab.XtraTabPage()
        Me.flpDarts = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpDarts1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblShoulderDartPos = New DevExpress.XtraEditors.LabelControl()
        Me.lblBShoulderDartLen = New DevExpress.XtraEditors.LabelControl()
        Me.lblFLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblFUDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBUDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTorsoDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblBTorsoDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblDartWidth = New DevExpress.XtraEditors.LabelControl()
        Me.grpFDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpBDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpFTorsoDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpBTorsoDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpFWaistDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpBWaistDarts = New DevExpress.XtraEditors.GroupControl()
        Me.tabNeckline = New DevExpress.XtraTab.XtraTabPage()
        Me.flpNeckline = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpNeckline1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFNeckDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblBNeckDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblNeckPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblNeckWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblNeckSplit = New DevExpress.XtraEditors.LabelControl()
        Me.lblCollar = New DevExpress.XtraEditors.LabelControl()
        Me.lblCollarBandWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblCollarBandHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblCollarPoints = New DevExpress.XtraEditors.LabelControl()
        Me.lblCollarSpread = New DevExpress.XtraEditors.LabelControl()
        Me.lblNotchWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblNotchDepth = New DevExpress.XtraEditors.LabelControl()
        Me.grpNeckline2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblNotchPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblLapelAngle = New DevExpress.XtraEditors.LabelControl()
        Me.lblLapelWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblPeakDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblNotchAngle = New DevExpress.XtraEditors.LabelControl()
        Me.lblFacings = New DevExpress.XtraEditors.LabelControl()
        Me.grpBNeck = New DevExpress.XtraEditors.GroupControl()
        Me.grpCollarLine = New DevExpress.XtraEditors.GroupControl()
        Me.grpShawlNotchType = New DevExpress.XtraEditors.GroupControl()
        Me.grpNotchType = New DevExpress.XtraEditors.GroupControl()
        Me.grpRollType = New DevExpress.XtraEditors.GroupControl()
        Me.grpLapelShape = New DevExpress.XtraEditors.GroupControl()
        Me.grpLapel = New DevExpress.XtraEditors.GroupControl()
        Me.tabSleeves = New DevExpress.XtraTab.XtraTabPage()
        Me.flpSleeves = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpSleeves1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblCuffWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveHemCir = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveCuffWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveCuffLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveCapHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveHemWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveFlare = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveElbowCir = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleeveElbowDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSleevePleatWidth = New DevExpress.XtraEditors.LabelControl()
        Me.grpSleeves2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblCapEaseCaption = New DevExpress.XtraEditors.LabelControl()
        Me.grpUnderarmSeam = New DevExpress.XtraEditors.GroupControl()
        Me.grpSleeveHemShape = New DevExpress.XtraEditors.GroupControl()
        Me.grpSlvLength = New DevExpress.XtraEditors.GroupControl()
        Me.tabPockets = New DevExpress.XtraTab.XtraTabPage()
        Me.flpPockets = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpPockets1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblLPocketHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktOpen = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktBag = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket8 = New DevExpress.XtraEditors.LabelControl()
        Me.grpPockets2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPktWidth1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight6 = New DevExpress.XtraEditors.LabelControl()
        Me.grpPockets3 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPktWidth7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth8 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight8 = New DevExpress.XtraEditors.LabelControl()
        Me.grpLPocket = New DevExpress.XtraEditors.GroupControl()
        Me.tabPants = New DevExpress.XtraTab.XtraTabPage()
        Me.flpPants = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpPants1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFlare = New DevExpress.XtraEditors.LabelControl()
        Me.lblCrotchWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblKneeDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblKneeWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantHemMove = New DevExpress.XtraEditors.LabelControl()
        Me.lblFCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblBCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblCrotchEase = New DevExpress.XtraEditors.LabelControl()
        Me.grpPantCut = New DevExpress.XtraEditors.GroupControl()
        Me.grpLeotardLegCut = New DevExpress.XtraEditors.GroupControl()
        Me.grpLegCut = New DevExpress.XtraEditors.GroupControl()
        Me.grpWaistFit = New DevExpress.XtraEditors.GroupControl()
        Me.grpPantLength = New DevExpress.XtraEditors.GroupControl()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.flpDetails = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpDetails1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPleatWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblZipperType = New DevExpress.XtraEditors.LabelControl()
        Me.lblFlounceWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblButton = New DevExpress.XtraEditors.LabelControl()
        Me.lblCasingWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblFYokeDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblBYokeDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblHemCir = New DevExpress.XtraEditors.LabelControl()
        Me.lblHem = New DevExpress.XtraEditors.LabelControl()
        Me.grpDetails2 = New DevExpress.XtraEditors.GroupControl()
        Me.grpClosure = New DevExpress.XtraEditors.GroupControl()
        Me.grpBClosure = New DevExpress.XtraEditors.GroupControl()
        Me.grpYokeStyle = New DevExpress.XtraEditors.GroupControl()
        Me.grpYokeSeam = New DevExpress.XtraEditors.GroupControl()
        Me.grpPlacket = New DevExpress.XtraEditors.GroupControl()
        Me.grpHemShape = New DevExpress.XtraEditors.GroupControl()
        Me.grpHem = New DevExpress.XtraEditors.GroupControl()
        Me.tabShaping = New DevExpress.XtraTab.XtraTabPage()
        Me.flpShaping = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpShapeBNeck = New DevExpress.XtraEditors.GroupControl()
        Me.lblBNeckUpDown = New DevExpress.XtraEditors.LabelControl()
        Me.lblBNeckLeftRight = New DevExpress.XtraEditors.LabelControl()
        Me.grpShapeFNeck = New DevExpress.XtraEditors.GroupControl()
        Me.lblFNeckUpDown = New DevExpress.XtraEditors.LabelControl()
        Me.lblFNeckLeftRight = New DevExpress.XtraEditors.LabelControl()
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
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDimensions = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDefaults = New DevExpress.XtraTab.XtraTabPage()
        Me.lstMainStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.lstFNeckStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.lstSleeveStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.lstSleeveCuffs = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.lstCollarStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDimensions = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDefaults = New DevExpress.XtraRichEdit.RichEditControl()
        Me.optPantCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPleatWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbZipperType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkBKickPleat = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFlounceWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkCfBoxPleat = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCbBoxPleat = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbFNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckSplit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbButton = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCasingWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderDartPos = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBShoulderDartLen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFTorsoDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBTorsoDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideArmPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbArmhole = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFYokeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBYokeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHemCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPantHemMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLPocketHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktOpen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktBag = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveHemCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCuffLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveCapHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveHemWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleeveElbowDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSleevePleatWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCollar = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCollarBandWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCollarBandHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCollarPoints = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCollarSpread = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNotchWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNotchDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNotchPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLapelAngle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLapelWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPeakDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNotchAngle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbChestEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFacings = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optLeotardLegCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLeotardLegCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLeotardLegCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLeotardLegCut4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPStyle1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPStyle2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBNeck1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBNeck2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBNeck3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBNeck4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBNeck5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure14 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBClosure4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFDarts4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts9 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkFYoke = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBYoke = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeStyle1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeStyle2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeStyle3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeStyle4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeSeam1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeSeam2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeSeam3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeSeam4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYokeSeam5 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCollarBand = New DevExpress.XtraEditors.CheckEdit()
        Me.optCollarLine1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optCollarLine2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optShawlNotchType1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optShawlNotchType2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optShawlNotchType3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optNotchType1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optNotchType2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRollType1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRollType2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRollType3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRollType4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLapelShape1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLapelShape2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLapel1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLapel2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLapel3 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdCapReset = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCapDown = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCapUp = New DevExpress.XtraEditors.SimpleButton()
        Me.optUnderarmSeam1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnderarmSeam2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnderarmSeam3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnderarmSeam4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSleeveHemShape1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSleeveHemShape2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSleeveHemShape3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSleeveHemShape4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSlvLength1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSlvLength2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSlvLength3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSlvLength4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPlacket0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPlacket1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPlacket2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSleeveGusset = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDetachable = New DevExpress.XtraEditors.CheckEdit()
        Me.chkShoulderPlacket = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLPocket10 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFTorsoDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFTorsoDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFTorsoDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBTorsoDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBTorsoDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBTorsoDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemShape1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemShape2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemShape3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemShape4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHemShape5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optHem5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantLength5 = New DevExpress.XtraEditors.CheckEdit()
        Me.lblCapEase = New FocusedTextBox.FocusedTextBox()
        Me.chkPantGusset = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbPocket1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.seBNeckUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBNeckLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFNeckUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFNeckLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.btnFNeckReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBNeckReset = New DevExpress.XtraEditors.SimpleButton()
        Me.seBArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.btnFArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.seBPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.btnFPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBPantReset = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBody2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFTorsoDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBTorsoDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNeckline2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBNeck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCollarLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShawlNotchType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNotchType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpRollType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLapelShape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLapel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSleeves1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSleeves2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpUnderarmSeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSleeveHemShape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLPocket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLeotardLegCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLegCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpWaistFit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDetails1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDetails2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpYokeStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpYokeSeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPlacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHemShape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShapeBNeck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShapeFNeck, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc, Me.tbFullScreen, Me.tbZoomAll, Me.tbZoomWin, Me.tbEase, Me.tbDecimal, Me.chkSort, Me.tbSloper})
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        Me.barTools.MaxItemId = 15
        Me.barMain.BarName = "barMain"
        Me.barMain.DockCol = 0
        Me.barMain.DockRow = 0
        Me.barMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbHome), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCharts), New DevExpress.XtraBars.LinkPersistInfo(Me.tbDefaults), New DevExpress.XtraBars.LinkPersistInfo(Me.tbGuideSheet), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSave), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.tbHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCalc), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFullScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomAll), New DevExpress.XtraBars.LinkPersistInfo(Me.tbZoomWin), New DevExpress.XtraBars.LinkPersistInfo(Me.tbEase), New DevExpress.XtraBars.LinkPersistInfo(Me.tbDecimal), New DevExpress.XtraBars.LinkPersistInfo(Me.chkSort), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSloper)})
        Me.barMain.OptionsBar.DrawDragBorder = False
        Me.barMain.OptionsBar.UseWholeRow = True
        Me.barMain.Text = "Tools"
        Me.tbHome.Caption = "Home"
        Me.tbHome.Id = 0
        Me.tbHome.Name = "tbHome"
        Me.tbHome.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbHome.Tag = "tbHome"
        Me.tbCharts.Caption = "Charts"
        Me.tbCharts.Id = 1
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbCharts.Tag = "tbCharts"
        Me.tbDefaults.Caption = "Defaults"
        Me.tbDefaults.Id = 2
        Me.tbDefaults.Name = "tbDefaults"
        Me.tbDefaults.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbDefaults.Tag = "tbDefaults"
        Me.tbGuideSheet.Caption = "Guide Sheet"
        Me.tbGuideSheet.Id = 3
        Me.tbGuideSheet.Name = "tbGuideSheet"
        Me.tbGuideSheet.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbGuideSheet.Tag = "tbGuideSheet"
        Me.tbSave.Caption = "Save"
        Me.tbSave.Id = 4
        Me.tbSave.Name = "tbSave"
        Me.tbSave.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbSave.Tag = "tbSave"
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.Id = 5
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbPrint.Tag = "tbPrint"
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.Id = 6
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbHelp.Tag = "tbHelp"
        Me.tbCalc.Caption = "Calculator"
        Me.tbCalc.Id = 7
        Me.tbCalc.Name = "tbCalc"
        Me.tbCalc.Edit = Me.RepositoryItemCalcEdit1
        Me.tbCalc.EditWidth = 100
        Me.tbFullScreen.Caption = "Full Screen"
        Me.tbFullScreen.Id = 8
        Me.tbFullScreen.Name = "tbFullScreen"
        Me.tbFullScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbFullScreen.Tag = "tbFullScreen"
        Me.tbZoomAll.Caption = "Zoom All"
        Me.tbZoomAll.Id = 9
        Me.tbZoomAll.Name = "tbZoomAll"
        Me.tbZoomAll.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbZoomAll.Tag = "tbZoomAll"
        Me.tbZoomWin.Caption = "Zoom Window"
        Me.tbZoomWin.Id = 10
        Me.tbZoomWin.Name = "tbZoomWin"
        Me.tbZoomWin.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbZoomWin.Tag = "tbZoomWin"
        Me.tbEase.Caption = "Ease Chart"
        Me.tbEase.Id = 11
        Me.tbEase.Name = "tbEase"
        Me.tbEase.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbEase.Tag = "tbEase"
        Me.tbDecimal.Caption = "Decimals"
        Me.tbDecimal.Id = 12
        Me.tbDecimal.Name = "tbDecimal"
        Me.tbDecimal.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbDecimal.Tag = "tbDecimal"
        Me.chkSort.Caption = "A-Z"
        Me.chkSort.Id = 13
        Me.chkSort.Name = "chkSort"
        Me.tbSloper.Caption = "Show Overlay"
        Me.tbSloper.Id = 14
        Me.tbSloper.Name = "tbSloper"
        Me.tbSloper.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.tbSloper.Tag = "tbSloper"
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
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
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Text = "Style"
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Name = "CAD1"
        Me.pnlSketch.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSketch.Name = "pnlSketch"
        Me.pnlSketch.Size = New System.Drawing.Size(300, 600)
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Top
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(300, 300)
        Me.pnlSketch.Controls.Add(Me.CAD3)
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(300, 300)
        Me.pnlSketch.Controls.Add(Me.CAD2)
        Me.flpStyles.AutoScroll = True
        Me.flpStyles.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpStyles.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpStyles.Name = "flpStyles"
        Me.flpStyles.Size = New System.Drawing.Size(250, 600)
        Me.flpStyles.WrapContents = False
        Me.lblMainStyles.Name = "lblMainStyles"
        Me.lblMainStyles.Text = "Main Styles"
        Me.lstMainStyles.Name = "lstMainStyles"
        Me.lstMainStyles.Size = New System.Drawing.Size(225, 180)
        Me.flpStyles.Controls.Add(Me.lblMainStyles)
        Me.flpStyles.Controls.Add(Me.lstMainStyles)
        Me.lblFNeckStyles.Name = "lblFNeckStyles"
        Me.lblFNeckStyles.Text = "Front Neck Styles"
        Me.lstFNeckStyles.Name = "lstFNeckStyles"
        Me.lstFNeckStyles.Size = New System.Drawing.Size(225, 180)
        Me.flpStyles.Controls.Add(Me.lblFNeckStyles)
        Me.flpStyles.Controls.Add(Me.lstFNeckStyles)
        Me.lblSleeveStyles.Name = "lblSleeveStyles"
        Me.lblSleeveStyles.Text = "Sleeve Styles"
        Me.lstSleeveStyles.Name = "lstSleeveStyles"
        Me.lstSleeveStyles.Size = New System.Drawing.Size(225, 180)
        Me.flpStyles.Controls.Add(Me.lblSleeveStyles)
        Me.flpStyles.Controls.Add(Me.lstSleeveStyles)
        Me.lblSleeveCuffs.Name = "lblSleeveCuffs"
        Me.lblSleeveCuffs.Text = "Sleeve Cuffs"
        Me.lstSleeveCuffs.Name = "lstSleeveCuffs"
        Me.lstSleeveCuffs.Size = New System.Drawing.Size(225, 180)
        Me.flpStyles.Controls.Add(Me.lblSleeveCuffs)
        Me.flpStyles.Controls.Add(Me.lstSleeveCuffs)
        Me.lblCollarStyles.Name = "lblCollarStyles"
        Me.lblCollarStyles.Text = "Collar Styles"
        Me.lstCollarStyles.Name = "lstCollarStyles"
        Me.lstCollarStyles.Size = New System.Drawing.Size(225, 180)
        Me.flpStyles.Controls.Add(Me.lblCollarStyles)
        Me.flpStyles.Controls.Add(Me.lstCollarStyles)
        Me.tabStyle.Controls.Add(Me.CAD1)
        Me.tabStyle.Controls.Add(Me.pnlSketch)
        Me.tabStyle.Controls.Add(Me.flpStyles)
        Me.tabBody.Name = "tabBody"
        Me.tabBody.Text = "Body"
        Me.flpBody.AutoScroll = True
        Me.flpBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBody.Name = "flpBody"
        Me.lblStretch.Location = New System.Drawing.Point(8, 29)
        Me.lblStretch.Name = "lblStretch"
        Me.lblStretch.Text = "Stretch"
        Me.grpBody1.Controls.Add(Me.lblStretch)
        Me.cmbStretch.Location = New System.Drawing.Point(160, 26)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Size = New System.Drawing.Size(110, 20)
        Me.grpBody1.Controls.Add(Me.cmbStretch)
        Me.lblSideArmPoint.Location = New System.Drawing.Point(8, 55)
        Me.lblSideArmPoint.Name = "lblSideArmPoint"
        Me.lblSideArmPoint.Text = "Side Arm Point"
        Me.grpBody1.Controls.Add(Me.lblSideArmPoint)
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(160, 52)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbSideArmPoint.Tag = "cmbSideArmPoint"
        Me.grpBody1.Controls.Add(Me.cmbSideArmPoint)
        Me.lblShoulderLength.Location = New System.Drawing.Point(8, 81)
        Me.lblShoulderLength.Name = "lblShoulderLength"
        Me.lblShoulderLength.Text = "Shoulder Length"
        Me.grpBody1.Controls.Add(Me.lblShoulderLength)
        Me.cmbShoulderLength.Location = New System.Drawing.Point(160, 78)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderLength.Tag = "cmbShoulderLength"
        Me.grpBody1.Controls.Add(Me.cmbShoulderLength)
        Me.lblShoulderPoint.Location = New System.Drawing.Point(8, 107)
        Me.lblShoulderPoint.Name = "lblShoulderPoint"
        Me.lblShoulderPoint.Text = "Shoulder Point"
        Me.grpBody1.Controls.Add(Me.lblShoulderPoint)
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(160, 104)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderPoint.Tag = "cmbShoulderPoint"
        Me.grpBody1.Controls.Add(Me.cmbShoulderPoint)
        Me.lblShoulderHeight.Location = New System.Drawing.Point(8, 133)
        Me.lblShoulderHeight.Name = "lblShoulderHeight"
        Me.lblShoulderHeight.Text = "Shoulder Height"
        Me.grpBody1.Controls.Add(Me.lblShoulderHeight)
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(160, 130)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderHeight.Tag = "cmbShoulderHeight"
        Me.grpBody1.Controls.Add(Me.cmbShoulderHeight)
        Me.lblArmhole.Location = New System.Drawing.Point(8, 159)
        Me.lblArmhole.Name = "lblArmhole"
        Me.lblArmhole.Text = "Armhole"
        Me.grpBody1.Controls.Add(Me.lblArmhole)
        Me.cmbArmhole.Location = New System.Drawing.Point(160, 156)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Size = New System.Drawing.Size(110, 20)
        Me.cmbArmhole.Tag = "cmbArmhole"
        Me.grpBody1.Controls.Add(Me.cmbArmhole)
        Me.lblLength.Location = New System.Drawing.Point(8, 185)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Text = "Length"
        Me.grpBody1.Controls.Add(Me.lblLength)
        Me.cmbLength.Location = New System.Drawing.Point(160, 182)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Size = New System.Drawing.Size(110, 20)
        Me.grpBody1.Controls.Add(Me.cmbLength)
        Me.lblHipDepth.Location = New System.Drawing.Point(8, 211)
        Me.lblHipDepth.Name = "lblHipDepth"
        Me.lblHipDepth.Text = "Hip Depth"
        Me.grpBody1.Controls.Add(Me.lblHipDepth)
        Me.cmbHipDepth.Location = New System.Drawing.Point(160, 208)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipDepth.Tag = "cmbHipDepth"
        Me.grpBody1.Controls.Add(Me.cmbHipDepth)
        Me.lblHipShape.Location = New System.Drawing.Point(8, 237)
        Me.lblHipShape.Name = "lblHipShape"
        Me.lblHipShape.Text = "Hip Shape"
        Me.grpBody1.Controls.Add(Me.lblHipShape)
        Me.cmbHipShape.Location = New System.Drawing.Point(160, 234)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipShape.Tag = "cmbHipShape"
        Me.grpBody1.Controls.Add(Me.cmbHipShape)
        Me.lblChestEase.Location = New System.Drawing.Point(8, 263)
        Me.lblChestEase.Name = "lblChestEase"
        Me.lblChestEase.Text = "Chest Ease"
        Me.grpBody1.Controls.Add(Me.lblChestEase)
        Me.cmbChestEase.Location = New System.Drawing.Point(160, 260)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbChestEase.Tag = "cmbChestEase"
        Me.grpBody1.Controls.Add(Me.cmbChestEase)
        Me.lblWaistEase.Location = New System.Drawing.Point(8, 289)
        Me.lblWaistEase.Name = "lblWaistEase"
        Me.lblWaistEase.Text = "Waist Ease"
        Me.grpBody1.Controls.Add(Me.lblWaistEase)
        Me.cmbWaistEase.Location = New System.Drawing.Point(160, 286)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbWaistEase.Tag = "cmbWaistEase"
        Me.grpBody1.Controls.Add(Me.cmbWaistEase)
        Me.lblHipEase.Location = New System.Drawing.Point(8, 315)
        Me.lblHipEase.Name = "lblHipEase"
        Me.lblHipEase.Text = "Hip Ease"
        Me.grpBody1.Controls.Add(Me.lblHipEase)
        Me.cmbHipEase.Location = New System.Drawing.Point(160, 312)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipEase.Tag = "cmbHipEase"
        Me.grpBody1.Controls.Add(Me.cmbHipEase)
        Me.grpBody1.Name = "grpBody1"
        Me.grpBody1.Size = New System.Drawing.Size(284, 344)
        Me.grpBody1.Text = "Body 1"
        Me.flpBody.Controls.Add(Me.grpBody1)
        Me.lblSeams.Location = New System.Drawing.Point(8, 29)
        Me.lblSeams.Name = "lblSeams"
        Me.lblSeams.Text = "Seams"
        Me.grpBody2.Controls.Add(Me.lblSeams)
        Me.cmbSeams.Location = New System.Drawing.Point(160, 26)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Size = New System.Drawing.Size(110, 20)
        Me.cmbSeams.Tag = "cmbSeams"
        Me.grpBody2.Controls.Add(Me.cmbSeams)
        Me.chkDetachable.Location = New System.Drawing.Point(8, 52)
        Me.chkDetachable.Name = "chkDetachable"
        Me.chkDetachable.Properties.Caption = "Detachable"
        Me.chkDetachable.Size = New System.Drawing.Size(264, 20)
        Me.grpBody2.Controls.Add(Me.chkDetachable)
        Me.grpBody2.Name = "grpBody2"
        Me.grpBody2.Size = New System.Drawing.Size(284, 84)
        Me.grpBody2.Text = "Body 2"
        Me.flpBody.Controls.Add(Me.grpBody2)
        Me.optPStyle1.Location = New System.Drawing.Point(8, 26)
        Me.optPStyle1.Name = "optPStyle1"
        Me.optPStyle1.Properties.Caption = "P Style 1"
        Me.optPStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPStyle1.Properties.RadioGroupIndex = 0
        Me.optPStyle1.Size = New System.Drawing.Size(264, 20)
        Me.grpPStyle.Controls.Add(Me.optPStyle1)
        Me.optPStyle2.Location = New System.Drawing.Point(8, 52)
        Me.optPStyle2.Name = "optPStyle2"
        Me.optPStyle2.Properties.Caption = "P Style 2"
        Me.optPStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPStyle2.Properties.RadioGroupIndex = 0
        Me.optPStyle2.Size = New System.Drawing.Size(264, 20)
        Me.grpPStyle.Controls.Add(Me.optPStyle2)
        Me.grpPStyle.Name = "grpPStyle"
        Me.grpPStyle.Size = New System.Drawing.Size(284, 84)
        Me.grpPStyle.Text = "P Style"
        Me.flpBody.Controls.Add(Me.grpPStyle)
        Me.tabDarts.Name = "tabDarts"
        Me.tabDarts.Text = "Darts"
        Me.flpDarts.AutoScroll = True
        Me.flpDarts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDarts.Name = "flpDarts"
        Me.lblShoulderDartPos.Location = New System.Drawing.Point(8, 29)
        Me.lblShoulderDartPos.Name = "lblShoulderDartPos"
        Me.lblShoulderDartPos.Text = "Shoulder Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblShoulderDartPos)
        Me.cmbShoulderDartPos.Location = New System.Drawing.Point(160, 26)
        Me.cmbShoulderDartPos.Name = "cmbShoulderDartPos"
        Me.cmbShoulderDartPos.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderDartPos.Tag = "cmbShoulderDartPos"
        Me.grpDarts1.Controls.Add(Me.cmbShoulderDartPos)
        Me.lblBShoulderDartLen.Location = New System.Drawing.Point(8, 55)
        Me.lblBShoulderDartLen.Name = "lblBShoulderDartLen"
        Me.lblBShoulderDartLen.Text = "Back Shoulder Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBShoulderDartLen)
        Me.cmbBShoulderDartLen.Location = New System.Drawing.Point(160, 52)
        Me.cmbBShoulderDartLen.Name = "cmbBShoulderDartLen"
        Me.cmbBShoulderDartLen.Size = New System.Drawing.Size(110, 20)
        Me.cmbBShoulderDartLen.Tag = "cmbBShoulderDartLen"
        Me.grpDarts1.Controls.Add(Me.cmbBShoulderDartLen)
        Me.lblFLDartLength.Location = New System.Drawing.Point(8, 81)
        Me.lblFLDartLength.Name = "lblFLDartLength"
        Me.lblFLDartLength.Text = "Front Lower Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblFLDartLength)
        Me.cmbFLDartLength.Location = New System.Drawing.Point(160, 78)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbFLDartLength.Tag = "cmbFLDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbFLDartLength)
        Me.lblBLDartLength.Location = New System.Drawing.Point(8, 107)
        Me.lblBLDartLength.Name = "lblBLDartLength"
        Me.lblBLDartLength.Text = "Back Lower Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBLDartLength)
        Me.cmbBLDartLength.Location = New System.Drawing.Point(160, 104)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbBLDartLength.Tag = "cmbBLDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbBLDartLength)
        Me.lblFUDartLength.Location = New System.Drawing.Point(8, 133)
        Me.lblFUDartLength.Name = "lblFUDartLength"
        Me.lblFUDartLength.Text = "Front Upper Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblFUDartLength)
        Me.cmbFUDartLength.Location = New System.Drawing.Point(160, 130)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbFUDartLength.Tag = "cmbFUDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbFUDartLength)
        Me.lblBUDartLength.Location = New System.Drawing.Point(8, 159)
        Me.lblBUDartLength.Name = "lblBUDartLength"
        Me.lblBUDartLength.Text = "Back Upper Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBUDartLength)
        Me.cmbBUDartLength.Location = New System.Drawing.Point(160, 156)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbBUDartLength.Tag = "cmbBUDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbBUDartLength)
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
        Me.lblDartWidth.Location = New System.Drawing.Point(8, 237)
        Me.lblDartWidth.Name = "lblDartWidth"
        Me.lblDartWidth.Text = "Dart Width"
        Me.grpDarts1.Controls.Add(Me.lblDartWidth)
        Me.cmbDartWidth.Location = New System.Drawing.Point(160, 234)
        Me.cmbDartWidth.Name = "cmbDartWidth"
        Me.cmbDartWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbDartWidth.Tag = "cmbDartWidth"
        Me.grpDarts1.Controls.Add(Me.cmbDartWidth)
        Me.grpDarts1.Name = "grpDarts1"
        Me.grpDarts1.Size = New System.Drawing.Size(284, 266)
        Me.grpDarts1.Text = "Darts"
        Me.flpDarts.Controls.Add(Me.grpDarts1)
        Me.optFDarts0.Location = New System.Drawing.Point(8, 26)
        Me.optFDarts0.Name = "optFDarts0"
        Me.optFDarts0.Properties.Caption = "No Darts"
        Me.optFDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts0.Properties.RadioGroupIndex = 0
        Me.optFDarts0.Size = New System.Drawing.Size(264, 20)
        Me.grpFDarts.Controls.Add(Me.optFDarts0)
        Me.optFDarts1.Location = New System.Drawing.Point(8, 52)
        Me.optFDarts1.Name = "optFDarts1"
        Me.optFDarts1.Properties.Caption = "Shoulder Gored"
        Me.optFDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts1.Properties.RadioGroupIndex = 0
        Me.optFDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpFDarts.Controls.Add(Me.optFDarts1)
        Me.optFDarts2.Location = New System.Drawing.Point(8, 78)
        Me.optFDarts2.Name = "optFDarts2"
        Me.optFDarts2.Properties.Caption = "Armscye Gored"
        Me.optFDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts2.Properties.RadioGroupIndex = 0
        Me.optFDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpFDarts.Controls.Add(Me.optFDarts2)
        Me.optFDarts3.Location = New System.Drawing.Point(8, 104)
        Me.optFDarts3.Name = "optFDarts3"
        Me.optFDarts3.Properties.Caption = "Neck Gored"
        Me.optFDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts3.Properties.RadioGroupIndex = 0
        Me.optFDarts3.Size = New System.Drawing.Size(264, 20)
        Me.grpFDarts.Controls.Add(Me.optFDarts3)
        Me.optFDarts4.Location = New System.Drawing.Point(8, 130)
        Me.optFDarts4.Name = "optFDarts4"
        Me.optFDarts4.Properties.Caption = "Center Gored"
        Me.optFDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts4.Properties.RadioGroupIndex = 0
        Me.optFDarts4.Size = New System.Drawing.Size(264, 20)
        Me.grpFDarts.Controls.Add(Me.optFDarts4)
        Me.grpFDarts.Name = "grpFDarts"
        Me.grpFDarts.Size = New System.Drawing.Size(284, 162)
        Me.grpFDarts.Text = "Front Darts"
        Me.flpDarts.Controls.Add(Me.grpFDarts)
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
        Me.optBDarts5.Location = New System.Drawing.Point(8, 156)
        Me.optBDarts5.Name = "optBDarts5"
        Me.optBDarts5.Properties.Caption = "Shoulder Gored"
        Me.optBDarts5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts5.Properties.RadioGroupIndex = 0
        Me.optBDarts5.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts5)
        Me.optBDarts6.Location = New System.Drawing.Point(8, 182)
        Me.optBDarts6.Name = "optBDarts6"
        Me.optBDarts6.Properties.Caption = "Armscye Gored"
        Me.optBDarts6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts6.Properties.RadioGroupIndex = 0
        Me.optBDarts6.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts6)
        Me.optBDarts7.Location = New System.Drawing.Point(8, 208)
        Me.optBDarts7.Name = "optBDarts7"
        Me.optBDarts7.Properties.Caption = "Armscye Unsewn"
        Me.optBDarts7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts7.Properties.RadioGroupIndex = 0
        Me.optBDarts7.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts7)
        Me.optBDarts8.Location = New System.Drawing.Point(8, 234)
        Me.optBDarts8.Name = "optBDarts8"
        Me.optBDarts8.Properties.Caption = "Back Vent"
        Me.optBDarts8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts8.Properties.RadioGroupIndex = 0
        Me.optBDarts8.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts8)
        Me.optBDarts9.Location = New System.Drawing.Point(8, 260)
        Me.optBDarts9.Name = "optBDarts9"
        Me.optBDarts9.Properties.Caption = "Action Pleat"
        Me.optBDarts9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDarts9.Properties.RadioGroupIndex = 0
        Me.optBDarts9.Size = New System.Drawing.Size(264, 20)
        Me.grpBDarts.Controls.Add(Me.optBDarts9)
        Me.grpBDarts.Name = "grpBDarts"
        Me.grpBDarts.Size = New System.Drawing.Size(284, 292)
        Me.grpBDarts.Text = "Back Darts"
        Me.flpDarts.Controls.Add(Me.grpBDarts)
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
        Me.optFWaistDarts1.Location = New System.Drawing.Point(8, 26)
        Me.optFWaistDarts1.Name = "optFWaistDarts1"
        Me.optFWaistDarts1.Properties.Caption = "One"
        Me.optFWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts1.Properties.RadioGroupIndex = 0
        Me.optFWaistDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpFWaistDarts.Controls.Add(Me.optFWaistDarts1)
        Me.optFWaistDarts2.Location = New System.Drawing.Point(8, 52)
        Me.optFWaistDarts2.Name = "optFWaistDarts2"
        Me.optFWaistDarts2.Properties.Caption = "Two"
        Me.optFWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts2.Properties.RadioGroupIndex = 0
        Me.optFWaistDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpFWaistDarts.Controls.Add(Me.optFWaistDarts2)
        Me.optFWaistDarts3.Location = New System.Drawing.Point(8, 78)
        Me.optFWaistDarts3.Name = "optFWaistDarts3"
        Me.optFWaistDarts3.Properties.Caption = "Three"
        Me.optFWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts3.Properties.RadioGroupIndex = 0
        Me.optFWaistDarts3.Size = New System.Drawing.Size(264, 20)
        Me.grpFWaistDarts.Controls.Add(Me.optFWaistDarts3)
        Me.grpFWaistDarts.Name = "grpFWaistDarts"
        Me.grpFWaistDarts.Size = New System.Drawing.Size(284, 110)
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
        Me.tabNeckline.Name = "tabNeckline"
        Me.tabNeckline.Text = "Neckline and Collar"
        Me.flpNeckline.AutoScroll = True
        Me.flpNeckline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpNeckline.Name = "flpNeckline"
        Me.lblFNeckDepth.Location = New System.Drawing.Point(8, 29)
        Me.lblFNeckDepth.Name = "lblFNeckDepth"
        Me.lblFNeckDepth.Text = "Front Neck Depth"
        Me.grpNeckline1.Controls.Add(Me.lblFNeckDepth)
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(160, 26)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbFNeckDepth.Tag = "cmbFNeckDepth"
        Me.grpNeckline1.Controls.Add(Me.cmbFNeckDepth)
        Me.lblBNeckDepth.Location = New System.Drawing.Point(8, 55)
        Me.lblBNeckDepth.Name = "lblBNeckDepth"
        Me.lblBNeckDepth.Text = "Back Neck Depth"
        Me.grpNeckline1.Controls.Add(Me.lblBNeckDepth)
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(160, 52)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbBNeckDepth.Tag = "cmbBNeckDepth"
        Me.grpNeckline1.Controls.Add(Me.cmbBNeckDepth)
        Me.lblNeckPoint.Location = New System.Drawing.Point(8, 81)
        Me.lblNeckPoint.Name = "lblNeckPoint"
        Me.lblNeckPoint.Text = "Neck Point"
        Me.grpNeckline1.Controls.Add(Me.lblNeckPoint)
        Me.cmbNeckPoint.Location = New System.Drawing.Point(160, 78)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbNeckPoint.Tag = "cmbNeckPoint"
        Me.grpNeckline1.Controls.Add(Me.cmbNeckPoint)
        Me.lblNeckWidth.Location = New System.Drawing.Point(8, 107)
        Me.lblNeckWidth.Name = "lblNeckWidth"
        Me.lblNeckWidth.Text = "Neck Width"
        Me.grpNeckline1.Controls.Add(Me.lblNeckWidth)
        Me.cmbNeckWidth.Location = New System.Drawing.Point(160, 104)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbNeckWidth.Tag = "cmbNeckWidth"
        Me.grpNeckline1.Controls.Add(Me.cmbNeckWidth)
        Me.lblNeckSplit.Location = New System.Drawing.Point(8, 133)
        Me.lblNeckSplit.Name = "lblNeckSplit"
        Me.lblNeckSplit.Text = "Neck Split"
        Me.grpNeckline1.Controls.Add(Me.lblNeckSplit)
        Me.cmbNeckSplit.Location = New System.Drawing.Point(160, 130)
        Me.cmbNeckSplit.Name = "cmbNeckSplit"
        Me.cmbNeckSplit.Size = New System.Drawing.Size(110, 20)
        Me.cmbNeckSplit.Tag = "cmbNeckSplit"
        Me.grpNeckline1.Controls.Add(Me.cmbNeckSplit)
        Me.lblCollar.Location = New System.Drawing.Point(8, 159)
        Me.lblCollar.Name = "lblCollar"
        Me.lblCollar.Text = "Collar"
        Me.grpNeckline1.Controls.Add(Me.lblCollar)
        Me.cmbCollar.Location = New System.Drawing.Point(160, 156)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Size = New System.Drawing.Size(110, 20)
        Me.cmbCollar.Tag = "cmbCollar"
        Me.grpNeckline1.Controls.Add(Me.cmbCollar)
        Me.lblCollarBandWidth.Location = New System.Drawing.Point(8, 185)
        Me.lblCollarBandWidth.Name = "lblCollarBandWidth"
        Me.lblCollarBandWidth.Text = "Collar Band Width"
        Me.grpNeckline1.Controls.Add(Me.lblCollarBandWidth)
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(160, 182)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbCollarBandWidth.Tag = "cmbCollarBandWidth"
        Me.grpNeckline1.Controls.Add(Me.cmbCollarBandWidth)
        Me.lblCollarBandHeight.Location = New System.Drawing.Point(8, 211)
        Me.lblCollarBandHeight.Name = "lblCollarBandHeight"
        Me.lblCollarBandHeight.Text = "Collar Band Height"
        Me.grpNeckline1.Controls.Add(Me.lblCollarBandHeight)
        Me.cmbCollarBandHeight.Location = New System.Drawing.Point(160, 208)
        Me.cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        Me.cmbCollarBandHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbCollarBandHeight.Tag = "cmbCollarBandHeight"
        Me.grpNeckline1.Controls.Add(Me.cmbCollarBandHeight)
        Me.lblCollarPoints.Location = New System.Drawing.Point(8, 237)
        Me.lblCollarPoints.Name = "lblCollarPoints"
        Me.lblCollarPoints.Text = "Collar Points"
        Me.grpNeckline1.Controls.Add(Me.lblCollarPoints)
        Me.cmbCollarPoints.Location = New System.Drawing.Point(160, 234)
        Me.cmbCollarPoints.Name = "cmbCollarPoints"
        Me.cmbCollarPoints.Size = New System.Drawing.Size(110, 20)
        Me.cmbCollarPoints.Tag = "cmbCollarPoints"
        Me.grpNeckline1.Controls.Add(Me.cmbCollarPoints)
        Me.lblCollarSpread.Location = New System.Drawing.Point(8, 263)
        Me.lblCollarSpread.Name = "lblCollarSpread"
        Me.lblCollarSpread.Text = "Collar Spread"
        Me.grpNeckline1.Controls.Add(Me.lblCollarSpread)
        Me.cmbCollarSpread.Location = New System.Drawing.Point(160, 260)
        Me.cmbCollarSpread.Name = "cmbCollarSpread"
        Me.cmbCollarSpread.Size = New System.Drawing.Size(110, 20)
        Me.cmbCollarSpread.Tag = "cmbCollarSpread"
        Me.grpNeckline1.Controls.Add(Me.cmbCollarSpread)
        Me.lblNotchWidth.Location = New System.Drawing.Point(8, 289)
        Me.lblNotchWidth.Name = "lblNotchWidth"
        Me.lblNotchWidth.Text = "Notch Width"
        Me.grpNeckline1.Controls.Add(Me.lblNotchWidth)
        Me.cmbNotchWidth.Location = New System.Drawing.Point(160, 286)
        Me.cmbNotchWidth.Name = "cmbNotchWidth"
        Me.cmbNotchWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbNotchWidth.Tag = "cmbNotchWidth"
        Me.grpNeckline1.Controls.Add(Me.cmbNotchWidth)
        Me.lblNotchDepth.Location = New System.Drawing.Point(8, 315)
        Me.lblNotchDepth.Name = "lblNotchDepth"
        Me.lblNotchDepth.Text = "Notch Depth"
        Me.grpNeckline1.Controls.Add(Me.lblNotchDepth)
        Me.cmbNotchDepth.Location = New System.Drawing.Point(160, 312)
        Me.cmbNotchDepth.Name = "cmbNotchDepth"
        Me.cmbNotchDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbNotchDepth.Tag = "cmbNotchDepth"
        Me.grpNeckline1.Controls.Add(Me.cmbNotchDepth)
        Me.grpNeckline1.Name = "grpNeckline1"
        Me.grpNeckline1.Size = New System.Drawing.Size(284, 344)
        Me.grpNeckline1.Text = "Neckline and Collar 1"
        Me.flpNeckline.Controls.Add(Me.grpNeckline1)
        Me.lblNotchPoint.Location = New System.Drawing.Point(8, 29)
        Me.lblNotchPoint.Name = "lblNotchPoint"
        Me.lblNotchPoint.Text = "Notch Point"
        Me.grpNeckline2.Controls.Add(Me.lblNotchPoint)
        Me.cmbNotchPoint.Location = New System.Drawing.Point(160, 26)
        Me.cmbNotchPoint.Name = "cmbNotchPoint"
        Me.cmbNotchPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbNotchPoint.Tag = "cmbNotchPoint"
        Me.grpNeckline2.Controls.Add(Me.cmbNotchPoint)
        Me.lblLapelAngle.Location = New System.Drawing.Point(8, 55)
        Me.lblLapelAngle.Name = "lblLapelAngle"
        Me.lblLapelAngle.Text = "Lapel Angle"
        Me.grpNeckline2.Controls.Add(Me.lblLapelAngle)
        Me.cmbLapelAngle.Location = New System.Drawing.Point(160, 52)
        Me.cmbLapelAngle.Name = "cmbLapelAngle"
        Me.cmbLapelAngle.Size = New System.Drawing.Size(110, 20)
        Me.cmbLapelAngle.Tag = "cmbLapelAngle"
        Me.grpNeckline2.Controls.Add(Me.cmbLapelAngle)
        Me.lblLapelWidth.Location = New System.Drawing.Point(8, 81)
        Me.lblLapelWidth.Name = "lblLapelWidth"
        Me.lblLapelWidth.Text = "Lapel Width"
        Me.grpNeckline2.Controls.Add(Me.lblLapelWidth)
        Me.cmbLapelWidth.Location = New System.Drawing.Point(160, 78)
        Me.cmbLapelWidth.Name = "cmbLapelWidth"
        Me.cmbLapelWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbLapelWidth.Tag = "cmbLapelWidth"
        Me.grpNeckline2.Controls.Add(Me.cmbLapelWidth)
        Me.lblPeakDepth.Location = New System.Drawing.Point(8, 107)
        Me.lblPeakDepth.Name = "lblPeakDepth"
        Me.lblPeakDepth.Text = "Peak Depth"
        Me.grpNeckline2.Controls.Add(Me.lblPeakDepth)
        Me.cmbPeakDepth.Location = New System.Drawing.Point(160, 104)
        Me.cmbPeakDepth.Name = "cmbPeakDepth"
        Me.cmbPeakDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbPeakDepth.Tag = "cmbPeakDepth"
        Me.grpNeckline2.Controls.Add(Me.cmbPeakDepth)
        Me.lblNotchAngle.Location = New System.Drawing.Point(8, 133)
        Me.lblNotchAngle.Name = "lblNotchAngle"
        Me.lblNotchAngle.Text = "Notch Angle"
        Me.grpNeckline2.Controls.Add(Me.lblNotchAngle)
        Me.cmbNotchAngle.Location = New System.Drawing.Point(160, 130)
        Me.cmbNotchAngle.Name = "cmbNotchAngle"
        Me.cmbNotchAngle.Size = New System.Drawing.Size(110, 20)
        Me.cmbNotchAngle.Tag = "cmbNotchAngle"
        Me.grpNeckline2.Controls.Add(Me.cmbNotchAngle)
        Me.lblFacings.Location = New System.Drawing.Point(8, 159)
        Me.lblFacings.Name = "lblFacings"
        Me.lblFacings.Text = "Facings"
        Me.grpNeckline2.Controls.Add(Me.lblFacings)
        Me.cmbFacings.Location = New System.Drawing.Point(160, 156)
        Me.cmbFacings.Name = "cmbFacings"
        Me.cmbFacings.Size = New System.Drawing.Size(110, 20)
        Me.cmbFacings.Tag = "cmbFacings"
        Me.grpNeckline2.Controls.Add(Me.cmbFacings)
        Me.chkCollarBand.Location = New System.Drawing.Point(8, 182)
        Me.chkCollarBand.Name = "chkCollarBand"
        Me.chkCollarBand.Properties.Caption = "Collar Band"
        Me.chkCollarBand.Size = New System.Drawing.Size(264, 20)
        Me.grpNeckline2.Controls.Add(Me.chkCollarBand)
        Me.grpNeckline2.Name = "grpNeckline2"
        Me.grpNeckline2.Size = New System.Drawing.Size(284, 214)
        Me.grpNeckline2.Text = "Neckline and Collar 2"
        Me.flpNeckline.Controls.Add(Me.grpNeckline2)
        Me.optBNeck1.Location = New System.Drawing.Point(8, 26)
        Me.optBNeck1.Name = "optBNeck1"
        Me.optBNeck1.Properties.Caption = "Jewel"
        Me.optBNeck1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck1.Properties.RadioGroupIndex = 0
        Me.optBNeck1.Size = New System.Drawing.Size(264, 20)
        Me.grpBNeck.Controls.Add(Me.optBNeck1)
        Me.optBNeck2.Location = New System.Drawing.Point(8, 52)
        Me.optBNeck2.Name = "optBNeck2"
        Me.optBNeck2.Properties.Caption = "Scoop"
        Me.optBNeck2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck2.Properties.RadioGroupIndex = 0
        Me.optBNeck2.Size = New System.Drawing.Size(264, 20)
        Me.grpBNeck.Controls.Add(Me.optBNeck2)
        Me.optBNeck3.Location = New System.Drawing.Point(8, 78)
        Me.optBNeck3.Name = "optBNeck3"
        Me.optBNeck3.Properties.Caption = "V-Neck"
        Me.optBNeck3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck3.Properties.RadioGroupIndex = 0
        Me.optBNeck3.Size = New System.Drawing.Size(264, 20)
        Me.grpBNeck.Controls.Add(Me.optBNeck3)
        Me.optBNeck4.Location = New System.Drawing.Point(8, 104)
        Me.optBNeck4.Name = "optBNeck4"
        Me.optBNeck4.Properties.Caption = "Curved Vee"
        Me.optBNeck4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck4.Properties.RadioGroupIndex = 0
        Me.optBNeck4.Size = New System.Drawing.Size(264, 20)
        Me.grpBNeck.Controls.Add(Me.optBNeck4)
        Me.optBNeck5.Location = New System.Drawing.Point(8, 130)
        Me.optBNeck5.Name = "optBNeck5"
        Me.optBNeck5.Properties.Caption = "Square"
        Me.optBNeck5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck5.Properties.RadioGroupIndex = 0
        Me.optBNeck5.Size = New System.Drawing.Size(264, 20)
        Me.grpBNeck.Controls.Add(Me.optBNeck5)
        Me.grpBNeck.Name = "grpBNeck"
        Me.grpBNeck.Size = New System.Drawing.Size(284, 162)
        Me.grpBNeck.Text = "Back Neck"
        Me.flpNeckline.Controls.Add(Me.grpBNeck)
        Me.optCollarLine1.Location = New System.Drawing.Point(8, 26)
        Me.optCollarLine1.Name = "optCollarLine1"
        Me.optCollarLine1.Properties.Caption = "Straight"
        Me.optCollarLine1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCollarLine1.Properties.RadioGroupIndex = 0
        Me.optCollarLine1.Size = New System.Drawing.Size(264, 20)
        Me.grpCollarLine.Controls.Add(Me.optCollarLine1)
        Me.optCollarLine2.Location = New System.Drawing.Point(8, 52)
        Me.optCollarLine2.Name = "optCollarLine2"
        Me.optCollarLine2.Properties.Caption = "Curved"
        Me.optCollarLine2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCollarLine2.Properties.RadioGroupIndex = 0
        Me.optCollarLine2.Size = New System.Drawing.Size(264, 20)
        Me.grpCollarLine.Controls.Add(Me.optCollarLine2)
        Me.grpCollarLine.Name = "grpCollarLine"
        Me.grpCollarLine.Size = New System.Drawing.Size(284, 84)
        Me.grpCollarLine.Text = "Collar Line"
        Me.flpNeckline.Controls.Add(Me.grpCollarLine)
        Me.optShawlNotchType1.Location = New System.Drawing.Point(8, 26)
        Me.optShawlNotchType1.Name = "optShawlNotchType1"
        Me.optShawlNotchType1.Properties.Caption = "Shawl Notch Type 1"
        Me.optShawlNotchType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optShawlNotchType1.Properties.RadioGroupIndex = 0
        Me.optShawlNotchType1.Size = New System.Drawing.Size(264, 20)
        Me.grpShawlNotchType.Controls.Add(Me.optShawlNotchType1)
        Me.optShawlNotchType2.Location = New System.Drawing.Point(8, 52)
        Me.optShawlNotchType2.Name = "optShawlNotchType2"
        Me.optShawlNotchType2.Properties.Caption = "Shawl Notch Type 2"
        Me.optShawlNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optShawlNotchType2.Properties.RadioGroupIndex = 0
        Me.optShawlNotchType2.Size = New System.Drawing.Size(264, 20)
        Me.grpShawlNotchType.Controls.Add(Me.optShawlNotchType2)
        Me.optShawlNotchType3.Location = New System.Drawing.Point(8, 78)
        Me.optShawlNotchType3.Name = "optShawlNotchType3"
        Me.optShawlNotchType3.Properties.Caption = "Shawl Notch Type 3"
        Me.optShawlNotchType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optShawlNotchType3.Properties.RadioGroupIndex = 0
        Me.optShawlNotchType3.Size = New System.Drawing.Size(264, 20)
        Me.grpShawlNotchType.Controls.Add(Me.optShawlNotchType3)
        Me.grpShawlNotchType.Name = "grpShawlNotchType"
        Me.grpShawlNotchType.Size = New System.Drawing.Size(284, 110)
        Me.grpShawlNotchType.Text = "Shawl Notch Type"
        Me.flpNeckline.Controls.Add(Me.grpShawlNotchType)
        Me.optNotchType1.Location = New System.Drawing.Point(8, 26)
        Me.optNotchType1.Name = "optNotchType1"
        Me.optNotchType1.Properties.Caption = "Notch Type 1"
        Me.optNotchType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNotchType1.Properties.RadioGroupIndex = 0
        Me.optNotchType1.Size = New System.Drawing.Size(264, 20)
        Me.grpNotchType.Controls.Add(Me.optNotchType1)
        Me.optNotchType2.Location = New System.Drawing.Point(8, 52)
        Me.optNotchType2.Name = "optNotchType2"
        Me.optNotchType2.Properties.Caption = "Notch Type 2"
        Me.optNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNotchType2.Properties.RadioGroupIndex = 0
        Me.optNotchType2.Size = New System.Drawing.Size(264, 20)
        Me.grpNotchType.Controls.Add(Me.optNotchType2)
        Me.grpNotchType.Name = "grpNotchType"
        Me.grpNotchType.Size = New System.Drawing.Size(284, 84)
        Me.grpNotchType.Text = "Notch Type"
        Me.flpNeckline.Controls.Add(Me.grpNotchType)
        Me.optRollType1.Location = New System.Drawing.Point(8, 26)
        Me.optRollType1.Name = "optRollType1"
        Me.optRollType1.Properties.Caption = "Flat"
        Me.optRollType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRollType1.Properties.RadioGroupIndex = 0
        Me.optRollType1.Size = New System.Drawing.Size(264, 20)
        Me.grpRollType.Controls.Add(Me.optRollType1)
        Me.optRollType2.Location = New System.Drawing.Point(8, 52)
        Me.optRollType2.Name = "optRollType2"
        Me.optRollType2.Properties.Caption = "Partial Roll"
        Me.optRollType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRollType2.Properties.RadioGroupIndex = 0
        Me.optRollType2.Size = New System.Drawing.Size(264, 20)
        Me.grpRollType.Controls.Add(Me.optRollType2)
        Me.optRollType3.Location = New System.Drawing.Point(8, 78)
        Me.optRollType3.Name = "optRollType3"
        Me.optRollType3.Properties.Caption = "Full Roll"
        Me.optRollType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRollType3.Properties.RadioGroupIndex = 0
        Me.optRollType3.Size = New System.Drawing.Size(264, 20)
        Me.grpRollType.Controls.Add(Me.optRollType3)
        Me.optRollType4.Location = New System.Drawing.Point(8, 104)
        Me.optRollType4.Name = "optRollType4"
        Me.optRollType4.Properties.Caption = "Stand"
        Me.optRollType4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRollType4.Properties.RadioGroupIndex = 0
        Me.optRollType4.Size = New System.Drawing.Size(264, 20)
        Me.grpRollType.Controls.Add(Me.optRollType4)
        Me.grpRollType.Name = "grpRollType"
        Me.grpRollType.Size = New System.Drawing.Size(284, 136)
        Me.grpRollType.Text = "Roll Type"
        Me.flpNeckline.Controls.Add(Me.grpRollType)
        Me.optLapelShape1.Location = New System.Drawing.Point(8, 26)
        Me.optLapelShape1.Name = "optLapelShape1"
        Me.optLapelShape1.Properties.Caption = "Straight"
        Me.optLapelShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapelShape1.Properties.RadioGroupIndex = 0
        Me.optLapelShape1.Size = New System.Drawing.Size(264, 20)
        Me.grpLapelShape.Controls.Add(Me.optLapelShape1)
        Me.optLapelShape2.Location = New System.Drawing.Point(8, 52)
        Me.optLapelShape2.Name = "optLapelShape2"
        Me.optLapelShape2.Properties.Caption = "Curved"
        Me.optLapelShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapelShape2.Properties.RadioGroupIndex = 0
        Me.optLapelShape2.Size = New System.Drawing.Size(264, 20)
        Me.grpLapelShape.Controls.Add(Me.optLapelShape2)
        Me.grpLapelShape.Name = "grpLapelShape"
        Me.grpLapelShape.Size = New System.Drawing.Size(284, 84)
        Me.grpLapelShape.Text = "Lapel Shape"
        Me.flpNeckline.Controls.Add(Me.grpLapelShape)
        Me.optLapel1.Location = New System.Drawing.Point(8, 26)
        Me.optLapel1.Name = "optLapel1"
        Me.optLapel1.Properties.Caption = "Lapel 1"
        Me.optLapel1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel1.Properties.RadioGroupIndex = 0
        Me.optLapel1.Size = New System.Drawing.Size(264, 20)
        Me.grpLapel.Controls.Add(Me.optLapel1)
        Me.optLapel2.Location = New System.Drawing.Point(8, 52)
        Me.optLapel2.Name = "optLapel2"
        Me.optLapel2.Properties.Caption = "Lapel 2"
        Me.optLapel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel2.Properties.RadioGroupIndex = 0
        Me.optLapel2.Size = New System.Drawing.Size(264, 20)
        Me.grpLapel.Controls.Add(Me.optLapel2)
        Me.optLapel3.Location = New System.Drawing.Point(8, 78)
        Me.optLapel3.Name = "optLapel3"
        Me.optLapel3.Properties.Caption = "Lapel 3"
        Me.optLapel3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel3.Properties.RadioGroupIndex = 0
        Me.optLapel3.Size = New System.Drawing.Size(264, 20)
        Me.grpLapel.Controls.Add(Me.optLapel3)
        Me.grpLapel.Name = "grpLapel"
        Me.grpLapel.Size = New System.Drawing.Size(284, 110)
        Me.grpLapel.Text = "Lapel"
        Me.flpNeckline.Controls.Add(Me.grpLapel)
        Me.tabSleeves.Name = "tabSleeves"
        Me.tabSleeves.Text = "Sleeves"
        Me.flpSleeves.AutoScroll = True
        Me.flpSleeves.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpSleeves.Name = "flpSleeves"
        Me.lblCuffWidth.Location = New System.Drawing.Point(8, 29)
        Me.lblCuffWidth.Name = "lblCuffWidth"
        Me.lblCuffWidth.Text = "Cuff Width"
        Me.grpSleeves1.Controls.Add(Me.lblCuffWidth)
        Me.cmbCuffWidth.Location = New System.Drawing.Point(160, 26)
        Me.cmbCuffWidth.Name = "cmbCuffWidth"
        Me.cmbCuffWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbCuffWidth.Tag = "cmbCuffWidth"
        Me.grpSleeves1.Controls.Add(Me.cmbCuffWidth)
        Me.lblSleeveHemCir.Location = New System.Drawing.Point(8, 55)
        Me.lblSleeveHemCir.Name = "lblSleeveHemCir"
        Me.lblSleeveHemCir.Text = "Sleeve Hem Circ."
        Me.grpSleeves1.Controls.Add(Me.lblSleeveHemCir)
        Me.cmbSleeveHemCir.Location = New System.Drawing.Point(160, 52)
        Me.cmbSleeveHemCir.Name = "cmbSleeveHemCir"
        Me.cmbSleeveHemCir.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveHemCir.Tag = "cmbSleeveHemCir"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveHemCir)
        Me.lblSleeveCuffWidth.Location = New System.Drawing.Point(8, 81)
        Me.lblSleeveCuffWidth.Name = "lblSleeveCuffWidth"
        Me.lblSleeveCuffWidth.Text = "Sleeve Cuff Width"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveCuffWidth)
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(160, 78)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveCuffWidth.Tag = "cmbSleeveCuffWidth"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.lblSleeveCuffLength.Location = New System.Drawing.Point(8, 107)
        Me.lblSleeveCuffLength.Name = "lblSleeveCuffLength"
        Me.lblSleeveCuffLength.Text = "Sleeve Cuff Length"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveCuffLength)
        Me.cmbSleeveCuffLength.Location = New System.Drawing.Point(160, 104)
        Me.cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        Me.cmbSleeveCuffLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveCuffLength.Tag = "cmbSleeveCuffLength"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveCuffLength)
        Me.lblSleeveCapHeight.Location = New System.Drawing.Point(8, 133)
        Me.lblSleeveCapHeight.Name = "lblSleeveCapHeight"
        Me.lblSleeveCapHeight.Text = "Sleeve Cap Height"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveCapHeight)
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(160, 130)
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCapHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveCapHeight.Tag = "cmbSleeveCapHeight"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveCapHeight)
        Me.lblSleeveLength.Location = New System.Drawing.Point(8, 159)
        Me.lblSleeveLength.Name = "lblSleeveLength"
        Me.lblSleeveLength.Text = "Sleeve Length"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveLength)
        Me.cmbSleeveLength.Location = New System.Drawing.Point(160, 156)
        Me.cmbSleeveLength.Name = "cmbSleeveLength"
        Me.cmbSleeveLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveLength.Tag = "cmbSleeveLength"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveLength)
        Me.lblSleeveHemWidth.Location = New System.Drawing.Point(8, 185)
        Me.lblSleeveHemWidth.Name = "lblSleeveHemWidth"
        Me.lblSleeveHemWidth.Text = "Sleeve Hem Width"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveHemWidth)
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(160, 182)
        Me.cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        Me.cmbSleeveHemWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveHemWidth.Tag = "cmbSleeveHemWidth"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveHemWidth)
        Me.lblSleeveFlare.Location = New System.Drawing.Point(8, 211)
        Me.lblSleeveFlare.Name = "lblSleeveFlare"
        Me.lblSleeveFlare.Text = "Sleeve Flare"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveFlare)
        Me.cmbSleeveFlare.Location = New System.Drawing.Point(160, 208)
        Me.cmbSleeveFlare.Name = "cmbSleeveFlare"
        Me.cmbSleeveFlare.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveFlare.Tag = "cmbSleeveFlare"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveFlare)
        Me.lblSleeveElbowCir.Location = New System.Drawing.Point(8, 237)
        Me.lblSleeveElbowCir.Name = "lblSleeveElbowCir"
        Me.lblSleeveElbowCir.Text = "Sleeve Elbow Circ."
        Me.grpSleeves1.Controls.Add(Me.lblSleeveElbowCir)
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(160, 234)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveElbowCir.Tag = "cmbSleeveElbowCir"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveElbowCir)
        Me.lblSleeveElbowDepth.Location = New System.Drawing.Point(8, 263)
        Me.lblSleeveElbowDepth.Name = "lblSleeveElbowDepth"
        Me.lblSleeveElbowDepth.Text = "Sleeve Elbow Depth"
        Me.grpSleeves1.Controls.Add(Me.lblSleeveElbowDepth)
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(160, 260)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleeveElbowDepth.Tag = "cmbSleeveElbowDepth"
        Me.grpSleeves1.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.lblSleevePleatWidth.Location = New System.Drawing.Point(8, 289)
        Me.lblSleevePleatWidth.Name = "lblSleevePleatWidth"
        Me.lblSleevePleatWidth.Text = "Sleeve Pleat Width"
        Me.grpSleeves1.Controls.Add(Me.lblSleevePleatWidth)
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(160, 286)
        Me.cmbSleevePleatWidth.Name = "cmbSleevePleatWidth"
        Me.cmbSleevePleatWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbSleevePleatWidth.Tag = "cmbSleevePleatWidth"
        Me.grpSleeves1.Controls.Add(Me.cmbSleevePleatWidth)
        Me.cmdCapReset.Location = New System.Drawing.Point(160, 312)
        Me.cmdCapReset.Name = "cmdCapReset"
        Me.cmdCapReset.Size = New System.Drawing.Size(110, 22)
        Me.cmdCapReset.Text = "Cap Reset"
        Me.grpSleeves1.Controls.Add(Me.cmdCapReset)
        Me.grpSleeves1.Name = "grpSleeves1"
        Me.grpSleeves1.Size = New System.Drawing.Size(284, 344)
        Me.grpSleeves1.Text = "Sleeves 1"
        Me.flpSleeves.Controls.Add(Me.grpSleeves1)
        Me.cmdCapDown.Location = New System.Drawing.Point(160, 26)
        Me.cmdCapDown.Name = "cmdCapDown"
        Me.cmdCapDown.Size = New System.Drawing.Size(110, 22)
        Me.cmdCapDown.Text = "Cap Down"
        Me.grpSleeves2.Controls.Add(Me.cmdCapDown)
        Me.cmdCapUp.Location = New System.Drawing.Point(160, 52)
        Me.cmdCapUp.Name = "cmdCapUp"
        Me.cmdCapUp.Size = New System.Drawing.Size(110, 22)
        Me.cmdCapUp.Text = "Cap Up"
        Me.grpSleeves2.Controls.Add(Me.cmdCapUp)
        Me.chkSleeveGusset.Location = New System.Drawing.Point(8, 78)
        Me.chkSleeveGusset.Name = "chkSleeveGusset"
        Me.chkSleeveGusset.Properties.Caption = "Sleeve Gusset"
        Me.chkSleeveGusset.Size = New System.Drawing.Size(264, 20)
        Me.grpSleeves2.Controls.Add(Me.chkSleeveGusset)
        Me.lblCapEaseCaption.Location = New System.Drawing.Point(8, 107)
        Me.lblCapEaseCaption.Name = "lblCapEaseCaption"
        Me.lblCapEaseCaption.Text = "Cap Ease"
        Me.grpSleeves2.Controls.Add(Me.lblCapEaseCaption)
        Me.lblCapEase.Location = New System.Drawing.Point(160, 104)
        Me.lblCapEase.Name = "lblCapEase"
        Me.lblCapEase.Size = New System.Drawing.Size(110, 20)
        Me.lblCapEase.ReadOnly = True
        Me.grpSleeves2.Controls.Add(Me.lblCapEase)
        Me.grpSleeves2.Name = "grpSleeves2"
        Me.grpSleeves2.Size = New System.Drawing.Size(284, 136)
        Me.grpSleeves2.Text = "Sleeves 2"
        Me.flpSleeves.Controls.Add(Me.grpSleeves2)
        Me.optUnderarmSeam1.Location = New System.Drawing.Point(8, 26)
        Me.optUnderarmSeam1.Name = "optUnderarmSeam1"
        Me.optUnderarmSeam1.Properties.Caption = "Underarm Seam 1"
        Me.optUnderarmSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam1.Properties.RadioGroupIndex = 0
        Me.optUnderarmSeam1.Size = New System.Drawing.Size(264, 20)
        Me.grpUnderarmSeam.Controls.Add(Me.optUnderarmSeam1)
        Me.optUnderarmSeam2.Location = New System.Drawing.Point(8, 52)
        Me.optUnderarmSeam2.Name = "optUnderarmSeam2"
        Me.optUnderarmSeam2.Properties.Caption = "Underarm Seam 2"
        Me.optUnderarmSeam2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam2.Properties.RadioGroupIndex = 0
        Me.optUnderarmSeam2.Size = New System.Drawing.Size(264, 20)
        Me.grpUnderarmSeam.Controls.Add(Me.optUnderarmSeam2)
        Me.optUnderarmSeam3.Location = New System.Drawing.Point(8, 78)
        Me.optUnderarmSeam3.Name = "optUnderarmSeam3"
        Me.optUnderarmSeam3.Properties.Caption = "Underarm Seam 3"
        Me.optUnderarmSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam3.Properties.RadioGroupIndex = 0
        Me.optUnderarmSeam3.Size = New System.Drawing.Size(264, 20)
        Me.grpUnderarmSeam.Controls.Add(Me.optUnderarmSeam3)
        Me.optUnderarmSeam4.Location = New System.Drawing.Point(8, 104)
        Me.optUnderarmSeam4.Name = "optUnderarmSeam4"
        Me.optUnderarmSeam4.Properties.Caption = "Underarm Seam 4"
        Me.optUnderarmSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnderarmSeam4.Properties.RadioGroupIndex = 0
        Me.optUnderarmSeam4.Size = New System.Drawing.Size(264, 20)
        Me.grpUnderarmSeam.Controls.Add(Me.optUnderarmSeam4)
        Me.grpUnderarmSeam.Name = "grpUnderarmSeam"
        Me.grpUnderarmSeam.Size = New System.Drawing.Size(284, 136)
        Me.grpUnderarmSeam.Text = "Underarm Seam"
        Me.flpSleeves.Controls.Add(Me.grpUnderarmSeam)
        Me.optSleeveHemShape1.Location = New System.Drawing.Point(8, 26)
        Me.optSleeveHemShape1.Name = "optSleeveHemShape1"
        Me.optSleeveHemShape1.Properties.Caption = "Straight"
        Me.optSleeveHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape1.Properties.RadioGroupIndex = 0
        Me.optSleeveHemShape1.Size = New System.Drawing.Size(264, 20)
        Me.grpSleeveHemShape.Controls.Add(Me.optSleeveHemShape1)
        Me.optSleeveHemShape2.Location = New System.Drawing.Point(8, 52)
        Me.optSleeveHemShape2.Name = "optSleeveHemShape2"
        Me.optSleeveHemShape2.Properties.Caption = "Gathered"
        Me.optSleeveHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape2.Properties.RadioGroupIndex = 0
        Me.optSleeveHemShape2.Size = New System.Drawing.Size(264, 20)
        Me.grpSleeveHemShape.Controls.Add(Me.optSleeveHemShape2)
        Me.optSleeveHemShape3.Location = New System.Drawing.Point(8, 78)
        Me.optSleeveHemShape3.Name = "optSleeveHemShape3"
        Me.optSleeveHemShape3.Properties.Caption = "Curved"
        Me.optSleeveHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape3.Properties.RadioGroupIndex = 0
        Me.optSleeveHemShape3.Size = New System.Drawing.Size(264, 20)
        Me.grpSleeveHemShape.Controls.Add(Me.optSleeveHemShape3)
        Me.optSleeveHemShape4.Location = New System.Drawing.Point(8, 104)
        Me.optSleeveHemShape4.Name = "optSleeveHemShape4"
        Me.optSleeveHemShape4.Properties.Caption = "Pointed"
        Me.optSleeveHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape4.Properties.RadioGroupIndex = 0
        Me.optSleeveHemShape4.Size = New System.Drawing.Size(264, 20)
        Me.grpSleeveHemShape.Controls.Add(Me.optSleeveHemShape4)
        Me.grpSleeveHemShape.Name = "grpSleeveHemShape"
        Me.grpSleeveHemShape.Size = New System.Drawing.Size(284, 136)
        Me.grpSleeveHemShape.Text = "Sleeve Hem Shape"
        Me.flpSleeves.Controls.Add(Me.grpSleeveHemShape)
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
        Me.lblLPocketHeight.Location = New System.Drawing.Point(8, 29)
        Me.lblLPocketHeight.Name = "lblLPocketHeight"
        Me.lblLPocketHeight.Text = "Lower Pocket Height"
        Me.grpPockets1.Controls.Add(Me.lblLPocketHeight)
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(160, 26)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbLPocketHeight.Tag = "cmbLPocketHeight"
        Me.grpPockets1.Controls.Add(Me.cmbLPocketHeight)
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
        Me.lblPktBag.Location = New System.Drawing.Point(8, 107)
        Me.lblPktBag.Name = "lblPktBag"
        Me.lblPktBag.Text = "Pocket Bag"
        Me.grpPockets1.Controls.Add(Me.lblPktBag)
        Me.cmbPktBag.Location = New System.Drawing.Point(160, 104)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktBag.Tag = "cmbPktBag"
        Me.grpPockets1.Controls.Add(Me.cmbPktBag)
        Me.lblPocket1.Location = New System.Drawing.Point(8, 133)
        Me.lblPocket1.Name = "lblPocket1"
        Me.lblPocket1.Text = "Pocket 1"
        Me.grpPockets1.Controls.Add(Me.lblPocket1)
        Me.cmbPocket1.Location = New System.Drawing.Point(160, 130)
        Me.cmbPocket1.Name = "cmbPocket1"
        Me.cmbPocket1.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket1.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket1)
        Me.lblPocket2.Location = New System.Drawing.Point(8, 159)
        Me.lblPocket2.Name = "lblPocket2"
        Me.lblPocket2.Text = "Pocket 2"
        Me.grpPockets1.Controls.Add(Me.lblPocket2)
        Me.cmbPocket2.Location = New System.Drawing.Point(160, 156)
        Me.cmbPocket2.Name = "cmbPocket2"
        Me.cmbPocket2.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket2.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket2)
        Me.lblPocket3.Location = New System.Drawing.Point(8, 185)
        Me.lblPocket3.Name = "lblPocket3"
        Me.lblPocket3.Text = "Pocket 3"
        Me.grpPockets1.Controls.Add(Me.lblPocket3)
        Me.cmbPocket3.Location = New System.Drawing.Point(160, 182)
        Me.cmbPocket3.Name = "cmbPocket3"
        Me.cmbPocket3.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket3.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket3)
        Me.lblPocket4.Location = New System.Drawing.Point(8, 211)
        Me.lblPocket4.Name = "lblPocket4"
        Me.lblPocket4.Text = "Pocket 4"
        Me.grpPockets1.Controls.Add(Me.lblPocket4)
        Me.cmbPocket4.Location = New System.Drawing.Point(160, 208)
        Me.cmbPocket4.Name = "cmbPocket4"
        Me.cmbPocket4.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket4.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket4)
        Me.lblPocket5.Location = New System.Drawing.Point(8, 237)
        Me.lblPocket5.Name = "lblPocket5"
        Me.lblPocket5.Text = "Pocket 5"
        Me.grpPockets1.Controls.Add(Me.lblPocket5)
        Me.cmbPocket5.Location = New System.Drawing.Point(160, 234)
        Me.cmbPocket5.Name = "cmbPocket5"
        Me.cmbPocket5.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket5.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket5)
        Me.lblPocket6.Location = New System.Drawing.Point(8, 263)
        Me.lblPocket6.Name = "lblPocket6"
        Me.lblPocket6.Text = "Pocket 6"
        Me.grpPockets1.Controls.Add(Me.lblPocket6)
        Me.cmbPocket6.Location = New System.Drawing.Point(160, 260)
        Me.cmbPocket6.Name = "cmbPocket6"
        Me.cmbPocket6.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket6.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket6)
        Me.lblPocket7.Location = New System.Drawing.Point(8, 289)
        Me.lblPocket7.Name = "lblPocket7"
        Me.lblPocket7.Text = "Pocket 7"
        Me.grpPockets1.Controls.Add(Me.lblPocket7)
        Me.cmbPocket7.Location = New System.Drawing.Point(160, 286)
        Me.cmbPocket7.Name = "cmbPocket7"
        Me.cmbPocket7.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket7.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket7)
        Me.lblPocket8.Location = New System.Drawing.Point(8, 315)
        Me.lblPocket8.Name = "lblPocket8"
        Me.lblPocket8.Text = "Pocket 8"
        Me.grpPockets1.Controls.Add(Me.lblPocket8)
        Me.cmbPocket8.Location = New System.Drawing.Point(160, 312)
        Me.cmbPocket8.Name = "cmbPocket8"
        Me.cmbPocket8.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket8.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket8)
        Me.grpPockets1.Name = "grpPockets1"
        Me.grpPockets1.Size = New System.Drawing.Size(284, 344)
        Me.grpPockets1.Text = "Pockets 1"
        Me.flpPockets.Controls.Add(Me.grpPockets1)
        Me.lblPktWidth1.Location = New System.Drawing.Point(8, 29)
        Me.lblPktWidth1.Name = "lblPktWidth1"
        Me.lblPktWidth1.Text = "Pocket Width 1"
        Me.grpPockets2.Controls.Add(Me.lblPktWidth1)
        Me.cmbPktWidth1.Location = New System.Drawing.Point(160, 26)
        Me.cmbPktWidth1.Name = "cmbPktWidth1"
        Me.cmbPktWidth1.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth1.Tag = "cmbPocketWidth"
        Me.grpPockets2.Controls.Add(Me.cmbPktWidth1)
        Me.lblPktHeight1.Location = New System.Drawing.Point(8, 55)
        Me.lblPktHeight1.Name = "lblPktHeight1"
        Me.lblPktHeight1.Text = "Pocket Height 1"
        Me.grpPockets2.Controls.Add(Me.lblPktHeight1)
        Me.cmbPktHeight1.Location = New System.Drawing.Point(160, 52)
        Me.cmbPktHeight1.Name = "cmbPktHeight1"
        Me.cmbPktHeight1.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight1.Tag = "cmbPocketHeight"
        Me.grpPockets2.Controls.Add(Me.cmbPktHeight1)
        Me.lblPktWidth2.Location = New System.Drawing.Point(8, 81)
        Me.lblPktWidth2.Name = "lblPktWidth2"
        Me.lblPktWidth2.Text = "Pocket Width 2"
        Me.grpPockets2.Controls.Add(Me.lblPktWidth2)
        Me.cmbPktWidth2.Location = New System.Drawing.Point(160, 78)
        Me.cmbPktWidth2.Name = "cmbPktWidth2"
        Me.cmbPktWidth2.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth2.Tag = "cmbPocketWidth"
        Me.grpPockets2.Controls.Add(Me.cmbPktWidth2)
        Me.lblPktHeight2.Location = New System.Drawing.Point(8, 107)
        Me.lblPktHeight2.Name = "lblPktHeight2"
        Me.lblPktHeight2.Text = "Pocket Height 2"
        Me.grpPockets2.Controls.Add(Me.lblPktHeight2)
        Me.cmbPktHeight2.Location = New System.Drawing.Point(160, 104)
        Me.cmbPktHeight2.Name = "cmbPktHeight2"
        Me.cmbPktHeight2.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight2.Tag = "cmbPocketHeight"
        Me.grpPockets2.Controls.Add(Me.cmbPktHeight2)
        Me.lblPktWidth3.Location = New System.Drawing.Point(8, 133)
        Me.lblPktWidth3.Name = "lblPktWidth3"
        Me.lblPktWidth3.Text = "Pocket Width 3"
        Me.grpPockets2.Controls.Add(Me.lblPktWidth3)
        Me.cmbPktWidth3.Location = New System.Drawing.Point(160, 130)
        Me.cmbPktWidth3.Name = "cmbPktWidth3"
        Me.cmbPktWidth3.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth3.Tag = "cmbPocketWidth"
        Me.grpPockets2.Controls.Add(Me.cmbPktWidth3)
        Me.lblPktHeight3.Location = New System.Drawing.Point(8, 159)
        Me.lblPktHeight3.Name = "lblPktHeight3"
        Me.lblPktHeight3.Text = "Pocket Height 3"
        Me.grpPockets2.Controls.Add(Me.lblPktHeight3)
        Me.cmbPktHeight3.Location = New System.Drawing.Point(160, 156)
        Me.cmbPktHeight3.Name = "cmbPktHeight3"
        Me.cmbPktHeight3.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight3.Tag = "cmbPocketHeight"
        Me.grpPockets2.Controls.Add(Me.cmbPktHeight3)
        Me.lblPktWidth4.Location = New System.Drawing.Point(8, 185)
        Me.lblPktWidth4.Name = "lblPktWidth4"
        Me.lblPktWidth4.Text = "Pocket Width 4"
        Me.grpPockets2.Controls.Add(Me.lblPktWidth4)
        Me.cmbPktWidth4.Location = New System.Drawing.Point(160, 182)
        Me.cmbPktWidth4.Name = "cmbPktWidth4"
        Me.cmbPktWidth4.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth4.Tag = "cmbPocketWidth"
        Me.grpPockets2.Controls.Add(Me.cmbPktWidth4)
        Me.lblPktHeight4.Location = New System.Drawing.Point(8, 211)
        Me.lblPktHeight4.Name = "lblPktHeight4"
        Me.lblPktHeight4.Text = "Pocket Height 4"
        Me.grpPockets2.Controls.Add(Me.lblPktHeight4)
        Me.cmbPktHeight4.Location = New System.Drawing.Point(160, 208)
        Me.cmbPktHeight4.Name = "cmbPktHeight4"
        Me.cmbPktHeight4.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight4.Tag = "cmbPocketHeight"
        Me.grpPockets2.Controls.Add(Me.cmbPktHeight4)
        Me.lblPktWidth5.Location = New System.Drawing.Point(8, 237)
        Me.lblPktWidth5.Name = "lblPktWidth5"
        Me.lblPktWidth5.Text = "Pocket Width 5"
        Me.grpPockets2.Controls.Add(Me.lblPktWidth5)
        Me.cmbPktWidth5.Location = New System.Drawing.Point(160, 234)
        Me.cmbPktWidth5.Name = "cmbPktWidth5"
        Me.cmbPktWidth5.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth5.Tag = "cmbPocketWidth"
        Me.grpPockets2.Controls.Add(Me.cmbPktWidth5)
        Me.lblPktHeight5.Location = New System.Drawing.Point(8, 263)
        Me.lblPktHeight5.Name = "lblPktHeight5"
        Me.lblPktHeight5.Text = "Pocket Height 5"
        Me.grpPockets2.Controls.Add(Me.lblPktHeight5)
        Me.cmbPktHeight5.Location = New System.Drawing.Point(160, 260)
        Me.cmbPktHeight5.Name = "cmbPktHeight5"
        Me.cmbPktHeight5.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight5.Tag = "cmbPocketHeight"
        Me.grpPockets2.Controls.Add(Me.cmbPktHeight5)
        Me.lblPktWidth6.Location = New System.Drawing.Point(8, 289)
        Me.lblPktWidth6.Name = "lblPktWidth6"
        Me.lblPktWidth6.Text = "Pocket Width 6"
        Me.grpPockets2.Controls.Add(Me.lblPktWidth6)
        Me.cmbPktWidth6.Location = New System.Drawing.Point(160, 286)
        Me.cmbPktWidth6.Name = "cmbPktWidth6"
        Me.cmbPktWidth6.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth6.Tag = "cmbPocketWidth"
        Me.grpPockets2.Controls.Add(Me.cmbPktWidth6)
        Me.lblPktHeight6.Location = New System.Drawing.Point(8, 315)
        Me.lblPktHeight6.Name = "lblPktHeight6"
        Me.lblPktHeight6.Text = "Pocket Height 6"
        Me.grpPockets2.Controls.Add(Me.lblPktHeight6)
        Me.cmbPktHeight6.Location = New System.Drawing.Point(160, 312)
        Me.cmbPktHeight6.Name = "cmbPktHeight6"
        Me.cmbPktHeight6.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight6.Tag = "cmbPocketHeight"
        Me.grpPockets2.Controls.Add(Me.cmbPktHeight6)
        Me.grpPockets2.Name = "grpPockets2"
        Me.grpPockets2.Size = New System.Drawing.Size(284, 344)
        Me.grpPockets2.Text = "Pockets 2"
        Me.flpPockets.Controls.Add(Me.grpPockets2)
        Me.lblPktWidth7.Location = New System.Drawing.Point(8, 29)
        Me.lblPktWidth7.Name = "lblPktWidth7"
        Me.lblPktWidth7.Text = "Pocket Width 7"
        Me.grpPockets3.Controls.Add(Me.lblPktWidth7)
        Me.cmbPktWidth7.Location = New System.Drawing.Point(160, 26)
        Me.cmbPktWidth7.Name = "cmbPktWidth7"
        Me.cmbPktWidth7.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth7.Tag = "cmbPocketWidth"
        Me.grpPockets3.Controls.Add(Me.cmbPktWidth7)
        Me.lblPktHeight7.Location = New System.Drawing.Point(8, 55)
        Me.lblPktHeight7.Name = "lblPktHeight7"
        Me.lblPktHeight7.Text = "Pocket Height 7"
        Me.grpPockets3.Controls.Add(Me.lblPktHeight7)
        Me.cmbPktHeight7.Location = New System.Drawing.Point(160, 52)
        Me.cmbPktHeight7.Name = "cmbPktHeight7"
        Me.cmbPktHeight7.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight7.Tag = "cmbPocketHeight"
        Me.grpPockets3.Controls.Add(Me.cmbPktHeight7)
        Me.lblPktWidth8.Location = New System.Drawing.Point(8, 81)
        Me.lblPktWidth8.Name = "lblPktWidth8"
        Me.lblPktWidth8.Text = "Pocket Width 8"
        Me.grpPockets3.Controls.Add(Me.lblPktWidth8)
        Me.cmbPktWidth8.Location = New System.Drawing.Point(160, 78)
        Me.cmbPktWidth8.Name = "cmbPktWidth8"
        Me.cmbPktWidth8.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth8.Tag = "cmbPocketWidth"
        Me.grpPockets3.Controls.Add(Me.cmbPktWidth8)
        Me.lblPktHeight8.Location = New System.Drawing.Point(8, 107)
        Me.lblPktHeight8.Name = "lblPktHeight8"
        Me.lblPktHeight8.Text = "Pocket Height 8"
        Me.grpPockets3.Controls.Add(Me.lblPktHeight8)
        Me.cmbPktHeight8.Location = New System.Drawing.Point(160, 104)
        Me.cmbPktHeight8.Name = "cmbPktHeight8"
        Me.cmbPktHeight8.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight8.Tag = "cmbPocketHeight"
        Me.grpPockets3.Controls.Add(Me.cmbPktHeight8)
        Me.grpPockets3.Name = "grpPockets3"
        Me.grpPockets3.Size = New System.Drawing.Size(284, 136)
        Me.grpPockets3.Text = "Pockets 3"
        Me.flpPockets.Controls.Add(Me.grpPockets3)
        Me.optLPocket0.Location = New System.Drawing.Point(8, 26)
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket0.Properties.RadioGroupIndex = 0
        Me.optLPocket0.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket0)
        Me.optLPocket1.Location = New System.Drawing.Point(8, 52)
        Me.optLPocket1.Name = "optLPocket1"
        Me.optLPocket1.Properties.Caption = "Patch"
        Me.optLPocket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket1.Properties.RadioGroupIndex = 0
        Me.optLPocket1.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket1)
        Me.optLPocket2.Location = New System.Drawing.Point(8, 78)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket2.Properties.RadioGroupIndex = 0
        Me.optLPocket2.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket2)
        Me.optLPocket3.Location = New System.Drawing.Point(8, 104)
        Me.optLPocket3.Name = "optLPocket3"
        Me.optLPocket3.Properties.Caption = "Flap"
        Me.optLPocket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket3.Properties.RadioGroupIndex = 0
        Me.optLPocket3.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket3)
        Me.optLPocket4.Location = New System.Drawing.Point(8, 130)
        Me.optLPocket4.Name = "optLPocket4"
        Me.optLPocket4.Properties.Caption = "Lower Pocket 4"
        Me.optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket4.Properties.RadioGroupIndex = 0
        Me.optLPocket4.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket4)
        Me.optLPocket5.Location = New System.Drawing.Point(8, 156)
        Me.optLPocket5.Name = "optLPocket5"
        Me.optLPocket5.Properties.Caption = "Lower Pocket 5"
        Me.optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket5.Properties.RadioGroupIndex = 0
        Me.optLPocket5.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket5)
        Me.optLPocket6.Location = New System.Drawing.Point(8, 182)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Caption = "Side Seam"
        Me.optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket6.Properties.RadioGroupIndex = 0
        Me.optLPocket6.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket6)
        Me.optLPocket7.Location = New System.Drawing.Point(8, 208)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Caption = "Side Seam Slant"
        Me.optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket7.Properties.RadioGroupIndex = 0
        Me.optLPocket7.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket7)
        Me.optLPocket8.Location = New System.Drawing.Point(8, 234)
        Me.optLPocket8.Name = "optLPocket8"
        Me.optLPocket8.Properties.Caption = "Lower Pocket 8"
        Me.optLPocket8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket8.Properties.RadioGroupIndex = 0
        Me.optLPocket8.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket8)
        Me.optLPocket9.Location = New System.Drawing.Point(8, 260)
        Me.optLPocket9.Name = "optLPocket9"
        Me.optLPocket9.Properties.Caption = "Yoke"
        Me.optLPocket9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket9.Properties.RadioGroupIndex = 0
        Me.optLPocket9.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket9)
        Me.optLPocket10.Location = New System.Drawing.Point(8, 286)
        Me.optLPocket10.Name = "optLPocket10"
        Me.optLPocket10.Properties.Caption = "Yoke Curved"
        Me.optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket10.Properties.RadioGroupIndex = 0
        Me.optLPocket10.Size = New System.Drawing.Size(264, 20)
        Me.grpLPocket.Controls.Add(Me.optLPocket10)
        Me.grpLPocket.Name = "grpLPocket"
        Me.grpLPocket.Size = New System.Drawing.Size(284, 318)
        Me.grpLPocket.Text = "Lower Pocket"
        Me.flpPockets.Controls.Add(Me.grpLPocket)
        Me.tabPants.Name = "tabPants"
        Me.tabPants.Text = "Pants and Legs"
        Me.flpPants.AutoScroll = True
        Me.flpPants.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPants.Name = "flpPants"
        Me.lblFlare.Location = New System.Drawing.Point(8, 29)
        Me.lblFlare.Name = "lblFlare"
        Me.lblFlare.Text = "Flare"
        Me.grpPants1.Controls.Add(Me.lblFlare)
        Me.cmbFlare.Location = New System.Drawing.Point(160, 26)
        Me.cmbFlare.Name = "cmbFlare"
        Me.cmbFlare.Size = New System.Drawing.Size(110, 20)
        Me.cmbFlare.Tag = "cmbFlare"
        Me.grpPants1.Controls.Add(Me.cmbFlare)
        Me.lblCrotchWidth.Location = New System.Drawing.Point(8, 55)
        Me.lblCrotchWidth.Name = "lblCrotchWidth"
        Me.lblCrotchWidth.Text = "Crotch Width"
        Me.grpPants1.Controls.Add(Me.lblCrotchWidth)
        Me.cmbCrotchWidth.Location = New System.Drawing.Point(160, 52)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbCrotchWidth.Tag = "cmbCrotchWidth"
        Me.grpPants1.Controls.Add(Me.cmbCrotchWidth)
        Me.lblKneeDepth.Location = New System.Drawing.Point(8, 81)
        Me.lblKneeDepth.Name = "lblKneeDepth"
        Me.lblKneeDepth.Text = "Knee Depth"
        Me.grpPants1.Controls.Add(Me.lblKneeDepth)
        Me.cmbKneeDepth.Location = New System.Drawing.Point(160, 78)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbKneeDepth.Tag = "cmbKneeDepth"
        Me.grpPants1.Controls.Add(Me.cmbKneeDepth)
        Me.lblKneeWidth.Location = New System.Drawing.Point(8, 107)
        Me.lblKneeWidth.Name = "lblKneeWidth"
        Me.lblKneeWidth.Text = "Knee Width"
        Me.grpPants1.Controls.Add(Me.lblKneeWidth)
        Me.cmbKneeWidth.Location = New System.Drawing.Point(160, 104)
        Me.cmbKneeWidth.Name = "cmbKneeWidth"
        Me.cmbKneeWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbKneeWidth.Tag = "cmbKneeWidth"
        Me.grpPants1.Controls.Add(Me.cmbKneeWidth)
        Me.lblPantHemMove.Location = New System.Drawing.Point(8, 133)
        Me.lblPantHemMove.Name = "lblPantHemMove"
        Me.lblPantHemMove.Text = "Pant Hem Move"
        Me.grpPants1.Controls.Add(Me.lblPantHemMove)
        Me.cmbPantHemMove.Location = New System.Drawing.Point(160, 130)
        Me.cmbPantHemMove.Name = "cmbPantHemMove"
        Me.cmbPantHemMove.Size = New System.Drawing.Size(110, 20)
        Me.cmbPantHemMove.Tag = "cmbPantHemMove"
        Me.grpPants1.Controls.Add(Me.cmbPantHemMove)
        Me.lblFCrotchExt.Location = New System.Drawing.Point(8, 159)
        Me.lblFCrotchExt.Name = "lblFCrotchExt"
        Me.lblFCrotchExt.Text = "Front Crotch Extension"
        Me.grpPants1.Controls.Add(Me.lblFCrotchExt)
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(160, 156)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbFCrotchExt.Tag = "cmbFCrotchExt"
        Me.grpPants1.Controls.Add(Me.cmbFCrotchExt)
        Me.lblBCrotchExt.Location = New System.Drawing.Point(8, 185)
        Me.lblBCrotchExt.Name = "lblBCrotchExt"
        Me.lblBCrotchExt.Text = "Back Crotch Extension"
        Me.grpPants1.Controls.Add(Me.lblBCrotchExt)
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(160, 182)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbBCrotchExt.Tag = "cmbBCrotchExt"
        Me.grpPants1.Controls.Add(Me.cmbBCrotchExt)
        Me.lblCrotchEase.Location = New System.Drawing.Point(8, 211)
        Me.lblCrotchEase.Name = "lblCrotchEase"
        Me.lblCrotchEase.Text = "Crotch Ease"
        Me.grpPants1.Controls.Add(Me.lblCrotchEase)
        Me.cmbCrotchEase.Location = New System.Drawing.Point(160, 208)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbCrotchEase.Tag = "cmbCrotchEase"
        Me.grpPants1.Controls.Add(Me.cmbCrotchEase)
        Me.chkPantGusset.Location = New System.Drawing.Point(8, 234)
        Me.chkPantGusset.Name = "chkPantGusset"
        Me.chkPantGusset.Properties.Caption = "Pant Gusset"
        Me.chkPantGusset.Size = New System.Drawing.Size(264, 20)
        Me.grpPants1.Controls.Add(Me.chkPantGusset)
        Me.grpPants1.Name = "grpPants1"
        Me.grpPants1.Size = New System.Drawing.Size(284, 266)
        Me.grpPants1.Text = "Pants and Legs"
        Me.flpPants.Controls.Add(Me.grpPants1)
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
        Me.optLeotardLegCut1.Location = New System.Drawing.Point(8, 26)
        Me.optLeotardLegCut1.Name = "optLeotardLegCut1"
        Me.optLeotardLegCut1.Properties.Caption = "Low Cut"
        Me.optLeotardLegCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLeotardLegCut1.Properties.RadioGroupIndex = 0
        Me.optLeotardLegCut1.Size = New System.Drawing.Size(264, 20)
        Me.grpLeotardLegCut.Controls.Add(Me.optLeotardLegCut1)
        Me.optLeotardLegCut2.Location = New System.Drawing.Point(8, 52)
        Me.optLeotardLegCut2.Name = "optLeotardLegCut2"
        Me.optLeotardLegCut2.Properties.Caption = "Regular"
        Me.optLeotardLegCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLeotardLegCut2.Properties.RadioGroupIndex = 0
        Me.optLeotardLegCut2.Size = New System.Drawing.Size(264, 20)
        Me.grpLeotardLegCut.Controls.Add(Me.optLeotardLegCut2)
        Me.optLeotardLegCut3.Location = New System.Drawing.Point(8, 78)
        Me.optLeotardLegCut3.Name = "optLeotardLegCut3"
        Me.optLeotardLegCut3.Properties.Caption = "High Cut"
        Me.optLeotardLegCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLeotardLegCut3.Properties.RadioGroupIndex = 0
        Me.optLeotardLegCut3.Size = New System.Drawing.Size(264, 20)
        Me.grpLeotardLegCut.Controls.Add(Me.optLeotardLegCut3)
        Me.optLeotardLegCut4.Location = New System.Drawing.Point(8, 104)
        Me.optLeotardLegCut4.Name = "optLeotardLegCut4"
        Me.optLeotardLegCut4.Properties.Caption = "Boy Leg"
        Me.optLeotardLegCut4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLeotardLegCut4.Properties.RadioGroupIndex = 0
        Me.optLeotardLegCut4.Size = New System.Drawing.Size(264, 20)
        Me.grpLeotardLegCut.Controls.Add(Me.optLeotardLegCut4)
        Me.grpLeotardLegCut.Name = "grpLeotardLegCut"
        Me.grpLeotardLegCut.Size = New System.Drawing.Size(284, 136)
        Me.grpLeotardLegCut.Text = "Leotard Leg Cut"
        Me.flpPants.Controls.Add(Me.grpLeotardLegCut)
        Me.optLegCut1.Location = New System.Drawing.Point(8, 26)
        Me.optLegCut1.Name = "optLegCut1"
        Me.optLegCut1.Properties.Caption = "Slim Cut"
        Me.optLegCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLegCut1.Properties.RadioGroupIndex = 0
        Me.optLegCut1.Size = New System.Drawing.Size(264, 20)
        Me.grpLegCut.Controls.Add(Me.optLegCut1)
        Me.optLegCut2.Location = New System.Drawing.Point(8, 52)
        Me.optLegCut2.Name = "optLegCut2"
        Me.optLegCut2.Properties.Caption = "Straight"
        Me.optLegCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLegCut2.Properties.RadioGroupIndex = 0
        Me.optLegCut2.Size = New System.Drawing.Size(264, 20)
        Me.grpLegCut.Controls.Add(Me.optLegCut2)
        Me.optLegCut3.Location = New System.Drawing.Point(8, 78)
        Me.optLegCut3.Name = "optLegCut3"
        Me.optLegCut3.Properties.Caption = "Chevron"
        Me.optLegCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLegCut3.Properties.RadioGroupIndex = 0
        Me.optLegCut3.Size = New System.Drawing.Size(264, 20)
        Me.grpLegCut.Controls.Add(Me.optLegCut3)
        Me.optLegCut4.Location = New System.Drawing.Point(8, 104)
        Me.optLegCut4.Name = "optLegCut4"
        Me.optLegCut4.Properties.Caption = "Pedal Pusher"
        Me.optLegCut4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLegCut4.Properties.RadioGroupIndex = 0
        Me.optLegCut4.Size = New System.Drawing.Size(264, 20)
        Me.grpLegCut.Controls.Add(Me.optLegCut4)
        Me.optLegCut5.Location = New System.Drawing.Point(8, 130)
        Me.optLegCut5.Name = "optLegCut5"
        Me.optLegCut5.Properties.Caption = "Shorts"
        Me.optLegCut5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLegCut5.Properties.RadioGroupIndex = 0
        Me.optLegCut5.Size = New System.Drawing.Size(264, 20)
        Me.grpLegCut.Controls.Add(Me.optLegCut5)
        Me.grpLegCut.Name = "grpLegCut"
        Me.grpLegCut.Size = New System.Drawing.Size(284, 162)
        Me.grpLegCut.Text = "Leg Cut"
        Me.flpPants.Controls.Add(Me.grpLegCut)
        Me.optWaistFit1.Location = New System.Drawing.Point(8, 26)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit1.Properties.RadioGroupIndex = 0
        Me.optWaistFit1.Size = New System.Drawing.Size(264, 20)
        Me.grpWaistFit.Controls.Add(Me.optWaistFit1)
        Me.optWaistFit2.Location = New System.Drawing.Point(8, 52)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Caption = "Semi-Fitted"
        Me.optWaistFit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit2.Properties.RadioGroupIndex = 0
        Me.optWaistFit2.Size = New System.Drawing.Size(264, 20)
        Me.grpWaistFit.Controls.Add(Me.optWaistFit2)
        Me.optWaistFit3.Location = New System.Drawing.Point(8, 78)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Caption = "Unfitted"
        Me.optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit3.Properties.RadioGroupIndex = 0
        Me.optWaistFit3.Size = New System.Drawing.Size(264, 20)
        Me.grpWaistFit.Controls.Add(Me.optWaistFit3)
        Me.grpWaistFit.Name = "grpWaistFit"
        Me.grpWaistFit.Size = New System.Drawing.Size(284, 110)
        Me.grpWaistFit.Text = "Waist Fit"
        Me.flpPants.Controls.Add(Me.grpWaistFit)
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
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Text = "Closures and Details"
        Me.flpDetails.AutoScroll = True
        Me.flpDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDetails.Name = "flpDetails"
        Me.lblPleatWidth.Location = New System.Drawing.Point(8, 29)
        Me.lblPleatWidth.Name = "lblPleatWidth"
        Me.lblPleatWidth.Text = "Pleat Width"
        Me.grpDetails1.Controls.Add(Me.lblPleatWidth)
        Me.cmbPleatWidth.Location = New System.Drawing.Point(160, 26)
        Me.cmbPleatWidth.Name = "cmbPleatWidth"
        Me.cmbPleatWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbPleatWidth.Tag = "cmbPleatWidth"
        Me.grpDetails1.Controls.Add(Me.cmbPleatWidth)
        Me.lblZipperType.Location = New System.Drawing.Point(8, 55)
        Me.lblZipperType.Name = "lblZipperType"
        Me.lblZipperType.Text = "Zipper Type"
        Me.grpDetails1.Controls.Add(Me.lblZipperType)
        Me.cmbZipperType.Location = New System.Drawing.Point(160, 52)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Size = New System.Drawing.Size(110, 20)
        Me.grpDetails1.Controls.Add(Me.cmbZipperType)
        Me.chkBKickPleat.Location = New System.Drawing.Point(8, 78)
        Me.chkBKickPleat.Name = "chkBKickPleat"
        Me.chkBKickPleat.Properties.Caption = "Back Kick Pleat"
        Me.chkBKickPleat.Size = New System.Drawing.Size(264, 20)
        Me.grpDetails1.Controls.Add(Me.chkBKickPleat)
        Me.lblFlounceWidth.Location = New System.Drawing.Point(8, 107)
        Me.lblFlounceWidth.Name = "lblFlounceWidth"
        Me.lblFlounceWidth.Text = "Flounce Width"
        Me.grpDetails1.Controls.Add(Me.lblFlounceWidth)
        Me.cmbFlounceWidth.Location = New System.Drawing.Point(160, 104)
        Me.cmbFlounceWidth.Name = "cmbFlounceWidth"
        Me.cmbFlounceWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbFlounceWidth.Tag = "cmbRuffleWidth"
        Me.grpDetails1.Controls.Add(Me.cmbFlounceWidth)
        Me.chkCfBoxPleat.Location = New System.Drawing.Point(8, 130)
        Me.chkCfBoxPleat.Name = "chkCfBoxPleat"
        Me.chkCfBoxPleat.Properties.Caption = "Center Front Box Pleat"
        Me.chkCfBoxPleat.Size = New System.Drawing.Size(264, 20)
        Me.grpDetails1.Controls.Add(Me.chkCfBoxPleat)
        Me.chkCbBoxPleat.Location = New System.Drawing.Point(8, 156)
        Me.chkCbBoxPleat.Name = "chkCbBoxPleat"
        Me.chkCbBoxPleat.Properties.Caption = "Center Back Box Pleat"
        Me.chkCbBoxPleat.Size = New System.Drawing.Size(264, 20)
        Me.grpDetails1.Controls.Add(Me.chkCbBoxPleat)
        Me.lblButton.Location = New System.Drawing.Point(8, 185)
        Me.lblButton.Name = "lblButton"
        Me.lblButton.Text = "Button"
        Me.grpDetails1.Controls.Add(Me.lblButton)
        Me.cmbButton.Location = New System.Drawing.Point(160, 182)
        Me.cmbButton.Name = "cmbButton"
        Me.cmbButton.Size = New System.Drawing.Size(110, 20)
        Me.cmbButton.Tag = "cmbButton"
        Me.grpDetails1.Controls.Add(Me.cmbButton)
        Me.lblCasingWidth.Location = New System.Drawing.Point(8, 211)
        Me.lblCasingWidth.Name = "lblCasingWidth"
        Me.lblCasingWidth.Text = "Casing Width"
        Me.grpDetails1.Controls.Add(Me.lblCasingWidth)
        Me.cmbCasingWidth.Location = New System.Drawing.Point(160, 208)
        Me.cmbCasingWidth.Name = "cmbCasingWidth"
        Me.cmbCasingWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbCasingWidth.Tag = "cmbCasingWidth"
        Me.grpDetails1.Controls.Add(Me.cmbCasingWidth)
        Me.lblFYokeDepth.Location = New System.Drawing.Point(8, 237)
        Me.lblFYokeDepth.Name = "lblFYokeDepth"
        Me.lblFYokeDepth.Text = "Front Yoke Depth"
        Me.grpDetails1.Controls.Add(Me.lblFYokeDepth)
        Me.cmbFYokeDepth.Location = New System.Drawing.Point(160, 234)
        Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbFYokeDepth.Tag = "cmbFYokeDepth"
        Me.grpDetails1.Controls.Add(Me.cmbFYokeDepth)
        Me.lblBYokeDepth.Location = New System.Drawing.Point(8, 263)
        Me.lblBYokeDepth.Name = "lblBYokeDepth"
        Me.lblBYokeDepth.Text = "Back Yoke Depth"
        Me.grpDetails1.Controls.Add(Me.lblBYokeDepth)
        Me.cmbBYokeDepth.Location = New System.Drawing.Point(160, 260)
        Me.cmbBYokeDepth.Name = "cmbBYokeDepth"
        Me.cmbBYokeDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbBYokeDepth.Tag = "cmbBYokeDepth"
        Me.grpDetails1.Controls.Add(Me.cmbBYokeDepth)
        Me.lblHemCir.Location = New System.Drawing.Point(8, 289)
        Me.lblHemCir.Name = "lblHemCir"
        Me.lblHemCir.Text = "Hem Circ."
        Me.grpDetails1.Controls.Add(Me.lblHemCir)
        Me.cmbHemCir.Location = New System.Drawing.Point(160, 286)
        Me.cmbHemCir.Name = "cmbHemCir"
        Me.cmbHemCir.Size = New System.Drawing.Size(110, 20)
        Me.cmbHemCir.Tag = "cmbHemCir"
        Me.grpDetails1.Controls.Add(Me.cmbHemCir)
        Me.lblHem.Location = New System.Drawing.Point(8, 315)
        Me.lblHem.Name = "lblHem"
        Me.lblHem.Text = "Hem"
        Me.grpDetails1.Controls.Add(Me.lblHem)
        Me.cmbHem.Location = New System.Drawing.Point(160, 312)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Size = New System.Drawing.Size(110, 20)
        Me.cmbHem.Tag = "cmbHemWidth"
        Me.grpDetails1.Controls.Add(Me.cmbHem)
        Me.grpDetails1.Name = "grpDetails1"
        Me.grpDetails1.Size = New System.Drawing.Size(284, 344)
        Me.grpDetails1.Text = "Closures and Details 1"
        Me.flpDetails.Controls.Add(Me.grpDetails1)
        Me.chkFYoke.Location = New System.Drawing.Point(8, 26)
        Me.chkFYoke.Name = "chkFYoke"
        Me.chkFYoke.Properties.Caption = "Front Yoke"
        Me.chkFYoke.Size = New System.Drawing.Size(264, 20)
        Me.grpDetails2.Controls.Add(Me.chkFYoke)
        Me.chkBYoke.Location = New System.Drawing.Point(8, 52)
        Me.chkBYoke.Name = "chkBYoke"
        Me.chkBYoke.Properties.Caption = "Back Yoke"
        Me.chkBYoke.Size = New System.Drawing.Size(264, 20)
        Me.grpDetails2.Controls.Add(Me.chkBYoke)
        Me.chkShoulderPlacket.Location = New System.Drawing.Point(8, 78)
        Me.chkShoulderPlacket.Name = "chkShoulderPlacket"
        Me.chkShoulderPlacket.Properties.Caption = "Shoulder Placket"
        Me.chkShoulderPlacket.Size = New System.Drawing.Size(264, 20)
        Me.grpDetails2.Controls.Add(Me.chkShoulderPlacket)
        Me.grpDetails2.Name = "grpDetails2"
        Me.grpDetails2.Size = New System.Drawing.Size(284, 110)
        Me.grpDetails2.Text = "Closures and Details 2"
        Me.flpDetails.Controls.Add(Me.grpDetails2)
        Me.optClosure0.Location = New System.Drawing.Point(8, 26)
        Me.optClosure0.Name = "optClosure0"
        Me.optClosure0.Properties.Caption = "No Closure"
        Me.optClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure0.Properties.RadioGroupIndex = 0
        Me.optClosure0.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure0)
        Me.optClosure1.Location = New System.Drawing.Point(8, 52)
        Me.optClosure1.Name = "optClosure1"
        Me.optClosure1.Properties.Caption = "Single Breasted"
        Me.optClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure1.Properties.RadioGroupIndex = 0
        Me.optClosure1.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure1)
        Me.optClosure2.Location = New System.Drawing.Point(8, 78)
        Me.optClosure2.Name = "optClosure2"
        Me.optClosure2.Properties.Caption = "Double Breasted"
        Me.optClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure2.Properties.RadioGroupIndex = 0
        Me.optClosure2.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure2)
        Me.optClosure3.Location = New System.Drawing.Point(8, 104)
        Me.optClosure3.Name = "optClosure3"
        Me.optClosure3.Properties.Caption = "Front Zipper"
        Me.optClosure3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure3.Properties.RadioGroupIndex = 0
        Me.optClosure3.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure3)
        Me.optClosure4.Location = New System.Drawing.Point(8, 130)
        Me.optClosure4.Name = "optClosure4"
        Me.optClosure4.Properties.Caption = "Button Placket"
        Me.optClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure4.Properties.RadioGroupIndex = 0
        Me.optClosure4.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure4)
        Me.optClosure5.Location = New System.Drawing.Point(8, 156)
        Me.optClosure5.Name = "optClosure5"
        Me.optClosure5.Properties.Caption = "Hidden Placket"
        Me.optClosure5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure5.Properties.RadioGroupIndex = 0
        Me.optClosure5.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure5)
        Me.optClosure14.Location = New System.Drawing.Point(8, 182)
        Me.optClosure14.Name = "optClosure14"
        Me.optClosure14.Properties.Caption = "Front Opening"
        Me.optClosure14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure14.Properties.RadioGroupIndex = 0
        Me.optClosure14.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure14)
        Me.grpClosure.Name = "grpClosure"
        Me.grpClosure.Size = New System.Drawing.Size(284, 214)
        Me.grpClosure.Text = "Closure"
        Me.flpDetails.Controls.Add(Me.grpClosure)
        Me.optBClosure0.Location = New System.Drawing.Point(8, 26)
        Me.optBClosure0.Name = "optBClosure0"
        Me.optBClosure0.Properties.Caption = "No Closure"
        Me.optBClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure0.Properties.RadioGroupIndex = 0
        Me.optBClosure0.Size = New System.Drawing.Size(264, 20)
        Me.grpBClosure.Controls.Add(Me.optBClosure0)
        Me.optBClosure1.Location = New System.Drawing.Point(8, 52)
        Me.optBClosure1.Name = "optBClosure1"
        Me.optBClosure1.Properties.Caption = "Back Zipper"
        Me.optBClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure1.Properties.RadioGroupIndex = 0
        Me.optBClosure1.Size = New System.Drawing.Size(264, 20)
        Me.grpBClosure.Controls.Add(Me.optBClosure1)
        Me.optBClosure2.Location = New System.Drawing.Point(8, 78)
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure2.Properties.Caption = "Gusset"
        Me.optBClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure2.Properties.RadioGroupIndex = 0
        Me.optBClosure2.Size = New System.Drawing.Size(264, 20)
        Me.grpBClosure.Controls.Add(Me.optBClosure2)
        Me.optBClosure3.Location = New System.Drawing.Point(8, 104)
        Me.optBClosure3.Name = "optBClosure3"
        Me.optBClosure3.Properties.Caption = "Placket"
        Me.optBClosure3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure3.Properties.RadioGroupIndex = 0
        Me.optBClosure3.Size = New System.Drawing.Size(264, 20)
        Me.grpBClosure.Controls.Add(Me.optBClosure3)
        Me.optBClosure4.Location = New System.Drawing.Point(8, 130)
        Me.optBClosure4.Name = "optBClosure4"
        Me.optBClosure4.Properties.Caption = "Overlap"
        Me.optBClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure4.Properties.RadioGroupIndex = 0
        Me.optBClosure4.Size = New System.Drawing.Size(264, 20)
        Me.grpBClosure.Controls.Add(Me.optBClosure4)
        Me.grpBClosure.Name = "grpBClosure"
        Me.grpBClosure.Size = New System.Drawing.Size(284, 162)
        Me.grpBClosure.Text = "Back Closure"
        Me.flpDetails.Controls.Add(Me.grpBClosure)
        Me.optYokeStyle1.Location = New System.Drawing.Point(8, 26)
        Me.optYokeStyle1.Name = "optYokeStyle1"
        Me.optYokeStyle1.Properties.Caption = "Yoke Style 1"
        Me.optYokeStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle1.Properties.RadioGroupIndex = 0
        Me.optYokeStyle1.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeStyle.Controls.Add(Me.optYokeStyle1)
        Me.optYokeStyle2.Location = New System.Drawing.Point(8, 52)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Caption = "Yoke Style 2"
        Me.optYokeStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle2.Properties.RadioGroupIndex = 0
        Me.optYokeStyle2.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeStyle.Controls.Add(Me.optYokeStyle2)
        Me.optYokeStyle3.Location = New System.Drawing.Point(8, 78)
        Me.optYokeStyle3.Name = "optYokeStyle3"
        Me.optYokeStyle3.Properties.Caption = "Yoke Style 3"
        Me.optYokeStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle3.Properties.RadioGroupIndex = 0
        Me.optYokeStyle3.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeStyle.Controls.Add(Me.optYokeStyle3)
        Me.optYokeStyle4.Location = New System.Drawing.Point(8, 104)
        Me.optYokeStyle4.Name = "optYokeStyle4"
        Me.optYokeStyle4.Properties.Caption = "Yoke Style 4"
        Me.optYokeStyle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle4.Properties.RadioGroupIndex = 0
        Me.optYokeStyle4.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeStyle.Controls.Add(Me.optYokeStyle4)
        Me.grpYokeStyle.Name = "grpYokeStyle"
        Me.grpYokeStyle.Size = New System.Drawing.Size(284, 136)
        Me.grpYokeStyle.Text = "Yoke Style"
        Me.flpDetails.Controls.Add(Me.grpYokeStyle)
        Me.optYokeSeam1.Location = New System.Drawing.Point(8, 26)
        Me.optYokeSeam1.Name = "optYokeSeam1"
        Me.optYokeSeam1.Properties.Caption = "Yoke Seam 1"
        Me.optYokeSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam1.Properties.RadioGroupIndex = 0
        Me.optYokeSeam1.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeSeam.Controls.Add(Me.optYokeSeam1)
        Me.optYokeSeam2.Location = New System.Drawing.Point(8, 52)
        Me.optYokeSeam2.Name = "optYokeSeam2"
        Me.optYokeSeam2.Properties.Caption = "Yoke Seam 2"
        Me.optYokeSeam2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam2.Properties.RadioGroupIndex = 0
        Me.optYokeSeam2.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeSeam.Controls.Add(Me.optYokeSeam2)
        Me.optYokeSeam3.Location = New System.Drawing.Point(8, 78)
        Me.optYokeSeam3.Name = "optYokeSeam3"
        Me.optYokeSeam3.Properties.Caption = "Yoke Seam 3"
        Me.optYokeSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam3.Properties.RadioGroupIndex = 0
        Me.optYokeSeam3.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeSeam.Controls.Add(Me.optYokeSeam3)
        Me.optYokeSeam4.Location = New System.Drawing.Point(8, 104)
        Me.optYokeSeam4.Name = "optYokeSeam4"
        Me.optYokeSeam4.Properties.Caption = "Yoke Seam 4"
        Me.optYokeSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam4.Properties.RadioGroupIndex = 0
        Me.optYokeSeam4.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeSeam.Controls.Add(Me.optYokeSeam4)
        Me.optYokeSeam5.Location = New System.Drawing.Point(8, 130)
        Me.optYokeSeam5.Name = "optYokeSeam5"
        Me.optYokeSeam5.Properties.Caption = "Yoke Seam 5"
        Me.optYokeSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam5.Properties.RadioGroupIndex = 0
        Me.optYokeSeam5.Size = New System.Drawing.Size(264, 20)
        Me.grpYokeSeam.Controls.Add(Me.optYokeSeam5)
        Me.grpYokeSeam.Name = "grpYokeSeam"
        Me.grpYokeSeam.Size = New System.Drawing.Size(284, 162)
        Me.grpYokeSeam.Text = "Yoke Seam"
        Me.flpDetails.Controls.Add(Me.grpYokeSeam)
        Me.optPlacket0.Location = New System.Drawing.Point(8, 26)
        Me.optPlacket0.Name = "optPlacket0"
        Me.optPlacket0.Properties.Caption = "No Placket"
        Me.optPlacket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket0.Properties.RadioGroupIndex = 0
        Me.optPlacket0.Size = New System.Drawing.Size(264, 20)
        Me.grpPlacket.Controls.Add(Me.optPlacket0)
        Me.optPlacket1.Location = New System.Drawing.Point(8, 52)
        Me.optPlacket1.Name = "optPlacket1"
        Me.optPlacket1.Properties.Caption = "Tailored"
        Me.optPlacket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket1.Properties.RadioGroupIndex = 0
        Me.optPlacket1.Size = New System.Drawing.Size(264, 20)
        Me.grpPlacket.Controls.Add(Me.optPlacket1)
        Me.optPlacket2.Location = New System.Drawing.Point(8, 78)
        Me.optPlacket2.Name = "optPlacket2"
        Me.optPlacket2.Properties.Caption = "Bias Bound"
        Me.optPlacket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlacket2.Properties.RadioGroupIndex = 0
        Me.optPlacket2.Size = New System.Drawing.Size(264, 20)
        Me.grpPlacket.Controls.Add(Me.optPlacket2)
        Me.grpPlacket.Name = "grpPlacket"
        Me.grpPlacket.Size = New System.Drawing.Size(284, 110)
        Me.grpPlacket.Text = "Placket"
        Me.flpDetails.Controls.Add(Me.grpPlacket)
        Me.optHemShape1.Location = New System.Drawing.Point(8, 26)
        Me.optHemShape1.Name = "optHemShape1"
        Me.optHemShape1.Properties.Caption = "Straight"
        Me.optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape1.Properties.RadioGroupIndex = 0
        Me.optHemShape1.Size = New System.Drawing.Size(264, 20)
        Me.grpHemShape.Controls.Add(Me.optHemShape1)
        Me.optHemShape2.Location = New System.Drawing.Point(8, 52)
        Me.optHemShape2.Name = "optHemShape2"
        Me.optHemShape2.Properties.Caption = "Shirttail"
        Me.optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape2.Properties.RadioGroupIndex = 0
        Me.optHemShape2.Size = New System.Drawing.Size(264, 20)
        Me.grpHemShape.Controls.Add(Me.optHemShape2)
        Me.optHemShape3.Location = New System.Drawing.Point(8, 78)
        Me.optHemShape3.Name = "optHemShape3"
        Me.optHemShape3.Properties.Caption = "Weskit"
        Me.optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape3.Properties.RadioGroupIndex = 0
        Me.optHemShape3.Size = New System.Drawing.Size(264, 20)
        Me.grpHemShape.Controls.Add(Me.optHemShape3)
        Me.optHemShape4.Location = New System.Drawing.Point(8, 104)
        Me.optHemShape4.Name = "optHemShape4"
        Me.optHemShape4.Properties.Caption = "Round Front"
        Me.optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape4.Properties.RadioGroupIndex = 0
        Me.optHemShape4.Size = New System.Drawing.Size(264, 20)
        Me.grpHemShape.Controls.Add(Me.optHemShape4)
        Me.optHemShape5.Location = New System.Drawing.Point(8, 130)
        Me.optHemShape5.Name = "optHemShape5"
        Me.optHemShape5.Properties.Caption = "Round Side"
        Me.optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape5.Properties.RadioGroupIndex = 0
        Me.optHemShape5.Size = New System.Drawing.Size(264, 20)
        Me.grpHemShape.Controls.Add(Me.optHemShape5)
        Me.grpHemShape.Name = "grpHemShape"
        Me.grpHemShape.Size = New System.Drawing.Size(284, 162)
        Me.grpHemShape.Text = "Hem Shape"
        Me.flpDetails.Controls.Add(Me.grpHemShape)
        Me.optHem0.Location = New System.Drawing.Point(8, 26)
        Me.optHem0.Name = "optHem0"
        Me.optHem0.Properties.Caption = "None"
        Me.optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem0.Properties.RadioGroupIndex = 0
        Me.optHem0.Size = New System.Drawing.Size(264, 20)
        Me.grpHem.Controls.Add(Me.optHem0)
        Me.optHem1.Location = New System.Drawing.Point(8, 52)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Caption = "Stirrups"
        Me.optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem1.Properties.RadioGroupIndex = 0
        Me.optHem1.Size = New System.Drawing.Size(264, 20)
        Me.grpHem.Controls.Add(Me.optHem1)
        Me.optHem2.Location = New System.Drawing.Point(8, 78)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Caption = "Band"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem2.Properties.RadioGroupIndex = 0
        Me.optHem2.Size = New System.Drawing.Size(264, 20)
        Me.grpHem.Controls.Add(Me.optHem2)
        Me.optHem3.Location = New System.Drawing.Point(8, 104)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Caption = "Cuffed"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem3.Properties.RadioGroupIndex = 0
        Me.optHem3.Size = New System.Drawing.Size(264, 20)
        Me.grpHem.Controls.Add(Me.optHem3)
        Me.optHem4.Location = New System.Drawing.Point(8, 130)
        Me.optHem4.Name = "optHem4"
        Me.optHem4.Properties.Caption = "Ribbing"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem4.Properties.RadioGroupIndex = 0
        Me.optHem4.Size = New System.Drawing.Size(264, 20)
        Me.grpHem.Controls.Add(Me.optHem4)
        Me.optHem5.Location = New System.Drawing.Point(8, 156)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Caption = "Casing"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem5.Properties.RadioGroupIndex = 0
        Me.optHem5.Size = New System.Drawing.Size(264, 20)
        Me.grpHem.Controls.Add(Me.optHem5)
        Me.grpHem.Name = "grpHem"
        Me.grpHem.Size = New System.Drawing.Size(284, 188)
        Me.grpHem.Text = "Hem"
        Me.flpDetails.Controls.Add(Me.grpHem)
        Me.tabShaping.Name = "tabShaping"
        Me.tabShaping.Text = "Shaping"
        Me.flpShaping.AutoScroll = True
        Me.flpShaping.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpShaping.Name = "flpShaping"
        Me.lblBNeckUpDown.Location = New System.Drawing.Point(8, 29)
        Me.lblBNeckUpDown.Name = "lblBNeckUpDown"
        Me.lblBNeckUpDown.Text = "Back Neck Up Down"
        Me.grpShapeBNeck.Controls.Add(Me.lblBNeckUpDown)
        Me.seBNeckUpDown.Location = New System.Drawing.Point(160, 26)
        Me.seBNeckUpDown.Name = "seBNeckUpDown"
        Me.seBNeckUpDown.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeBNeck.Controls.Add(Me.seBNeckUpDown)
        Me.lblBNeckLeftRight.Location = New System.Drawing.Point(8, 55)
        Me.lblBNeckLeftRight.Name = "lblBNeckLeftRight"
        Me.lblBNeckLeftRight.Text = "Back Neck Left Right"
        Me.grpShapeBNeck.Controls.Add(Me.lblBNeckLeftRight)
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(160, 52)
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckLeftRight.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeBNeck.Controls.Add(Me.seBNeckLeftRight)
        Me.btnBNeckReset.Location = New System.Drawing.Point(160, 78)
        Me.btnBNeckReset.Name = "btnBNeckReset"
        Me.btnBNeckReset.Size = New System.Drawing.Size(110, 22)
        Me.btnBNeckReset.Text = "Back Neck Reset"
        Me.grpShapeBNeck.Controls.Add(Me.btnBNeckReset)
        Me.grpShapeBNeck.Name = "grpShapeBNeck"
        Me.grpShapeBNeck.Size = New System.Drawing.Size(284, 110)
        Me.grpShapeBNeck.Text = "Back Neck"
        Me.flpShaping.Controls.Add(Me.grpShapeBNeck)
        Me.lblFNeckUpDown.Location = New System.Drawing.Point(8, 29)
        Me.lblFNeckUpDown.Name = "lblFNeckUpDown"
        Me.lblFNeckUpDown.Text = "Front Neck Up Down"
        Me.grpShapeFNeck.Controls.Add(Me.lblFNeckUpDown)
        Me.seFNeckUpDown.Location = New System.Drawing.Point(160, 26)
        Me.seFNeckUpDown.Name = "seFNeckUpDown"
        Me.seFNeckUpDown.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeFNeck.Controls.Add(Me.seFNeckUpDown)
        Me.lblFNeckLeftRight.Location = New System.Drawing.Point(8, 55)
        Me.lblFNeckLeftRight.Name = "lblFNeckLeftRight"
        Me.lblFNeckLeftRight.Text = "Front Neck Left Right"
        Me.grpShapeFNeck.Controls.Add(Me.lblFNeckLeftRight)
        Me.seFNeckLeftRight.Location = New System.Drawing.Point(160, 52)
        Me.seFNeckLeftRight.Name = "seFNeckLeftRight"
        Me.seFNeckLeftRight.Size = New System.Drawing.Size(110, 20)
        Me.grpShapeFNeck.Controls.Add(Me.seFNeckLeftRight)
        Me.btnFNeckReset.Location = New System.Drawing.Point(160, 78)
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.btnFNeckReset.Size = New System.Drawing.Size(110, 22)
        Me.btnFNeckReset.Text = "Front Neck Reset"
        Me.grpShapeFNeck.Controls.Add(Me.btnFNeckReset)
        Me.grpShapeFNeck.Name = "grpShapeFNeck"
        Me.grpShapeFNeck.Size = New System.Drawing.Size(284, 110)
        Me.grpShapeFNeck.Text = "Front Neck"
        Me.flpShaping.Controls.Add(Me.grpShapeFNeck)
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
        Me.btnBArmReset.Location = New System.Drawing.Point(160, 78)
        Me.btnBArmReset.Name = "btnBArmReset"
        Me.btnBArmReset.Size = New System.Drawing.Size(110, 22)
        Me.btnBArmReset.Text = "Back Arm Reset"
        Me.grpShapeBArm.Controls.Add(Me.btnBArmReset)
        Me.grpShapeBArm.Name = "grpShapeBArm"
        Me.grpShapeBArm.Size = New System.Drawing.Size(284, 110)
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
        Me.btnFArmReset.Location = New System.Drawing.Point(160, 78)
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFArmReset.Size = New System.Drawing.Size(110, 22)
        Me.btnFArmReset.Text = "Front Arm Reset"
        Me.grpShapeFArm.Controls.Add(Me.btnFArmReset)
        Me.grpShapeFArm.Name = "grpShapeFArm"
        Me.grpShapeFArm.Size = New System.Drawing.Size(284, 110)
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
        Me.btnBPantReset.Location = New System.Drawing.Point(160, 78)
        Me.btnBPantReset.Name = "btnBPantReset"
        Me.btnBPantReset.Size = New System.Drawing.Size(110, 22)
        Me.btnBPantReset.Text = "Back Pant Reset"
        Me.grpShapeBPant.Controls.Add(Me.btnBPantReset)
        Me.grpShapeBPant.Name = "grpShapeBPant"
        Me.grpShapeBPant.Size = New System.Drawing.Size(284, 110)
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
        Me.btnFPantReset.Location = New System.Drawing.Point(160, 78)
        Me.btnFPantReset.Name = "btnFPantReset"
        Me.btnFPantReset.Size = New System.Drawing.Size(110, 22)
        Me.btnFPantReset.Text = "Front Pant Reset"
        Me.grpShapeFPant.Controls.Add(Me.btnFPantReset)
        Me.grpShapeFPant.Name = "grpShapeFPant"
        Me.grpShapeFPant.Size = New System.Drawing.Size(284, 110)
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
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Text = "Summary"
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSummary.Name = "rtfSummary"
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabDimensions.Name = "tabDimensions"
        Me.tabDimensions.Text = "Dimensions"
        Me.rtfDimensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDimensions.Name = "rtfDimensions"
        Me.tabDimensions.Controls.Add(Me.rtfDimensions)
        Me.tabDefaults.Name = "tabDefaults"
        Me.tabDefaults.Text = "Defaults"
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.tabDefaults.Controls.Add(Me.rtfDefaults)
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabBody, Me.tabDarts, Me.tabNeckline, Me.tabSleeves, Me.tabPockets, Me.tabPants, Me.tabDetails, Me.tabShaping, Me.tabSummary, Me.tabDimensions, Me.tabDefaults})
        Me.tabAll.SelectedTabPage = Me.tabStyle
        '
        'frmJumpsuits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmJumpsuits"
        Me.Text = "Jumpsuits"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFTorsoDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBTorsoDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckline2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBNeck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShawlNotchType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNotchType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpRollType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLapelShape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLapel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSleeves1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSleeves2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUnderarmSeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSleeveHemShape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLPocket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLeotardLegCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLegCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpWaistFit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDetails1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDetails2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpClosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBClosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpYokeStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpYokeSeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPlacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHemShape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShapeBNeck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShapeFNeck, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGuideSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCalc As DevExpress.XtraBars.BarEditItem
    Friend WithEvents tbFullScreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomWin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDecimal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkSort As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbSloper As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabStyle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlSketch As System.Windows.Forms.Panel
    Friend WithEvents flpStyles As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblMainStyles As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFNeckStyles As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveStyles As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveCuffs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCollarStyles As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabBody As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpBody As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpBody1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblStretch As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSideArmPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblArmhole As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipShape As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChestEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWaistEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpBody2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSeams As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpPStyle As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabDarts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpDarts As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpDarts1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblShoulderDartPos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBShoulderDartLen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFUDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBUDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTorsoDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBTorsoDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDartWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpFDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpFTorsoDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBTorsoDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpFWaistDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBWaistDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabNeckline As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpNeckline As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpNeckline1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFNeckDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBNeckDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNeckPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNeckWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNeckSplit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCollar As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCollarBandWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCollarBandHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCollarPoints As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCollarSpread As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNotchWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNotchDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpNeckline2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblNotchPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLapelAngle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLapelWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPeakDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNotchAngle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFacings As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpBNeck As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpCollarLine As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpShawlNotchType As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpNotchType As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpRollType As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpLapelShape As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpLapel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabSleeves As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpSleeves As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpSleeves1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCuffWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveHemCir As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveCuffWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveCuffLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveCapHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveHemWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveFlare As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveElbowCir As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleeveElbowDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSleevePleatWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpSleeves2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCapEaseCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpUnderarmSeam As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpSleeveHemShape As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpSlvLength As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabPockets As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpPockets As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpPockets1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLPocketHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktBag As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpPockets2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPktWidth1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpPockets3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPktWidth7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpLPocket As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabPants As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpPants As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpPants1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFlare As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCrotchWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblKneeDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblKneeWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantHemMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCrotchEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpPantCut As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpLeotardLegCut As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpLegCut As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpWaistFit As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpPantLength As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpDetails As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpDetails1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPleatWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblZipperType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFlounceWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblButton As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCasingWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFYokeDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBYokeDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHemCir As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpDetails2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpClosure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBClosure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpYokeStyle As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpYokeSeam As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpPlacket As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpHemShape As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpHem As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabShaping As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpShaping As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpShapeBNeck As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblBNeckUpDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBNeckLeftRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpShapeFNeck As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFNeckUpDown As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFNeckLeftRight As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDimensions As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabDefaults As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lstMainStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstFNeckStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstSleeveStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstSleeveCuffs As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents lstCollarStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents optPantCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbZipperType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkBKickPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCuffWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlounceWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCfBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCbBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbFNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckSplit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbButton As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCasingWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBShoulderDartLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFTorsoDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBTorsoDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideArmPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbArmhole As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipShape As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLPocketHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktOpen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktBag As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCuffWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCuffLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveCapHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveHemWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleeveElbowDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSleevePleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollarBandWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollarBandHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollarPoints As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCollarSpread As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNotchWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNotchDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNotchPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLapelAngle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLapelWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPeakDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNotchAngle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBCrotchExt As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFacings As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optLeotardLegCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLeotardLegCut4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBNeck5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBClosure4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFYoke As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBYoke As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeStyle4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYokeSeam5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCollarBand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCollarLine1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCollarLine2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optShawlNotchType1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optShawlNotchType2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optShawlNotchType3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optNotchType1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optNotchType2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRollType1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRollType2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRollType3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRollType4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapelShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapelShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapel1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapel2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLapel3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdCapReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCapDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCapUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optUnderarmSeam1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnderarmSeam4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSleeveHemShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSlvLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPlacket0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPlacket1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPlacket2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSleeveGusset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDetachable As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShoulderPlacket As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLPocket10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFTorsoDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBTorsoDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHem5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantLength5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblCapEase As FocusedTextBox.FocusedTextBox
    Friend WithEvents chkPantGusset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbPocket1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents seBNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnFNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents seBPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnFPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBPantReset As DevExpress.XtraEditors.SimpleButton

End Class
