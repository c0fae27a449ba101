<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSlopers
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
        Me.lblChestEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblWaistEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblSeams = New DevExpress.XtraEditors.LabelControl()
        Me.lblStretch = New DevExpress.XtraEditors.LabelControl()
        Me.lblCfExtension = New DevExpress.XtraEditors.LabelControl()
        Me.lblTummyAdj = New DevExpress.XtraEditors.LabelControl()
        Me.lblSsMove = New DevExpress.XtraEditors.LabelControl()
        Me.lblCfDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblCbDrop = New DevExpress.XtraEditors.LabelControl()
        Me.lblSsDrop = New DevExpress.XtraEditors.LabelControl()
        Me.grpBody2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblLowWaist = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipShape = New DevExpress.XtraEditors.LabelControl()
        Me.lblHipDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblArmhole = New DevExpress.XtraEditors.LabelControl()
        Me.lblSideArmPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblShoulderPoint = New DevExpress.XtraEditors.LabelControl()
        Me.tabDarts = New DevExpress.XtraTab.XtraTabPage()
        Me.flpDarts = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpDarts1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblBDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblDartWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblBShoulderDartLen = New DevExpress.XtraEditors.LabelControl()
        Me.lblFTorsoDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblBTorsoDartPosition = New DevExpress.XtraEditors.LabelControl()
        Me.lblFUDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblFLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBUDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblBLDartLength = New DevExpress.XtraEditors.LabelControl()
        Me.grpBDarts = New DevExpress.XtraEditors.GroupControl()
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
        Me.tabPants = New DevExpress.XtraTab.XtraTabPage()
        Me.flpPants = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpPants1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblCrotchEase = New DevExpress.XtraEditors.LabelControl()
        Me.lblPantHemMove = New DevExpress.XtraEditors.LabelControl()
        Me.lblFCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblBCrotchExt = New DevExpress.XtraEditors.LabelControl()
        Me.lblCrotchWidth = New DevExpress.XtraEditors.LabelControl()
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
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDimensions = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfDefaults = New DevExpress.XtraRichEdit.RichEditControl()
        Me.cmbFNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckSplit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbChestEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkWildCut = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfExtension = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbTummyAdj = New DevExpress.XtraEditors.ComboBoxEdit()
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
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDartWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCrotchWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBShoulderDartLen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbArmhole = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSideArmPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbShoulderPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFTorsoDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBTorsoDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optBDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBDarts4 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbFUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBUDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optFWaistDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBWaistDarts3 = New DevExpress.XtraEditors.CheckEdit()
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
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tabStyle.Controls.Add(Me.CAD1)
        Me.tabStyle.Controls.Add(Me.pnlSketch)
        Me.tabStyle.Controls.Add(Me.flpStyles)
        Me.tabBody.Name = "tabBody"
        Me.tabBody.Text = "Body"
        Me.flpBody.AutoScroll = True
        Me.flpBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBody.Name = "flpBody"
        Me.lblChestEase.Location = New System.Drawing.Point(8, 29)
        Me.lblChestEase.Name = "lblChestEase"
        Me.lblChestEase.Text = "Chest Ease"
        Me.grpBody1.Controls.Add(Me.lblChestEase)
        Me.cmbChestEase.Location = New System.Drawing.Point(160, 26)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbChestEase.Tag = "cmbChestEase"
        Me.grpBody1.Controls.Add(Me.cmbChestEase)
        Me.lblWaistEase.Location = New System.Drawing.Point(8, 55)
        Me.lblWaistEase.Name = "lblWaistEase"
        Me.lblWaistEase.Text = "Waist Ease"
        Me.grpBody1.Controls.Add(Me.lblWaistEase)
        Me.cmbWaistEase.Location = New System.Drawing.Point(160, 52)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbWaistEase.Tag = "cmbWaistEase"
        Me.grpBody1.Controls.Add(Me.cmbWaistEase)
        Me.lblHipEase.Location = New System.Drawing.Point(8, 81)
        Me.lblHipEase.Name = "lblHipEase"
        Me.lblHipEase.Text = "Hip Ease"
        Me.grpBody1.Controls.Add(Me.lblHipEase)
        Me.cmbHipEase.Location = New System.Drawing.Point(160, 78)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipEase.Tag = "cmbHipEase"
        Me.grpBody1.Controls.Add(Me.cmbHipEase)
        Me.chkWildCut.Location = New System.Drawing.Point(8, 104)
        Me.chkWildCut.Name = "chkWildCut"
        Me.chkWildCut.Properties.Caption = "Wild Cut"
        Me.chkWildCut.Size = New System.Drawing.Size(264, 20)
        Me.grpBody1.Controls.Add(Me.chkWildCut)
        Me.lblSeams.Location = New System.Drawing.Point(8, 133)
        Me.lblSeams.Name = "lblSeams"
        Me.lblSeams.Text = "Seams"
        Me.grpBody1.Controls.Add(Me.lblSeams)
        Me.cmbSeams.Location = New System.Drawing.Point(160, 130)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Size = New System.Drawing.Size(110, 20)
        Me.cmbSeams.Tag = "cmbSeams"
        Me.grpBody1.Controls.Add(Me.cmbSeams)
        Me.lblStretch.Location = New System.Drawing.Point(8, 159)
        Me.lblStretch.Name = "lblStretch"
        Me.lblStretch.Text = "Stretch"
        Me.grpBody1.Controls.Add(Me.lblStretch)
        Me.cmbStretch.Location = New System.Drawing.Point(160, 156)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Size = New System.Drawing.Size(110, 20)
        Me.grpBody1.Controls.Add(Me.cmbStretch)
        Me.lblCfExtension.Location = New System.Drawing.Point(8, 185)
        Me.lblCfExtension.Name = "lblCfExtension"
        Me.lblCfExtension.Text = "Center Front Extension"
        Me.grpBody1.Controls.Add(Me.lblCfExtension)
        Me.cmbCfExtension.Location = New System.Drawing.Point(160, 182)
        Me.cmbCfExtension.Name = "cmbCfExtension"
        Me.cmbCfExtension.Size = New System.Drawing.Size(110, 20)
        Me.cmbCfExtension.Tag = "cmbCfExtension"
        Me.grpBody1.Controls.Add(Me.cmbCfExtension)
        Me.lblTummyAdj.Location = New System.Drawing.Point(8, 211)
        Me.lblTummyAdj.Name = "lblTummyAdj"
        Me.lblTummyAdj.Text = "Tummy Adj"
        Me.grpBody1.Controls.Add(Me.lblTummyAdj)
        Me.cmbTummyAdj.Location = New System.Drawing.Point(160, 208)
        Me.cmbTummyAdj.Name = "cmbTummyAdj"
        Me.cmbTummyAdj.Size = New System.Drawing.Size(110, 20)
        Me.cmbTummyAdj.Tag = "cmbTummyAdj"
        Me.grpBody1.Controls.Add(Me.cmbTummyAdj)
        Me.lblSsMove.Location = New System.Drawing.Point(8, 237)
        Me.lblSsMove.Name = "lblSsMove"
        Me.lblSsMove.Text = "Side Seam Move"
        Me.grpBody1.Controls.Add(Me.lblSsMove)
        Me.cmbSsMove.Location = New System.Drawing.Point(160, 234)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Size = New System.Drawing.Size(110, 20)
        Me.cmbSsMove.Tag = "cmbSsMove"
        Me.grpBody1.Controls.Add(Me.cmbSsMove)
        Me.lblCfDrop.Location = New System.Drawing.Point(8, 263)
        Me.lblCfDrop.Name = "lblCfDrop"
        Me.lblCfDrop.Text = "Center Front Drop"
        Me.grpBody1.Controls.Add(Me.lblCfDrop)
        Me.cmbCfDrop.Location = New System.Drawing.Point(160, 260)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbCfDrop.Tag = "cmbCfDrop"
        Me.grpBody1.Controls.Add(Me.cmbCfDrop)
        Me.lblCbDrop.Location = New System.Drawing.Point(8, 289)
        Me.lblCbDrop.Name = "lblCbDrop"
        Me.lblCbDrop.Text = "Center Back Drop"
        Me.grpBody1.Controls.Add(Me.lblCbDrop)
        Me.cmbCbDrop.Location = New System.Drawing.Point(160, 286)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbCbDrop.Tag = "cmbCbDrop"
        Me.grpBody1.Controls.Add(Me.cmbCbDrop)
        Me.lblSsDrop.Location = New System.Drawing.Point(8, 315)
        Me.lblSsDrop.Name = "lblSsDrop"
        Me.lblSsDrop.Text = "Side Seam Drop"
        Me.grpBody1.Controls.Add(Me.lblSsDrop)
        Me.cmbSsDrop.Location = New System.Drawing.Point(160, 312)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Size = New System.Drawing.Size(110, 20)
        Me.cmbSsDrop.Tag = "cmbSsDrop"
        Me.grpBody1.Controls.Add(Me.cmbSsDrop)
        Me.grpBody1.Name = "grpBody1"
        Me.grpBody1.Size = New System.Drawing.Size(284, 344)
        Me.grpBody1.Text = "Body 1"
        Me.flpBody.Controls.Add(Me.grpBody1)
        Me.lblLowWaist.Location = New System.Drawing.Point(8, 29)
        Me.lblLowWaist.Name = "lblLowWaist"
        Me.lblLowWaist.Text = "Low Waist"
        Me.grpBody2.Controls.Add(Me.lblLowWaist)
        Me.cmbLowWaist.Location = New System.Drawing.Point(160, 26)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Size = New System.Drawing.Size(110, 20)
        Me.cmbLowWaist.Tag = "cmbLowWaist"
        Me.grpBody2.Controls.Add(Me.cmbLowWaist)
        Me.lblHipShape.Location = New System.Drawing.Point(8, 55)
        Me.lblHipShape.Name = "lblHipShape"
        Me.lblHipShape.Text = "Hip Shape"
        Me.grpBody2.Controls.Add(Me.lblHipShape)
        Me.cmbHipShape.Location = New System.Drawing.Point(160, 52)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipShape.Tag = "cmbHipShape"
        Me.grpBody2.Controls.Add(Me.cmbHipShape)
        Me.lblHipDepth.Location = New System.Drawing.Point(8, 81)
        Me.lblHipDepth.Name = "lblHipDepth"
        Me.lblHipDepth.Text = "Hip Depth"
        Me.grpBody2.Controls.Add(Me.lblHipDepth)
        Me.cmbHipDepth.Location = New System.Drawing.Point(160, 78)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbHipDepth.Tag = "cmbHipDepth"
        Me.grpBody2.Controls.Add(Me.cmbHipDepth)
        Me.lblArmhole.Location = New System.Drawing.Point(8, 107)
        Me.lblArmhole.Name = "lblArmhole"
        Me.lblArmhole.Text = "Armhole"
        Me.grpBody2.Controls.Add(Me.lblArmhole)
        Me.cmbArmhole.Location = New System.Drawing.Point(160, 104)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Size = New System.Drawing.Size(110, 20)
        Me.cmbArmhole.Tag = "cmbArmhole"
        Me.grpBody2.Controls.Add(Me.cmbArmhole)
        Me.lblSideArmPoint.Location = New System.Drawing.Point(8, 133)
        Me.lblSideArmPoint.Name = "lblSideArmPoint"
        Me.lblSideArmPoint.Text = "Side Arm Point"
        Me.grpBody2.Controls.Add(Me.lblSideArmPoint)
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(160, 130)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbSideArmPoint.Tag = "cmbSideArmPoint"
        Me.grpBody2.Controls.Add(Me.cmbSideArmPoint)
        Me.lblShoulderHeight.Location = New System.Drawing.Point(8, 159)
        Me.lblShoulderHeight.Name = "lblShoulderHeight"
        Me.lblShoulderHeight.Text = "Shoulder Height"
        Me.grpBody2.Controls.Add(Me.lblShoulderHeight)
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(160, 156)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderHeight.Tag = "cmbShoulderHeight"
        Me.grpBody2.Controls.Add(Me.cmbShoulderHeight)
        Me.lblShoulderLength.Location = New System.Drawing.Point(8, 185)
        Me.lblShoulderLength.Name = "lblShoulderLength"
        Me.lblShoulderLength.Text = "Shoulder Length"
        Me.grpBody2.Controls.Add(Me.lblShoulderLength)
        Me.cmbShoulderLength.Location = New System.Drawing.Point(160, 182)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderLength.Tag = "cmbShoulderLength"
        Me.grpBody2.Controls.Add(Me.cmbShoulderLength)
        Me.lblShoulderPoint.Location = New System.Drawing.Point(8, 211)
        Me.lblShoulderPoint.Name = "lblShoulderPoint"
        Me.lblShoulderPoint.Text = "Shoulder Point"
        Me.grpBody2.Controls.Add(Me.lblShoulderPoint)
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(160, 208)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(110, 20)
        Me.cmbShoulderPoint.Tag = "cmbShoulderPoint"
        Me.grpBody2.Controls.Add(Me.cmbShoulderPoint)
        Me.grpBody2.Name = "grpBody2"
        Me.grpBody2.Size = New System.Drawing.Size(284, 240)
        Me.grpBody2.Text = "Body 2"
        Me.flpBody.Controls.Add(Me.grpBody2)
        Me.tabDarts.Name = "tabDarts"
        Me.tabDarts.Text = "Darts"
        Me.flpDarts.AutoScroll = True
        Me.flpDarts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDarts.Name = "flpDarts"
        Me.lblFDartPosition.Location = New System.Drawing.Point(8, 29)
        Me.lblFDartPosition.Name = "lblFDartPosition"
        Me.lblFDartPosition.Text = "Front Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblFDartPosition)
        Me.cmbFDartPosition.Location = New System.Drawing.Point(160, 26)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbFDartPosition.Tag = "cmbFDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbFDartPosition)
        Me.lblBDartPosition.Location = New System.Drawing.Point(8, 55)
        Me.lblBDartPosition.Name = "lblBDartPosition"
        Me.lblBDartPosition.Text = "Back Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblBDartPosition)
        Me.cmbBDartPosition.Location = New System.Drawing.Point(160, 52)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbBDartPosition.Tag = "cmbBDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbBDartPosition)
        Me.lblDartWidth.Location = New System.Drawing.Point(8, 81)
        Me.lblDartWidth.Name = "lblDartWidth"
        Me.lblDartWidth.Text = "Dart Width"
        Me.grpDarts1.Controls.Add(Me.lblDartWidth)
        Me.cmbDartWidth.Location = New System.Drawing.Point(160, 78)
        Me.cmbDartWidth.Name = "cmbDartWidth"
        Me.cmbDartWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbDartWidth.Tag = "cmbDartWidth"
        Me.grpDarts1.Controls.Add(Me.cmbDartWidth)
        Me.lblBShoulderDartLen.Location = New System.Drawing.Point(8, 107)
        Me.lblBShoulderDartLen.Name = "lblBShoulderDartLen"
        Me.lblBShoulderDartLen.Text = "Back Shoulder Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBShoulderDartLen)
        Me.cmbBShoulderDartLen.Location = New System.Drawing.Point(160, 104)
        Me.cmbBShoulderDartLen.Name = "cmbBShoulderDartLen"
        Me.cmbBShoulderDartLen.Size = New System.Drawing.Size(110, 20)
        Me.cmbBShoulderDartLen.Tag = "cmbBShoulderDartLen"
        Me.grpDarts1.Controls.Add(Me.cmbBShoulderDartLen)
        Me.lblFTorsoDartPosition.Location = New System.Drawing.Point(8, 133)
        Me.lblFTorsoDartPosition.Name = "lblFTorsoDartPosition"
        Me.lblFTorsoDartPosition.Text = "Front Torso Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblFTorsoDartPosition)
        Me.cmbFTorsoDartPosition.Location = New System.Drawing.Point(160, 130)
        Me.cmbFTorsoDartPosition.Name = "cmbFTorsoDartPosition"
        Me.cmbFTorsoDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbFTorsoDartPosition.Tag = "cmbFTorsoDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbFTorsoDartPosition)
        Me.lblBTorsoDartPosition.Location = New System.Drawing.Point(8, 159)
        Me.lblBTorsoDartPosition.Name = "lblBTorsoDartPosition"
        Me.lblBTorsoDartPosition.Text = "Back Torso Dart Position"
        Me.grpDarts1.Controls.Add(Me.lblBTorsoDartPosition)
        Me.cmbBTorsoDartPosition.Location = New System.Drawing.Point(160, 156)
        Me.cmbBTorsoDartPosition.Name = "cmbBTorsoDartPosition"
        Me.cmbBTorsoDartPosition.Size = New System.Drawing.Size(110, 20)
        Me.cmbBTorsoDartPosition.Tag = "cmbBTorsoDartPosition"
        Me.grpDarts1.Controls.Add(Me.cmbBTorsoDartPosition)
        Me.lblFUDartLength.Location = New System.Drawing.Point(8, 185)
        Me.lblFUDartLength.Name = "lblFUDartLength"
        Me.lblFUDartLength.Text = "Front Upper Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblFUDartLength)
        Me.cmbFUDartLength.Location = New System.Drawing.Point(160, 182)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbFUDartLength.Tag = "cmbFUDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbFUDartLength)
        Me.lblFLDartLength.Location = New System.Drawing.Point(8, 211)
        Me.lblFLDartLength.Name = "lblFLDartLength"
        Me.lblFLDartLength.Text = "Front Lower Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblFLDartLength)
        Me.cmbFLDartLength.Location = New System.Drawing.Point(160, 208)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbFLDartLength.Tag = "cmbFLDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbFLDartLength)
        Me.lblBUDartLength.Location = New System.Drawing.Point(8, 237)
        Me.lblBUDartLength.Name = "lblBUDartLength"
        Me.lblBUDartLength.Text = "Back Upper Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBUDartLength)
        Me.cmbBUDartLength.Location = New System.Drawing.Point(160, 234)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbBUDartLength.Tag = "cmbBUDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbBUDartLength)
        Me.lblBLDartLength.Location = New System.Drawing.Point(8, 263)
        Me.lblBLDartLength.Name = "lblBLDartLength"
        Me.lblBLDartLength.Text = "Back Lower Dart Length"
        Me.grpDarts1.Controls.Add(Me.lblBLDartLength)
        Me.cmbBLDartLength.Location = New System.Drawing.Point(160, 260)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbBLDartLength.Tag = "cmbBLDartLength"
        Me.grpDarts1.Controls.Add(Me.cmbBLDartLength)
        Me.grpDarts1.Name = "grpDarts1"
        Me.grpDarts1.Size = New System.Drawing.Size(284, 292)
        Me.grpDarts1.Text = "Darts"
        Me.flpDarts.Controls.Add(Me.grpDarts1)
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
        Me.grpNeckline1.Name = "grpNeckline1"
        Me.grpNeckline1.Size = New System.Drawing.Size(284, 162)
        Me.grpNeckline1.Text = "Neckline and Collar"
        Me.flpNeckline.Controls.Add(Me.grpNeckline1)
        Me.tabPants.Name = "tabPants"
        Me.tabPants.Text = "Pants and Legs"
        Me.flpPants.AutoScroll = True
        Me.flpPants.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPants.Name = "flpPants"
        Me.lblCrotchEase.Location = New System.Drawing.Point(8, 29)
        Me.lblCrotchEase.Name = "lblCrotchEase"
        Me.lblCrotchEase.Text = "Crotch Ease"
        Me.grpPants1.Controls.Add(Me.lblCrotchEase)
        Me.cmbCrotchEase.Location = New System.Drawing.Point(160, 26)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Size = New System.Drawing.Size(110, 20)
        Me.cmbCrotchEase.Tag = "cmbCrotchEase"
        Me.grpPants1.Controls.Add(Me.cmbCrotchEase)
        Me.lblPantHemMove.Location = New System.Drawing.Point(8, 55)
        Me.lblPantHemMove.Name = "lblPantHemMove"
        Me.lblPantHemMove.Text = "Pant Hem Move"
        Me.grpPants1.Controls.Add(Me.lblPantHemMove)
        Me.cmbPantHemMove.Location = New System.Drawing.Point(160, 52)
        Me.cmbPantHemMove.Name = "cmbPantHemMove"
        Me.cmbPantHemMove.Size = New System.Drawing.Size(110, 20)
        Me.cmbPantHemMove.Tag = "cmbPantHemMove"
        Me.grpPants1.Controls.Add(Me.cmbPantHemMove)
        Me.lblFCrotchExt.Location = New System.Drawing.Point(8, 81)
        Me.lblFCrotchExt.Name = "lblFCrotchExt"
        Me.lblFCrotchExt.Text = "Front Crotch Extension"
        Me.grpPants1.Controls.Add(Me.lblFCrotchExt)
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(160, 78)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbFCrotchExt.Tag = "cmbFCrotchExt"
        Me.grpPants1.Controls.Add(Me.cmbFCrotchExt)
        Me.lblBCrotchExt.Location = New System.Drawing.Point(8, 107)
        Me.lblBCrotchExt.Name = "lblBCrotchExt"
        Me.lblBCrotchExt.Text = "Back Crotch Extension"
        Me.grpPants1.Controls.Add(Me.lblBCrotchExt)
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(160, 104)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(110, 20)
        Me.cmbBCrotchExt.Tag = "cmbBCrotchExt"
        Me.grpPants1.Controls.Add(Me.cmbBCrotchExt)
        Me.lblCrotchWidth.Location = New System.Drawing.Point(8, 133)
        Me.lblCrotchWidth.Name = "lblCrotchWidth"
        Me.lblCrotchWidth.Text = "Crotch Width"
        Me.grpPants1.Controls.Add(Me.lblCrotchWidth)
        Me.cmbCrotchWidth.Location = New System.Drawing.Point(160, 130)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbCrotchWidth.Tag = "cmbCrotchWidth"
        Me.grpPants1.Controls.Add(Me.cmbCrotchWidth)
        Me.grpPants1.Name = "grpPants1"
        Me.grpPants1.Size = New System.Drawing.Size(284, 162)
        Me.grpPants1.Text = "Pants and Legs"
        Me.flpPants.Controls.Add(Me.grpPants1)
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
        Me.tabPants.Controls.Add(Me.flpPants)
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
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabBody, Me.tabDarts, Me.tabNeckline, Me.tabPants, Me.tabShaping, Me.tabSummary, Me.tabDimensions, Me.tabDefaults})
        Me.tabAll.SelectedTabPage = Me.tabStyle
        '
        'frmSlopers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmSlopers"
        Me.Text = "Slopers"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDarts1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBWaistDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckline1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPants1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents tabBody As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpBody As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpBody1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblChestEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWaistEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSeams As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStretch As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCfExtension As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTummyAdj As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSsMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCfDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCbDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSsDrop As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpBody2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLowWaist As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipShape As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHipDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblArmhole As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSideArmPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShoulderPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabDarts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpDarts As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpDarts1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDartWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBShoulderDartLen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFTorsoDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBTorsoDartPosition As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFUDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBUDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBLDartLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpBDarts As DevExpress.XtraEditors.GroupControl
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
    Friend WithEvents tabPants As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flpPants As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpPants1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCrotchEase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPantHemMove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBCrotchExt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCrotchWidth As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents cmbFNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNeckSplit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkWildCut As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCfExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbTummyAdj As DevExpress.XtraEditors.ComboBoxEdit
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
    Friend WithEvents cmbHipShape As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDartWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCrotchWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHipDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBShoulderDartLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbArmhole As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideArmPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShoulderPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFTorsoDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBTorsoDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optBDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optFWaistDarts0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFWaistDarts3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBWaistDarts3 As DevExpress.XtraEditors.CheckEdit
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
