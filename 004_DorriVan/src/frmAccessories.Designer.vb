<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccessories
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
        Me.pnlStyle = New DevExpress.XtraEditors.PanelControl()
        Me.pnlSketch = New System.Windows.Forms.Panel()
        Me.flpStyles = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblMainStyles = New DevExpress.XtraEditors.LabelControl()
        Me.flpBody = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpBody1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblLength = New DevExpress.XtraEditors.LabelControl()
        Me.lblWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblDepth = New DevExpress.XtraEditors.LabelControl()
        Me.lblHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblDiameter = New DevExpress.XtraEditors.LabelControl()
        Me.lblCircum = New DevExpress.XtraEditors.LabelControl()
        Me.lblOpenHeight = New DevExpress.XtraEditors.LabelControl()
        Me.lblOpenWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblSeams = New DevExpress.XtraEditors.LabelControl()
        Me.flpPockets = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpPockets1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPocket1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPocket5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktHeight5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPktWidth5 = New DevExpress.XtraEditors.LabelControl()
        Me.lstMainStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDiameter = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCircum = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbOpenHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbOpenWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPocket5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktHeight5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktWidth5 = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStyle.Name = "pnlStyle"
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Name = "CAD1"
        Me.pnlSketch.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSketch.Name = "pnlSketch"
        Me.pnlSketch.Size = New System.Drawing.Size(150, 600)
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Top
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(150, 140)
        Me.pnlSketch.Controls.Add(Me.CAD3)
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(150, 140)
        Me.pnlSketch.Controls.Add(Me.CAD2)
        Me.flpStyles.AutoScroll = True
        Me.flpStyles.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpStyles.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpStyles.Name = "flpStyles"
        Me.flpStyles.Size = New System.Drawing.Size(150, 600)
        Me.flpStyles.WrapContents = False
        Me.lblMainStyles.Name = "lblMainStyles"
        Me.lblMainStyles.Text = "Main Styles"
        Me.lstMainStyles.Name = "lstMainStyles"
        Me.lstMainStyles.Size = New System.Drawing.Size(140, 180)
        Me.flpStyles.Controls.Add(Me.lblMainStyles)
        Me.flpStyles.Controls.Add(Me.lstMainStyles)
        Me.pnlStyle.Controls.Add(Me.CAD1)
        Me.pnlStyle.Controls.Add(Me.pnlSketch)
        Me.pnlStyle.Controls.Add(Me.flpStyles)
        Me.flpBody.AutoScroll = True
        Me.flpBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBody.Name = "flpBody"
        Me.lblLength.Location = New System.Drawing.Point(8, 29)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Text = "Length"
        Me.grpBody1.Controls.Add(Me.lblLength)
        Me.cmbLength.Location = New System.Drawing.Point(160, 26)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Size = New System.Drawing.Size(110, 20)
        Me.cmbLength.Tag = "cmbALength"
        Me.grpBody1.Controls.Add(Me.cmbLength)
        Me.lblWidth.Location = New System.Drawing.Point(8, 55)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Text = "Width"
        Me.grpBody1.Controls.Add(Me.lblWidth)
        Me.cmbWidth.Location = New System.Drawing.Point(160, 52)
        Me.cmbWidth.Name = "cmbWidth"
        Me.cmbWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbWidth.Tag = "cmbAWidth"
        Me.grpBody1.Controls.Add(Me.cmbWidth)
        Me.lblDepth.Location = New System.Drawing.Point(8, 81)
        Me.lblDepth.Name = "lblDepth"
        Me.lblDepth.Text = "Depth"
        Me.grpBody1.Controls.Add(Me.lblDepth)
        Me.cmbDepth.Location = New System.Drawing.Point(160, 78)
        Me.cmbDepth.Name = "cmbDepth"
        Me.cmbDepth.Size = New System.Drawing.Size(110, 20)
        Me.cmbDepth.Tag = "cmbADepth"
        Me.grpBody1.Controls.Add(Me.cmbDepth)
        Me.lblHeight.Location = New System.Drawing.Point(8, 107)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Text = "Height"
        Me.grpBody1.Controls.Add(Me.lblHeight)
        Me.cmbHeight.Location = New System.Drawing.Point(160, 104)
        Me.cmbHeight.Name = "cmbHeight"
        Me.cmbHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbHeight.Tag = "cmbAHeight"
        Me.grpBody1.Controls.Add(Me.cmbHeight)
        Me.lblDiameter.Location = New System.Drawing.Point(8, 133)
        Me.lblDiameter.Name = "lblDiameter"
        Me.lblDiameter.Text = "Diameter"
        Me.grpBody1.Controls.Add(Me.lblDiameter)
        Me.cmbDiameter.Location = New System.Drawing.Point(160, 130)
        Me.cmbDiameter.Name = "cmbDiameter"
        Me.cmbDiameter.Size = New System.Drawing.Size(110, 20)
        Me.cmbDiameter.Tag = "cmbADiameter"
        Me.grpBody1.Controls.Add(Me.cmbDiameter)
        Me.lblCircum.Location = New System.Drawing.Point(8, 159)
        Me.lblCircum.Name = "lblCircum"
        Me.lblCircum.Text = "Circum"
        Me.grpBody1.Controls.Add(Me.lblCircum)
        Me.cmbCircum.Location = New System.Drawing.Point(160, 156)
        Me.cmbCircum.Name = "cmbCircum"
        Me.cmbCircum.Size = New System.Drawing.Size(110, 20)
        Me.cmbCircum.Tag = "cmbACircum"
        Me.grpBody1.Controls.Add(Me.cmbCircum)
        Me.lblOpenHeight.Location = New System.Drawing.Point(8, 185)
        Me.lblOpenHeight.Name = "lblOpenHeight"
        Me.lblOpenHeight.Text = "Open Height"
        Me.grpBody1.Controls.Add(Me.lblOpenHeight)
        Me.cmbOpenHeight.Location = New System.Drawing.Point(160, 182)
        Me.cmbOpenHeight.Name = "cmbOpenHeight"
        Me.cmbOpenHeight.Size = New System.Drawing.Size(110, 20)
        Me.cmbOpenHeight.Tag = "cmbOpenHeight"
        Me.grpBody1.Controls.Add(Me.cmbOpenHeight)
        Me.lblOpenWidth.Location = New System.Drawing.Point(8, 211)
        Me.lblOpenWidth.Name = "lblOpenWidth"
        Me.lblOpenWidth.Text = "Open Width"
        Me.grpBody1.Controls.Add(Me.lblOpenWidth)
        Me.cmbOpenWidth.Location = New System.Drawing.Point(160, 208)
        Me.cmbOpenWidth.Name = "cmbOpenWidth"
        Me.cmbOpenWidth.Size = New System.Drawing.Size(110, 20)
        Me.cmbOpenWidth.Tag = "cmbOpenWidth"
        Me.grpBody1.Controls.Add(Me.cmbOpenWidth)
        Me.lblSeams.Location = New System.Drawing.Point(8, 237)
        Me.lblSeams.Name = "lblSeams"
        Me.lblSeams.Text = "Seams"
        Me.grpBody1.Controls.Add(Me.lblSeams)
        Me.cmbSeams.Location = New System.Drawing.Point(160, 234)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Size = New System.Drawing.Size(110, 20)
        Me.cmbSeams.Tag = "cmbSeams"
        Me.grpBody1.Controls.Add(Me.cmbSeams)
        Me.grpBody1.Name = "grpBody1"
        Me.grpBody1.Size = New System.Drawing.Size(284, 266)
        Me.grpBody1.Text = "Body"
        Me.flpBody.Controls.Add(Me.grpBody1)
        Me.flpPockets.AutoScroll = True
        Me.flpPockets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPockets.Name = "flpPockets"
        Me.lblPocket1.Location = New System.Drawing.Point(8, 29)
        Me.lblPocket1.Name = "lblPocket1"
        Me.lblPocket1.Text = "Pocket 1"
        Me.grpPockets1.Controls.Add(Me.lblPocket1)
        Me.cmbPocket1.Location = New System.Drawing.Point(160, 26)
        Me.cmbPocket1.Name = "cmbPocket1"
        Me.cmbPocket1.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket1.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket1)
        Me.lblPocket5.Location = New System.Drawing.Point(8, 55)
        Me.lblPocket5.Name = "lblPocket5"
        Me.lblPocket5.Text = "Pocket 5"
        Me.grpPockets1.Controls.Add(Me.lblPocket5)
        Me.cmbPocket5.Location = New System.Drawing.Point(160, 52)
        Me.cmbPocket5.Name = "cmbPocket5"
        Me.cmbPocket5.Size = New System.Drawing.Size(110, 20)
        Me.cmbPocket5.Tag = "cmbPocket"
        Me.grpPockets1.Controls.Add(Me.cmbPocket5)
        Me.lblPktHeight1.Location = New System.Drawing.Point(8, 81)
        Me.lblPktHeight1.Name = "lblPktHeight1"
        Me.lblPktHeight1.Text = "Pocket Height 1"
        Me.grpPockets1.Controls.Add(Me.lblPktHeight1)
        Me.cmbPktHeight1.Location = New System.Drawing.Point(160, 78)
        Me.cmbPktHeight1.Name = "cmbPktHeight1"
        Me.cmbPktHeight1.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight1.Tag = "cmbPocketHeight"
        Me.grpPockets1.Controls.Add(Me.cmbPktHeight1)
        Me.lblPktWidth1.Location = New System.Drawing.Point(8, 107)
        Me.lblPktWidth1.Name = "lblPktWidth1"
        Me.lblPktWidth1.Text = "Pocket Width 1"
        Me.grpPockets1.Controls.Add(Me.lblPktWidth1)
        Me.cmbPktWidth1.Location = New System.Drawing.Point(160, 104)
        Me.cmbPktWidth1.Name = "cmbPktWidth1"
        Me.cmbPktWidth1.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth1.Tag = "cmbPocketWidth"
        Me.grpPockets1.Controls.Add(Me.cmbPktWidth1)
        Me.lblPktHeight5.Location = New System.Drawing.Point(8, 133)
        Me.lblPktHeight5.Name = "lblPktHeight5"
        Me.lblPktHeight5.Text = "Pocket Height 5"
        Me.grpPockets1.Controls.Add(Me.lblPktHeight5)
        Me.cmbPktHeight5.Location = New System.Drawing.Point(160, 130)
        Me.cmbPktHeight5.Name = "cmbPktHeight5"
        Me.cmbPktHeight5.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktHeight5.Tag = "cmbPocketHeight"
        Me.grpPockets1.Controls.Add(Me.cmbPktHeight5)
        Me.lblPktWidth5.Location = New System.Drawing.Point(8, 159)
        Me.lblPktWidth5.Name = "lblPktWidth5"
        Me.lblPktWidth5.Text = "Pocket Width 5"
        Me.grpPockets1.Controls.Add(Me.lblPktWidth5)
        Me.cmbPktWidth5.Location = New System.Drawing.Point(160, 156)
        Me.cmbPktWidth5.Name = "cmbPktWidth5"
        Me.cmbPktWidth5.Size = New System.Drawing.Size(110, 20)
        Me.cmbPktWidth5.Tag = "cmbPocketWidth"
        Me.grpPockets1.Controls.Add(Me.cmbPktWidth5)
        Me.grpPockets1.Name = "grpPockets1"
        Me.grpPockets1.Size = New System.Drawing.Size(284, 188)
        Me.grpPockets1.Text = "Pockets"
        Me.flpPockets.Controls.Add(Me.grpPockets1)
        Me.flpBody.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpBody.Size = New System.Drawing.Size(300, 600)
        Me.flpPockets.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpPockets.Size = New System.Drawing.Size(300, 600)
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Size = New System.Drawing.Size(600, 200)
        '
        'frmAccessories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.pnlStyle)
        Me.Controls.Add(Me.rtfSummary)
        Me.Controls.Add(Me.flpBody)
        Me.Controls.Add(Me.flpPockets)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmAccessories"
        Me.Text = "Accessories"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBody1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents pnlStyle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSketch As System.Windows.Forms.Panel
    Friend WithEvents flpStyles As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblMainStyles As DevExpress.XtraEditors.LabelControl
    Friend WithEvents flpBody As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpBody1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDepth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDiameter As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCircum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOpenHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOpenWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSeams As DevExpress.XtraEditors.LabelControl
    Friend WithEvents flpPockets As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpPockets1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPocket1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPocket5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktHeight5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPktWidth5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstMainStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDiameter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCircum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbOpenHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbOpenWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPocket5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktHeight5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPktWidth5 As DevExpress.XtraEditors.ComboBoxEdit

End Class
