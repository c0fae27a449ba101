<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPants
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
        Me.tabBody = New DevExpress.XtraTab.XtraTabPage()
        Me.flpBody = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpBody1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblStretch = New DevExpress.XtraEditors.LabelControl()
        Me.lblLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipShape = New DevExpress.XtraEditors.LabelControl()
        Me.lblSsMove = New DevExpress.XtraEditors.LabelControl()
        Me.lblCfDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblCbDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblSsDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblLowWaist = New DevExpress.XtraEditors.LabelControl()
        Me.lblWaistband = New DevExpress.XtraEditors.LabelControl()
        Me.grpBody2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPanelWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblWaistEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblSeams = New DevExpress.XtraEditors.LabelControl()
        Me.grpBikiniStyle = New DevExpress.XtraEditors.GroupControl()
        Me.grpWaist = New DevExpress.XtraEditors.GroupControl()
        Me.tabDarts = New DevExpress.XtraTab.XtraTabPage()
        Me.flpDarts = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpDarts1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblFDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblBDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.grpLDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpFWaistDarts = New DevExpress.XtraEditors.GroupControl()
        Me.grpBWaistDarts = New DevExpress.XtraEditors.GroupControl()
        Me.tabNeckline = New DevExpress.XtraTab.XtraTabPage()
        Me.flpNeckline = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpNeckline1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFacings = New DevExpress.XtraEditors.LabelControl()
        Me.tabSleeves = New DevExpress.XtraTab.XtraTabPage()
        Me.flpSleeves = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpSleeves1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblCuffWidth = New DevExpress.XtraEditors.LabelControl()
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
        Me.lblCrotchWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblFlare = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantHemMove = New DevExpress.XtraEditors.LabelControl()
        Me.lblFCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblBCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblKneeWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblKneeDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblCrotchEase = New DevExpress.XtraEditors.LabelControl()
        Me.grpPantCut = New DevExpress.XtraEditors.GroupControl()
        Me.grpLegCut = New DevExpress.XtraEditors.GroupControl()
        Me.grpWaistFit = New DevExpress.XtraEditors.GroupControl()
        Me.grpPantLength = New DevExpress.XtraEditors.GroupControl()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.flpDetails = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpDetails1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblZipperType = New DevExpress.XtraEditors.LabelControl()
        Me.lblPleatWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblLYokeDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblHemCir = New DevExpress.XtraEditors.LabelControl()
        Me.lblFlounceWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblHem = New DevExpress.XtraEditors.LabelControl()
        Me.grpClosure = New DevExpress.XtraEditors.GroupControl()
        Me.grpHem = New DevExpress.XtraEditors.GroupControl()
        Me.tabShaping = New DevExpress.XtraTab.XtraTabPage()
        Me.flpShaping = New System.Windows.Forms.FlowLayoutPanel()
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
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDimensions = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDefaults = New DevExpress.XtraRichEdit.RichEditControl()
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbZipperType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPleatWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLYokeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLPocketHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktOpen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktBag = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkWildCut = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPantGusset = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBeltLoops = New DevExpress.XtraEditors.CheckEdit()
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
        Me.cmbWaistband = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHemCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPanelWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFlounceWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFacings = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHem = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optPantCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optPantCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBikiniStyle1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBikiniStyle2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBikiniStyle3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLegCut5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaist10 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure6 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure7 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure8 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure9 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure11 = New DevExpress.XtraEditors.CheckEdit()
        Me.optClosure13 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLDarts2 = New DevExpress.XtraEditors.CheckEdit()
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
        Me.optFWaistDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optWaistFit3 = New DevExpress.XtraEditors.CheckEdit()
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
        Me.seBPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seBPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.btnFPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBPantReset = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBody2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBikiniStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpWaist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSleeves1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLPocket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLegCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpWaistFit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDetails1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHem, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblLength.Location = New System.Drawing.Point(8, 55)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Text = "Length"
        Me.grpBody1.Controls.Add(Me.lblLength)
        Me.cmbLength.Location = New System.Drawing.Point(160, 52)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Size = New System.Drawing.Size(110, 20)
        Me.grpBody1.Controls.Add(Me.cmbLength)
        Me.lblHipDepth.Location = New System.Drawing.Point(8, 81)
        Me.lblHipDepth.Name = "lblHipDepth"
        Me.lblHipDepth.Text = "Hip Depth"
        Me.grpBody1.Controls.Add(Me.lblHipDepth)
        Me.cmbHipDepth.Location = New System.Drawing.Point(160, 78)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipDepth.Tag = "cmbHipDepth"
        Me.grpBody1.Controls.Add(Me.cmbHipDepth)
        Me.lblHipShape.Location = New System.Drawing.Point(8, 107)
        Me.lblHipShape.Name = "lblHipShape"
        Me.lblHipShape.Text = "Hip Shape"
        Me.grpBody1.Controls.Add(Me.lblHipShape)
        Me.cmbHipShape.Location = New System.Drawing.Point(160, 104)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipShape.Tag = "cmbHipShape"
        Me.grpBody1.Controls.Add(Me.cmbHipShape)
        Me.chkWildCut.Location = New System.Drawing.Point(8, 130)
        Me.chkWildCut.Name = "chkWildCut"
        Me.chkWildCut.Properties.Caption = "Wild Cut"
        Me.chkWildCut.Size = New System.Drawing.Size(264, 20)
        Me.grpBody1.Controls.Add(Me.chkWildCut)
        Me.chkBeltLoops.Location = New System.Drawing.Point(8, 156)
        Me.chkBeltLoops.Name = "chkBeltLoops"
        Me.chkBeltLoops.Properties.Caption = "Belt Loops"
        Me.chkBeltLoops.Size = New System.Drawing.Size(264, 20)
        Me.grpBody1.Controls.Add(Me.chkBeltLoops)
        Me.lblSsMove.Location = New System.Drawing.Point(8, 185)
        Me.lblSsMove.Name = "lblSsMove"
        Me.lblSsMove.Text = "Side Seam Move"
        Me.grpBody1.Controls.Add(Me.lblSsMove)
        Me.cmbSsMove.Location = New System.Drawing.Point(160, 182)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Size = New System.Drawing.Size(110, 20)
        Me.cmbSsMove.Tag = "cmbSsMove"
        Me.grpBody1.Controls.Add(Me.cmbSsMove)
        Me.lblCfDrop.Location = New System.Drawing.Point(8, 211)
        Me.lblCfDrop.Name = "lblCfDrop"
        Me.lblCfDrop.Text = "Center Front Drop"
        Me.grpBody1.Controls.Add(Me.lblCfDrop)
        Me.cmbCfDrop.Location = New System.Drawing.Point(160, 208)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbCfDrop.Tag = "cmbCfDrop"
        Me.grpBody1.Controls.Add(Me.cmbCfDrop)
        Me.lblCbDrop.Location = New System.Drawing.Point(8, 237)
        Me.lblCbDrop.Name = "lblCbDrop"
        Me.lblCbDrop.Text = "Center Back Drop"
        Me.grpBody1.Controls.Add(Me.lblCbDrop)
        Me.cmbCbDrop.Location = New System.Drawing.Point(160, 234)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbCbDrop.Tag = "cmbCbDrop"
        Me.grpBody1.Controls.Add(Me.cmbCbDrop)
        Me.lblSsDrop.Location = New System.Drawing.Point(8, 263)
        Me.lblSsDrop.Name = "lblSsDrop"
        Me.lblSsDrop.Text = "Side Seam Drop"
        Me.grpBody1.Controls.Add(Me.lblSsDrop)
        Me.cmbSsDrop.Location = New System.Drawing.Point(160, 260)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbSsDrop.Tag = "cmbSsDrop"
        Me.grpBody1.Controls.Add(Me.cmbSsDrop)
        Me.lblLowWaist.Location = New System.Drawing.Point(8, 289)
        Me.lblLowWaist.Name = "lblLowWaist"
        Me.lblLowWaist.Text = "Low Waist"
        Me.grpBody1.Controls.Add(Me.lblLowWaist)
        Me.cmbLowWaist.Location = New System.Drawing.Point(160, 286)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Size = New System.Drawing.Size(110, 20)
        Me.cmbLowWaist.Tag = "cmbLowWaist"
        Me.grpBody1.Controls.Add(Me.cmbLowWaist)
        Me.lblWaistband.Location = New System.Drawing.Point(8, 315)
        Me.lblWaistband.Name = "lblWaistband"
        Me.lblWaistband.Text = "Waistband"
        Me.grpBody1.Controls.Add(Me.lblWaistband)
        Me.cmbWaistband.Location = New System.Drawing.Point(160, 312)
        Me.cmbWaistband.Name = "cmbWaistband"
        Me.cmbWaistband.Size = New System.Drawing.Size(110, 20)
        Me.cmbWaistband.Tag = "cmbWaistband"
        Me.grpBody1.Controls.Add(Me.cmbWaistband)
        Me.grpBody1.Name = "grpBody1"
        Me.grpBody1.Size = New System.Drawing.Size(284, 344)
        Me.grpBody1.Text = "Body 1"
        Me.flpBody.Controls.Add(Me.grpBody1)
        Me.lblPanelWidth.Location = New System.Drawing.Point(8, 29)
        Me.lblPanelWidth.Name = "lblPanelWidth"
        Me.lblPanelWidth.Text = "Panel Width"
        Me.grpBody2.Controls.Add(Me.lblPanelWidth)
        Me.cmbPanelWidth.Location = New System.Drawing.Point(160, 26)
        Me.cmbPanelWidth.Name = "cmbPanelWidth"
        Me.cmbPanelWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbPanelWidth.Tag = "cmbPanelWidth"
        Me.grpBody2.Controls.Add(Me.cmbPanelWidth)
        Me.lblWaistEase.Location = New System.Drawing.Point(8, 55)
        Me.lblWaistEase.Name = "lblWaistEase"
        Me.lblWaistEase.Text = "Waist Ease"
        Me.grpBody2.Controls.Add(Me.lblWaistEase)
        Me.cmbWaistEase.Location = New System.Drawing.Point(160, 52)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbWaistEase.Tag = "cmbWaistEase"
        Me.grpBody2.Controls.Add(Me.cmbWaistEase)
        Me.lblHipEase.Location = New System.Drawing.Point(8, 81)
        Me.lblHipEase.Name = "lblHipEase"
        Me.lblHipEase.Text = "Hip Ease"
        Me.grpBody2.Controls.Add(Me.lblHipEase)
        Me.cmbHipEase.Location = New System.Drawing.Point(160, 78)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipEase.Tag = "cmbHipEase"
        Me.grpBody2.Controls.Add(Me.cmbHipEase)
        Me.lblSeams.Location = New System.Drawing.Point(8, 107)
        Me.lblSeams.Name = "lblSeams"
        Me.lblSeams.Text = "Seams"
        Me.grpBody2.Controls.Add(Me.lblSeams)
        Me.cmbSeams.Location = New System.Drawing.Point(160, 104)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Size = New System.Drawing.Size(110, 20)
        Me.cmbSeams.Tag = "cmbSeams"
        Me.grpBody2.Controls.Add(Me.cmbSeams)
        Me.grpBody2.Name = "grpBody2"
        Me.grpBody2.Size = New System.Drawing.Size(284, 136)
        Me.grpBody2.Text = "Body 2"
        Me.flpBody.Controls.Add(Me.grpBody2)
        Me.optBikiniStyle1.Location = New System.Drawing.Point(8, 26)
        Me.optBikiniStyle1.Name = "optBikiniStyle1"
        Me.optBikiniStyle1.Properties.Caption = "Low Cut"
        Me.optBikiniStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBikiniStyle1.Properties.RadioGroupIndex = 0
        Me.optBikiniStyle1.Size = New System.Drawing.Size(264, 20)
        Me.grpBikiniStyle.Controls.Add(Me.optBikiniStyle1)
        Me.optBikiniStyle2.Location = New System.Drawing.Point(8, 52)
        Me.optBikiniStyle2.Name = "optBikiniStyle2"
        Me.optBikiniStyle2.Properties.Caption = "Regular"
        Me.optBikiniStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBikiniStyle2.Properties.RadioGroupIndex = 0
        Me.optBikiniStyle2.Size = New System.Drawing.Size(264, 20)
        Me.grpBikiniStyle.Controls.Add(Me.optBikiniStyle2)
        Me.optBikiniStyle3.Location = New System.Drawing.Point(8, 78)
        Me.optBikiniStyle3.Name = "optBikiniStyle3"
        Me.optBikiniStyle3.Properties.Caption = "High Cut"
        Me.optBikiniStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBikiniStyle3.Properties.RadioGroupIndex = 0
        Me.optBikiniStyle3.Size = New System.Drawing.Size(264, 20)
        Me.grpBikiniStyle.Controls.Add(Me.optBikiniStyle3)
        Me.grpBikiniStyle.Name = "grpBikiniStyle"
        Me.grpBikiniStyle.Size = New System.Drawing.Size(284, 110)
        Me.grpBikiniStyle.Text = "Bikini Style"
        Me.flpBody.Controls.Add(Me.grpBikiniStyle)
        Me.optWaist1.Location = New System.Drawing.Point(8, 26)
        Me.optWaist1.Name = "optWaist1"
        Me.optWaist1.Properties.Caption = "Waistband"
        Me.optWaist1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist1.Properties.RadioGroupIndex = 0
        Me.optWaist1.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist1)
        Me.optWaist2.Location = New System.Drawing.Point(8, 52)
        Me.optWaist2.Name = "optWaist2"
        Me.optWaist2.Properties.Caption = "Facing"
        Me.optWaist2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist2.Properties.RadioGroupIndex = 0
        Me.optWaist2.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist2)
        Me.optWaist3.Location = New System.Drawing.Point(8, 78)
        Me.optWaist3.Name = "optWaist3"
        Me.optWaist3.Properties.Caption = "Casing"
        Me.optWaist3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist3.Properties.RadioGroupIndex = 0
        Me.optWaist3.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist3)
        Me.optWaist4.Location = New System.Drawing.Point(8, 104)
        Me.optWaist4.Name = "optWaist4"
        Me.optWaist4.Properties.Caption = "Elastic Back"
        Me.optWaist4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist4.Properties.RadioGroupIndex = 0
        Me.optWaist4.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist4)
        Me.optWaist5.Location = New System.Drawing.Point(8, 130)
        Me.optWaist5.Name = "optWaist5"
        Me.optWaist5.Properties.Caption = "Elastic Front"
        Me.optWaist5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist5.Properties.RadioGroupIndex = 0
        Me.optWaist5.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist5)
        Me.optWaist6.Location = New System.Drawing.Point(8, 156)
        Me.optWaist6.Name = "optWaist6"
        Me.optWaist6.Properties.Caption = "Contoured"
        Me.optWaist6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist6.Properties.RadioGroupIndex = 0
        Me.optWaist6.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist6)
        Me.optWaist7.Location = New System.Drawing.Point(8, 182)
        Me.optWaist7.Name = "optWaist7"
        Me.optWaist7.Properties.Caption = "Drawstring"
        Me.optWaist7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist7.Properties.RadioGroupIndex = 0
        Me.optWaist7.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist7)
        Me.optWaist8.Location = New System.Drawing.Point(8, 208)
        Me.optWaist8.Name = "optWaist8"
        Me.optWaist8.Properties.Caption = "Ribbing"
        Me.optWaist8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist8.Properties.RadioGroupIndex = 0
        Me.optWaist8.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist8)
        Me.optWaist9.Location = New System.Drawing.Point(8, 234)
        Me.optWaist9.Name = "optWaist9"
        Me.optWaist9.Properties.Caption = "Buckle"
        Me.optWaist9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist9.Properties.RadioGroupIndex = 0
        Me.optWaist9.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist9)
        Me.optWaist10.Location = New System.Drawing.Point(8, 260)
        Me.optWaist10.Name = "optWaist10"
        Me.optWaist10.Properties.Caption = "Suspenders"
        Me.optWaist10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist10.Properties.RadioGroupIndex = 0
        Me.optWaist10.Size = New System.Drawing.Size(264, 20)
        Me.grpWaist.Controls.Add(Me.optWaist10)
        Me.grpWaist.Name = "grpWaist"
        Me.grpWaist.Size = New System.Drawing.Size(284, 292)
        Me.grpWaist.Text = "Waist"
        Me.flpBody.Controls.Add(Me.grpWaist)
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
        Me.lblFDartPosition.Location = New System.Drawing.Point(8, 81)
        Me.lblFDartPosition.Name = "lblFDartPosition"
        Me.lblFDartPosition.Text = "Front Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblFDartPosition)
        Me.cmbFDartPosition.Location = New System.Drawing.Point(160, 78)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbFDartPosition.Tag = "cmbFDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbFDartPosition)
        Me.lblBDartPosition.Location = New System.Drawing.Point(8, 107)
        Me.lblBDartPosition.Name = "lblBDartPosition"
        Me.lblBDartPosition.Text = "Back Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblBDartPosition)
        Me.cmbBDartPosition.Location = New System.Drawing.Point(160, 104)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbBDartPosition.Tag = "cmbBDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbBDartPosition)
        Me.grpDarts1.Name = "grpDarts1"
        Me.grpDarts1.Size = New System.Drawing.Size(284, 136)
        Me.grpDarts1.Text = "Darts"
        Me.flpDarts.Controls.Add(Me.grpDarts1)
        Me.optLDarts1.Location = New System.Drawing.Point(8, 26)
        Me.optLDarts1.Name = "optLDarts1"
        Me.optLDarts1.Properties.Caption = "Darts"
        Me.optLDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLDarts1.Properties.RadioGroupIndex = 0
        Me.optLDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpLDarts.Controls.Add(Me.optLDarts1)
        Me.optLDarts2.Location = New System.Drawing.Point(8, 52)
        Me.optLDarts2.Name = "optLDarts2"
        Me.optLDarts2.Properties.Caption = "Pleats"
        Me.optLDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLDarts2.Properties.RadioGroupIndex = 0
        Me.optLDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpLDarts.Controls.Add(Me.optLDarts2)
        Me.grpLDarts.Name = "grpLDarts"
        Me.grpLDarts.Size = New System.Drawing.Size(284, 84)
        Me.grpLDarts.Text = "Lower Darts"
        Me.flpDarts.Controls.Add(Me.grpLDarts)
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
        Me.optBWaistDarts0.Location = New System.Drawing.Point(8, 26)
        Me.optBWaistDarts0.Name = "optBWaistDarts0"
        Me.optBWaistDarts0.Properties.Caption = "None"
        Me.optBWaistDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts0.Properties.RadioGroupIndex = 0
        Me.optBWaistDarts0.Size = New System.Drawing.Size(264, 20)
        Me.grpBWaistDarts.Controls.Add(Me.optBWaistDarts0)
        Me.optBWaistDarts1.Location = New System.Drawing.Point(8, 52)
        Me.optBWaistDarts1.Name = "optBWaistDarts1"
        Me.optBWaistDarts1.Properties.Caption = "One"
        Me.optBWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts1.Properties.RadioGroupIndex = 0
        Me.optBWaistDarts1.Size = New System.Drawing.Size(264, 20)
        Me.grpBWaistDarts.Controls.Add(Me.optBWaistDarts1)
        Me.optBWaistDarts2.Location = New System.Drawing.Point(8, 78)
        Me.optBWaistDarts2.Name = "optBWaistDarts2"
        Me.optBWaistDarts2.Properties.Caption = "Two"
        Me.optBWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts2.Properties.RadioGroupIndex = 0
        Me.optBWaistDarts2.Size = New System.Drawing.Size(264, 20)
        Me.grpBWaistDarts.Controls.Add(Me.optBWaistDarts2)
        Me.optBWaistDarts3.Location = New System.Drawing.Point(8, 104)
        Me.optBWaistDarts3.Name = "optBWaistDarts3"
        Me.optBWaistDarts3.Properties.Caption = "Three"
        Me.optBWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts3.Properties.RadioGroupIndex = 0
        Me.optBWaistDarts3.Size = New System.Drawing.Size(264, 20)
        Me.grpBWaistDarts.Controls.Add(Me.optBWaistDarts3)
        Me.grpBWaistDarts.Name = "grpBWaistDarts"
        Me.grpBWaistDarts.Size = New System.Drawing.Size(284, 136)
        Me.grpBWaistDarts.Text = "Back Waist Darts"
        Me.flpDarts.Controls.Add(Me.grpBWaistDarts)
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
        Me.grpNeckline1.Name = "grpNeckline1"
        Me.grpNeckline1.Size = New System.Drawing.Size(284, 58)
        Me.grpNeckline1.Text = "Neckline and Collar"
        Me.flpNeckline.Controls.Add(Me.grpNeckline1)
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
        Me.grpSleeves1.Name = "grpSleeves1"
        Me.grpSleeves1.Size = New System.Drawing.Size(284, 58)
        Me.grpSleeves1.Text = "Sleeves"
        Me.flpSleeves.Controls.Add(Me.grpSleeves1)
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
        Me.lblCrotchWidth.Location = New System.Drawing.Point(8, 29)
        Me.lblCrotchWidth.Name = "lblCrotchWidth"
        Me.lblCrotchWidth.Text = "Crotch Width"
        Me.grpPants1.Controls.Add(Me.lblCrotchWidth)
        Me.cmbCrotchWidth.Location = New System.Drawing.Point(160, 26)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbCrotchWidth.Tag = "cmbCrotchWidth"
        Me.grpPants1.Controls.Add(Me.cmbCrotchWidth)
        Me.lblFlare.Location = New System.Drawing.Point(8, 55)
        Me.lblFlare.Name = "lblFlare"
        Me.lblFlare.Text = "Flare"
        Me.grpPants1.Controls.Add(Me.lblFlare)
        Me.cmbFlare.Location = New System.Drawing.Point(160, 52)
        Me.cmbFlare.Name = "cmbFlare"
        Me.cmbFlare.Size = New System.Drawing.Size(110, 20)
        Me.cmbFlare.Tag = "cmbFlare"
        Me.grpPants1.Controls.Add(Me.cmbFlare)
        Me.chkPantGusset.Location = New System.Drawing.Point(8, 78)
        Me.chkPantGusset.Name = "chkPantGusset"
        Me.chkPantGusset.Properties.Caption = "Pant Gusset"
        Me.chkPantGusset.Size = New System.Drawing.Size(264, 20)
        Me.grpPants1.Controls.Add(Me.chkPantGusset)
        Me.lblPantHemMove.Location = New System.Drawing.Point(8, 107)
        Me.lblPantHemMove.Name = "lblPantHemMove"
        Me.lblPantHemMove.Text = "Pant Hem Move"
        Me.grpPants1.Controls.Add(Me.lblPantHemMove)
        Me.cmbPantHemMove.Location = New System.Drawing.Point(160, 104)
        Me.cmbPantHemMove.Name = "cmbPantHemMove"
        Me.cmbPantHemMove.Size = New System.Drawing.Size(110, 20)
        Me.cmbPantHemMove.Tag = "cmbPantHemMove"
        Me.grpPants1.Controls.Add(Me.cmbPantHemMove)
        Me.lblFCrotchExt.Location = New System.Drawing.Point(8, 133)
        Me.lblFCrotchExt.Name = "lblFCrotchExt"
        Me.lblFCrotchExt.Text = "Front Crotch Extension"
        Me.grpPants1.Controls.Add(Me.lblFCrotchExt)
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(160, 130)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbFCrotchExt.Tag = "cmbFCrotchExt"
        Me.grpPants1.Controls.Add(Me.cmbFCrotchExt)
        Me.lblBCrotchExt.Location = New System.Drawing.Point(8, 159)
        Me.lblBCrotchExt.Name = "lblBCrotchExt"
        Me.lblBCrotchExt.Text = "Back Crotch Extension"
        Me.grpPants1.Controls.Add(Me.lblBCrotchExt)
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(160, 156)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbBCrotchExt.Tag = "cmbBCrotchExt"
        Me.grpPants1.Controls.Add(Me.cmbBCrotchExt)
        Me.lblKneeWidth.Location = New System.Drawing.Point(8, 185)
        Me.lblKneeWidth.Name = "lblKneeWidth"
        Me.lblKneeWidth.Text = "Knee Width"
        Me.grpPants1.Controls.Add(Me.lblKneeWidth)
        Me.cmbKneeWidth.Location = New System.Drawing.Point(160, 182)
        Me.cmbKneeWidth.Name = "cmbKneeWidth"
        Me.cmbKneeWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbKneeWidth.Tag = "cmbKneeWidth"
        Me.grpPants1.Controls.Add(Me.cmbKneeWidth)
        Me.lblKneeDepth.Location = New System.Drawing.Point(8, 211)
        Me.lblKneeDepth.Name = "lblKneeDepth"
        Me.lblKneeDepth.Text = "Knee Depth"
        Me.grpPants1.Controls.Add(Me.lblKneeDepth)
        Me.cmbKneeDepth.Location = New System.Drawing.Point(160, 208)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbKneeDepth.Tag = "cmbKneeDepth"
        Me.grpPants1.Controls.Add(Me.cmbKneeDepth)
        Me.lblCrotchEase.Location = New System.Drawing.Point(8, 237)
        Me.lblCrotchEase.Name = "lblCrotchEase"
        Me.lblCrotchEase.Text = "Crotch Ease"
        Me.grpPants1.Controls.Add(Me.lblCrotchEase)
        Me.cmbCrotchEase.Location = New System.Drawing.Point(160, 234)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbCrotchEase.Tag = "cmbCrotchEase"
        Me.grpPants1.Controls.Add(Me.cmbCrotchEase)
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
        Me.lblZipperType.Location = New System.Drawing.Point(8, 29)
        Me.lblZipperType.Name = "lblZipperType"
        Me.lblZipperType.Text = "Zipper Type"
        Me.grpDetails1.Controls.Add(Me.lblZipperType)
        Me.cmbZipperType.Location = New System.Drawing.Point(160, 26)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Size = New System.Drawing.Size(110, 20)
        Me.grpDetails1.Controls.Add(Me.cmbZipperType)
        Me.lblPleatWidth.Location = New System.Drawing.Point(8, 55)
        Me.lblPleatWidth.Name = "lblPleatWidth"
        Me.lblPleatWidth.Text = "Pleat Width"
        Me.grpDetails1.Controls.Add(Me.lblPleatWidth)
        Me.cmbPleatWidth.Location = New System.Drawing.Point(160, 52)
        Me.cmbPleatWidth.Name = "cmbPleatWidth"
        Me.cmbPleatWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbPleatWidth.Tag = "cmbPleatWidth"
        Me.grpDetails1.Controls.Add(Me.cmbPleatWidth)
        Me.lblLYokeDepth.Location = New System.Drawing.Point(8, 81)
        Me.lblLYokeDepth.Name = "lblLYokeDepth"
        Me.lblLYokeDepth.Text = "Lower Yoke Depth"
        Me.grpDetails1.Controls.Add(Me.lblLYokeDepth)
        Me.cmbLYokeDepth.Location = New System.Drawing.Point(160, 78)
        Me.cmbLYokeDepth.Name = "cmbLYokeDepth"
        Me.cmbLYokeDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbLYokeDepth.Tag = "cmbLYokeDepth"
        Me.grpDetails1.Controls.Add(Me.cmbLYokeDepth)
        Me.lblHemCir.Location = New System.Drawing.Point(8, 107)
        Me.lblHemCir.Name = "lblHemCir"
        Me.lblHemCir.Text = "Hem Circ."
        Me.grpDetails1.Controls.Add(Me.lblHemCir)
        Me.cmbHemCir.Location = New System.Drawing.Point(160, 104)
        Me.cmbHemCir.Name = "cmbHemCir"
        Me.cmbHemCir.Size = New System.Drawing.Size(110, 20)
        Me.cmbHemCir.Tag = "cmbHemCir"
        Me.grpDetails1.Controls.Add(Me.cmbHemCir)
        Me.lblFlounceWidth.Location = New System.Drawing.Point(8, 133)
        Me.lblFlounceWidth.Name = "lblFlounceWidth"
        Me.lblFlounceWidth.Text = "Flounce Width"
        Me.grpDetails1.Controls.Add(Me.lblFlounceWidth)
        Me.cmbFlounceWidth.Location = New System.Drawing.Point(160, 130)
        Me.cmbFlounceWidth.Name = "cmbFlounceWidth"
        Me.cmbFlounceWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbFlounceWidth.Tag = "cmbRuffleWidth"
        Me.grpDetails1.Controls.Add(Me.cmbFlounceWidth)
        Me.lblHem.Location = New System.Drawing.Point(8, 159)
        Me.lblHem.Name = "lblHem"
        Me.lblHem.Text = "Hem"
        Me.grpDetails1.Controls.Add(Me.lblHem)
        Me.cmbHem.Location = New System.Drawing.Point(160, 156)
        Me.cmbHem.Name = "cmbHem"
        Me.cmbHem.Size = New System.Drawing.Size(110, 20)
        Me.cmbHem.Tag = "cmbHemWidth"
        Me.grpDetails1.Controls.Add(Me.cmbHem)
        Me.grpDetails1.Name = "grpDetails1"
        Me.grpDetails1.Size = New System.Drawing.Size(284, 188)
        Me.grpDetails1.Text = "Closures and Details"
        Me.flpDetails.Controls.Add(Me.grpDetails1)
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
        Me.optClosure6.Location = New System.Drawing.Point(8, 182)
        Me.optClosure6.Name = "optClosure6"
        Me.optClosure6.Properties.Caption = "Back Zipper"
        Me.optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure6.Properties.RadioGroupIndex = 0
        Me.optClosure6.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure6)
        Me.optClosure7.Location = New System.Drawing.Point(8, 208)
        Me.optClosure7.Name = "optClosure7"
        Me.optClosure7.Properties.Caption = "Side Zipper"
        Me.optClosure7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure7.Properties.RadioGroupIndex = 0
        Me.optClosure7.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure7)
        Me.optClosure8.Location = New System.Drawing.Point(8, 234)
        Me.optClosure8.Name = "optClosure8"
        Me.optClosure8.Properties.Caption = "Zipper Fly"
        Me.optClosure8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure8.Properties.RadioGroupIndex = 0
        Me.optClosure8.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure8)
        Me.optClosure9.Location = New System.Drawing.Point(8, 260)
        Me.optClosure9.Name = "optClosure9"
        Me.optClosure9.Properties.Caption = "Button Fly"
        Me.optClosure9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure9.Properties.RadioGroupIndex = 0
        Me.optClosure9.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure9)
        Me.optClosure11.Location = New System.Drawing.Point(8, 286)
        Me.optClosure11.Name = "optClosure11"
        Me.optClosure11.Properties.Caption = "Side Button"
        Me.optClosure11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure11.Properties.RadioGroupIndex = 0
        Me.optClosure11.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure11)
        Me.optClosure13.Location = New System.Drawing.Point(8, 312)
        Me.optClosure13.Name = "optClosure13"
        Me.optClosure13.Properties.Caption = "Side Gusset"
        Me.optClosure13.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure13.Properties.RadioGroupIndex = 0
        Me.optClosure13.Size = New System.Drawing.Size(264, 20)
        Me.grpClosure.Controls.Add(Me.optClosure13)
        Me.grpClosure.Name = "grpClosure"
        Me.grpClosure.Size = New System.Drawing.Size(284, 344)
        Me.grpClosure.Text = "Closure"
        Me.flpDetails.Controls.Add(Me.grpClosure)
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
        'frmPants
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmPants"
        Me.Text = "Pants"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBikiniStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpWaist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSleeves1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLPocket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLegCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpWaistFit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDetails1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpClosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHem, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents tabBody As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpBody As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpBody1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblStretch As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipShape As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSsMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCfDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCbDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSsDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLowWaist As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWaistband As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpBody2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPanelWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWaistEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSeams As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpBikiniStyle As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpWaist As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabDarts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpDarts As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpDarts1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpLDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpFWaistDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpBWaistDarts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabNeckline As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpNeckline As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpNeckline1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFacings As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabSleeves As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpSleeves As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpSleeves1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCuffWidth As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents lblCrotchWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFlare As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantHemMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblKneeWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblKneeDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCrotchEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpPantCut As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpLegCut As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpWaistFit As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpPantLength As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpDetails As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpDetails1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblZipperType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPleatWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLYokeDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHemCir As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFlounceWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpClosure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpHem As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabShaping As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpShaping As System.Windows.Forms.FlowLayoutPanel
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
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbZipperType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipShape As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLPocketHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktOpen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktBag As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkWildCut As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPantGusset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBeltLoops As DevExpress.XtraEditors.CheckEdit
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
    Friend WithEvents cmbWaistband As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKneeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPanelWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCuffWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFlounceWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFacings As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optPantCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPantCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBikiniStyle1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBikiniStyle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBikiniStyle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLegCut5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaist10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optClosure13 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLDarts2 As DevExpress.XtraEditors.CheckEdit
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
    Friend WithEvents optFWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As DevExpress.XtraEditors.CheckEdit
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
    Friend WithEvents seBPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seBPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnFPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBPantReset As DevExpress.XtraEditors.SimpleButton

End Class
