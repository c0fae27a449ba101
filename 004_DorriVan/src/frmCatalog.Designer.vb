Partial Class frmCatalog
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

    ''' <summary>
    ''' The catalog screen: the saved styles in a nav bar on the left; on the right the tabs Catalog
    ''' (the HTML page of styles), Summary (front and back sketches with the style summary), Guide
    ''' Sheet, Photos (front, back, side), Notes, Yardage (the saved layouts, fabric and swatch) and
    ''' Yardage Summary; the toolbar along the top.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPatterns = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUpdate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReport = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintGuideSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintYardage = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReprint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEmail = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPE = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYC = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ActiveImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.NavBarImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.SummaryPrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.YardagePrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.GuideSheetPrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.chkShowAllStyles = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStyleActive = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.navbarGarments = New DevExpress.XtraNavBar.NavBarControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabCatalog = New DevExpress.XtraTab.XtraTabPage()
        Me.webCatalog = New System.Windows.Forms.WebBrowser()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.tabGuideSheet = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfGS = New DevExpress.XtraRichEdit.RichEditControl()
        Me.tabPhotos = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.btnOpen0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.btnOpen1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave2 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.picSide = New System.Windows.Forms.PictureBox()
        Me.btnOpen2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave3 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.tabNotes = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtStyleDescription = New FocusedTextBox.FocusedTextBox()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.tabYardage = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl8 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.grpLayoutPic = New DevExpress.XtraEditors.GroupControl()
        Me.CADLayout = New CADEngine.NET.CADControl()
        Me.btnZoomAll = New DevExpress.XtraEditors.SimpleButton()
        Me.btnZoomWin = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.grpLayoutDetails = New DevExpress.XtraEditors.GroupControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbLayouts = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.lblUnits0 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblLength = New System.Windows.Forms.Label()
        Me.lblUnits1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblLengthYds = New System.Windows.Forms.Label()
        Me.lblUnits2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.lblSelvage0 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBottom = New System.Windows.Forms.Label()
        Me.lblSelvage1 = New System.Windows.Forms.Label()
        Me.lblSpreadType = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSaveLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.grpFabricDesc = New DevExpress.XtraEditors.GroupControl()
        Me.txtFabrics = New FocusedTextBox.FocusedTextBox()
        Me.grpSwatch = New DevExpress.XtraEditors.GroupControl()
        Me.picSwatch = New System.Windows.Forms.PictureBox()
        Me.btnOpenSwatch = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearSwatch = New DevExpress.XtraEditors.SimpleButton()
        Me.tabYardageSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfYardage = New DevExpress.XtraRichEdit.RichEditControl()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblScreen, Me.btnHome, Me.btnPatterns, Me.btnUpdate, Me.btnDelete, Me.btnReport, Me.BarSubItem1, Me.btnPrint, Me.btnPrintGuideSheet, Me.btnPrintYardage, Me.btnReprint, Me.btnEmail, Me.btnPE, Me.btnYC, Me.btnHelp, Me.btnDone})
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPatterns, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUpdate, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnReport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEmail, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPE, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYC, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'toolbar items: the style buttons start disabled until a style is picked (Reprint reprints any kept layout)
        '
        Me.lblScreen.Caption = "Catalog"
        Me.lblScreen.Id = 0
        Me.lblScreen.Name = "lblScreen"
        Me.btnHome.Caption = "Home"
        Me.btnHome.Id = 1
        Me.btnHome.Name = "btnHome"
        Me.btnPatterns.Caption = "Open Patterns"
        Me.btnPatterns.Enabled = False
        Me.btnPatterns.Id = 2
        Me.btnPatterns.Name = "btnPatterns"
        Me.btnUpdate.Caption = "Update"
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Id = 3
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.Enabled = False
        Me.btnDelete.Id = 4
        Me.btnDelete.Name = "btnDelete"
        Me.btnReport.Caption = "Report Editor"
        Me.btnReport.Enabled = False
        Me.btnReport.Id = 5
        Me.btnReport.Name = "btnReport"
        Me.BarSubItem1.Caption = "Print"
        Me.BarSubItem1.Id = 6
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintGuideSheet), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintYardage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReprint)})
        Me.BarSubItem1.Name = "BarSubItem1"
        Me.btnPrint.Caption = "Print Summary"
        Me.btnPrint.Enabled = False
        Me.btnPrint.Id = 7
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrintGuideSheet.Caption = "Print Guide Sheet"
        Me.btnPrintGuideSheet.Enabled = False
        Me.btnPrintGuideSheet.Id = 8
        Me.btnPrintGuideSheet.Name = "btnPrintGuideSheet"
        Me.btnPrintYardage.Caption = "Print Yardage Summary"
        Me.btnPrintYardage.Enabled = False
        Me.btnPrintYardage.Id = 9
        Me.btnPrintYardage.Name = "btnPrintYardage"
        Me.btnReprint.Caption = "Reprint Patterns"
        Me.btnReprint.Id = 10
        Me.btnReprint.Name = "btnReprint"
        Me.btnEmail.Caption = "E-mail"
        Me.btnEmail.Enabled = False
        Me.btnEmail.Id = 11
        Me.btnEmail.Name = "btnEmail"
        Me.btnPE.Caption = "Pattern Editor"
        Me.btnPE.Enabled = False
        Me.btnPE.Id = 12
        Me.btnPE.Name = "btnPE"
        Me.btnYC.Caption = "Yardage Calculator"
        Me.btnYC.Enabled = False
        Me.btnYC.Id = 13
        Me.btnYC.Name = "btnYC"
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 14
        Me.btnHelp.Name = "btnHelp"
        Me.btnDone.Caption = "Done"
        Me.btnDone.Id = 15
        Me.btnDone.Name = "btnDone"
        '
        'barDockControls
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1285, 49)
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1285, 0)
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 754)
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 754)
        '
        'ContextMenuStrip1: the Tag is the command ToolStripMenuItem_Click runs
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Tag = 0
        Me.CutToolStripMenuItem.Text = "Cut"
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Tag = 1
        Me.CopyToolStripMenuItem.Text = "Copy"
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Tag = 2
        Me.PasteToolStripMenuItem.Text = "Paste"
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Tag = 3
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'CD1
        '
        Me.CD1.Filter = "Images (*.png;*.jpg;*.jpeg;*.bmp;*.gif)|*.png;*.jpg;*.jpeg;*.bmp;*.gif"
        '
        'printing links
        '
        Me.SummaryPrintableComponentLink.Component = Me.rtfSummary
        Me.SummaryPrintableComponentLink.PrintingSystemBase = Me.PrintingSystem1
        Me.YardagePrintableComponentLink.Component = Me.rtfYardage
        Me.YardagePrintableComponentLink.PrintingSystemBase = Me.PrintingSystem1
        Me.GuideSheetPrintableComponentLink.Component = Me.rtfGS
        Me.GuideSheetPrintableComponentLink.PrintingSystemBase = Me.PrintingSystem1
        '
        'XtraScrollableControl2: the style list on the left
        '
        Me.XtraScrollableControl2.Controls.Add(Me.navbarGarments)
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(260, 754)
        Me.GroupControl1.Controls.Add(Me.lblSepHorz)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.chkStyleActive)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.chkShowAllStyles)
        Me.GroupControl1.Controls.Add(Me.chkExpand)
        Me.GroupControl1.Controls.Add(Me.lblChart)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(260, 150)
        Me.GroupControl1.Text = "Saved Styles"
        Me.lblChart.Location = New System.Drawing.Point(8, 26)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(240, 16)
        Me.lblChart.Text = "Click a style to view it"
        Me.chkExpand.Location = New System.Drawing.Point(8, 48)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Caption = "Expand all groups"
        Me.chkExpand.Size = New System.Drawing.Size(240, 20)
        Me.chkShowAllStyles.Location = New System.Drawing.Point(8, 72)
        Me.chkShowAllStyles.Name = "chkShowAllStyles"
        Me.chkShowAllStyles.Properties.Caption = "Show inactive styles"
        Me.chkShowAllStyles.Size = New System.Drawing.Size(240, 20)
        Me.LabelControl2.Location = New System.Drawing.Point(8, 100)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(240, 2)
        Me.lblSepHorz.Location = New System.Drawing.Point(8, 104)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(240, 2)
        Me.chkStyleActive.Location = New System.Drawing.Point(8, 112)
        Me.chkStyleActive.Name = "chkStyleActive"
        Me.chkStyleActive.Properties.Caption = "Style active"
        Me.chkStyleActive.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl4.Location = New System.Drawing.Point(130, 114)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(120, 16)
        Me.LabelControl4.Text = "(shown in the list)"
        Me.navbarGarments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navbarGarments.Name = "navbarGarments"
        Me.navbarGarments.Size = New System.Drawing.Size(260, 604)
        '
        'tabAll
        '
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Name = "tabAll"
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabCatalog, Me.tabSummary, Me.tabGuideSheet, Me.tabPhotos, Me.tabNotes, Me.tabYardage, Me.tabYardageSummary})
        Me.tabCatalog.Controls.Add(Me.webCatalog)
        Me.tabCatalog.Name = "tabCatalog"
        Me.tabCatalog.Text = "Catalog"
        Me.webCatalog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCatalog.Name = "webCatalog"
        '
        'tabSummary: the front and back sketches above the summary
        '
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl4)
        Me.tabSummary.Controls.Add(Me.TableLayoutPanel1)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Text = "Summary"
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PanelControl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelControl4, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1000, 300)
        Me.PanelControl1.Controls.Add(Me.CAD2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Name = "PanelControl1"
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Name = "CAD2"
        Me.PanelControl4.Controls.Add(Me.CAD3)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Name = "PanelControl4"
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Name = "CAD3"
        Me.XtraScrollableControl4.Controls.Add(Me.rtfSummary)
        Me.XtraScrollableControl4.Controls.Add(Me.CAD1)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.ReadOnly = True
        'CAD1 holds the drafts of the style shown; it is not shown itself
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(400, 300)
        Me.CAD1.Visible = False
        '
        'tabGuideSheet
        '
        Me.tabGuideSheet.Controls.Add(Me.XtraScrollableControl5)
        Me.tabGuideSheet.Name = "tabGuideSheet"
        Me.tabGuideSheet.Text = "Guide Sheet"
        Me.XtraScrollableControl5.Controls.Add(Me.rtfGS)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.rtfGS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfGS.MenuManager = Me.barTools
        Me.rtfGS.Name = "rtfGS"
        Me.rtfGS.ReadOnly = True
        '
        'tabPhotos: the button Tag is the photo slot (1 front, 2 back, 3 side, 4 swatch)
        '
        Me.tabPhotos.Controls.Add(Me.TableLayoutPanel2)
        Me.tabPhotos.Name = "tabPhotos"
        Me.tabPhotos.Text = "Photos"
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupControl8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupControl6, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupControl2, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupControl3, 0, 1)
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupControl3, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GroupControl8.Controls.Add(Me.picFront)
        Me.GroupControl8.Controls.Add(Me.btnOpen0)
        Me.GroupControl8.Controls.Add(Me.btnClear0)
        Me.GroupControl8.Controls.Add(Me.btnSave1)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.AutoSize = True
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Text = "Front"
        Me.GroupControl6.Controls.Add(Me.picBack)
        Me.GroupControl6.Controls.Add(Me.btnOpen1)
        Me.GroupControl6.Controls.Add(Me.btnClear1)
        Me.GroupControl6.Controls.Add(Me.btnSave2)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.AutoSize = True
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Text = "Back"
        Me.GroupControl2.Controls.Add(Me.picSide)
        Me.GroupControl2.Controls.Add(Me.btnOpen2)
        Me.GroupControl2.Controls.Add(Me.btnClear2)
        Me.GroupControl2.Controls.Add(Me.btnSave3)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.AutoSize = True
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Text = "Side"
        Me.picFront.Location = New System.Drawing.Point(8, 26)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(240, 240)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.Location = New System.Drawing.Point(8, 26)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(240, 240)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSide.Location = New System.Drawing.Point(8, 26)
        Me.picSide.Name = "picSide"
        Me.picSide.Size = New System.Drawing.Size(240, 240)
        Me.picSide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnOpen0.Location = New System.Drawing.Point(8, 272)
        Me.btnOpen0.Name = "btnOpen0"
        Me.btnOpen0.Size = New System.Drawing.Size(75, 24)
        Me.btnOpen0.Tag = 1
        Me.btnOpen0.Text = "Open"
        Me.btnClear0.Location = New System.Drawing.Point(88, 272)
        Me.btnClear0.Name = "btnClear0"
        Me.btnClear0.Size = New System.Drawing.Size(75, 24)
        Me.btnClear0.Tag = 1
        Me.btnClear0.Text = "Clear"
        Me.btnSave1.Location = New System.Drawing.Point(168, 272)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Size = New System.Drawing.Size(75, 24)
        Me.btnSave1.Tag = 1
        Me.btnSave1.Text = "Save"
        Me.btnSave1.Visible = False
        Me.btnOpen1.Location = New System.Drawing.Point(8, 272)
        Me.btnOpen1.Name = "btnOpen1"
        Me.btnOpen1.Size = New System.Drawing.Size(75, 24)
        Me.btnOpen1.Tag = 2
        Me.btnOpen1.Text = "Open"
        Me.btnClear1.Location = New System.Drawing.Point(88, 272)
        Me.btnClear1.Name = "btnClear1"
        Me.btnClear1.Size = New System.Drawing.Size(75, 24)
        Me.btnClear1.Tag = 2
        Me.btnClear1.Text = "Clear"
        Me.btnSave2.Location = New System.Drawing.Point(168, 272)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(75, 24)
        Me.btnSave2.Tag = 2
        Me.btnSave2.Text = "Save"
        Me.btnSave2.Visible = False
        Me.btnOpen2.Location = New System.Drawing.Point(8, 272)
        Me.btnOpen2.Name = "btnOpen2"
        Me.btnOpen2.Size = New System.Drawing.Size(75, 24)
        Me.btnOpen2.Tag = 3
        Me.btnOpen2.Text = "Open"
        Me.btnClear2.Location = New System.Drawing.Point(88, 272)
        Me.btnClear2.Name = "btnClear2"
        Me.btnClear2.Size = New System.Drawing.Size(75, 24)
        Me.btnClear2.Tag = 3
        Me.btnClear2.Text = "Clear"
        Me.btnSave3.Location = New System.Drawing.Point(168, 272)
        Me.btnSave3.Name = "btnSave3"
        Me.btnSave3.Size = New System.Drawing.Size(75, 24)
        Me.btnSave3.Tag = 3
        Me.btnSave3.Text = "Save"
        Me.btnSave3.Visible = False
        Me.GroupControl3.Controls.Add(Me.picStylePicBack)
        Me.GroupControl3.Controls.Add(Me.picStylePicFront)
        Me.GroupControl3.Controls.Add(Me.PictureBox2)
        Me.GroupControl3.Controls.Add(Me.PictureBox1)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Text = "Style"
        Me.PictureBox1.Location = New System.Drawing.Point(8, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.Location = New System.Drawing.Point(268, 26)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.picStylePicFront.Location = New System.Drawing.Point(28, 26)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(220, 220)
        Me.picStylePicFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picStylePicBack.Location = New System.Drawing.Point(288, 26)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(220, 220)
        Me.picStylePicBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'tabNotes: the Tag of each text box is its slot in ClickedTextBox
        '
        Me.tabNotes.Controls.Add(Me.XtraScrollableControl7)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Text = "Notes"
        Me.XtraScrollableControl7.Controls.Add(Me.GroupControl9)
        Me.XtraScrollableControl7.Controls.Add(Me.GroupControl10)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(1000, 120)
        Me.GroupControl10.Text = "Style Description"
        Me.txtStyleDescription.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.Tag = 0
        Me.GroupControl9.Controls.Add(Me.txtNotes)
        Me.GroupControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Text = "Notes"
        Me.txtNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Tag = 1
        '
        'tabYardage: the layout picked in cmbLayouts, its details, the fabric and the swatch
        '
        Me.tabYardage.Controls.Add(Me.XtraScrollableControl8)
        Me.tabYardage.Controls.Add(Me.XtraScrollableControl9)
        Me.tabYardage.Name = "tabYardage"
        Me.tabYardage.Text = "Yardage"
        Me.XtraScrollableControl9.Controls.Add(Me.grpSwatch)
        Me.XtraScrollableControl9.Controls.Add(Me.grpFabricDesc)
        Me.XtraScrollableControl9.Controls.Add(Me.grpLayoutDetails)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Left
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(300, 700)
        Me.grpLayoutDetails.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.cmbLayouts, Me.Label1, Me.lblWidth, Me.lblUnits0, Me.Label5, Me.lblLength, Me.lblUnits1, Me.Label8, Me.lblLengthYds, Me.lblUnits2, Me.Label6, Me.lblTop, Me.lblSelvage0, Me.Label9, Me.lblBottom, Me.lblSelvage1, Me.lblSpreadType, Me.Label10, Me.Label2, Me.btnSaveLayout})
        Me.grpLayoutDetails.Location = New System.Drawing.Point(4, 4)
        Me.grpLayoutDetails.Name = "grpLayoutDetails"
        Me.grpLayoutDetails.Size = New System.Drawing.Size(290, 290)
        Me.grpLayoutDetails.Text = "Layout Details"
        Me.Label3.Location = New System.Drawing.Point(8, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Text = "Layout:"
        Me.cmbLayouts.Location = New System.Drawing.Point(80, 26)
        Me.cmbLayouts.Name = "cmbLayouts"
        Me.cmbLayouts.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Location = New System.Drawing.Point(8, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "Fabric width:"
        Me.lblWidth.Location = New System.Drawing.Point(120, 60)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(80, 20)
        Me.lblUnits0.Location = New System.Drawing.Point(204, 60)
        Me.lblUnits0.Name = "lblUnits0"
        Me.lblUnits0.Size = New System.Drawing.Size(60, 20)
        Me.Label5.Location = New System.Drawing.Point(8, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.Text = "Fabric length:"
        Me.lblLength.Location = New System.Drawing.Point(120, 86)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(80, 20)
        Me.lblUnits1.Location = New System.Drawing.Point(204, 86)
        Me.lblUnits1.Name = "lblUnits1"
        Me.lblUnits1.Size = New System.Drawing.Size(60, 20)
        Me.Label8.Location = New System.Drawing.Point(8, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.Text = "Yardage:"
        Me.lblLengthYds.Location = New System.Drawing.Point(120, 112)
        Me.lblLengthYds.Name = "lblLengthYds"
        Me.lblLengthYds.Size = New System.Drawing.Size(80, 20)
        Me.lblUnits2.Location = New System.Drawing.Point(204, 112)
        Me.lblUnits2.Name = "lblUnits2"
        Me.lblUnits2.Size = New System.Drawing.Size(60, 20)
        Me.Label6.Location = New System.Drawing.Point(8, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.Text = "Top selvage:"
        Me.lblTop.Location = New System.Drawing.Point(120, 138)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(80, 20)
        Me.lblSelvage0.Location = New System.Drawing.Point(204, 138)
        Me.lblSelvage0.Name = "lblSelvage0"
        Me.lblSelvage0.Size = New System.Drawing.Size(60, 20)
        Me.Label9.Location = New System.Drawing.Point(8, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.Text = "Bottom selvage:"
        Me.lblBottom.Location = New System.Drawing.Point(120, 164)
        Me.lblBottom.Name = "lblBottom"
        Me.lblBottom.Size = New System.Drawing.Size(80, 20)
        Me.lblSelvage1.Location = New System.Drawing.Point(204, 164)
        Me.lblSelvage1.Name = "lblSelvage1"
        Me.lblSelvage1.Size = New System.Drawing.Size(60, 20)
        Me.lblSpreadType.Location = New System.Drawing.Point(8, 190)
        Me.lblSpreadType.Name = "lblSpreadType"
        Me.lblSpreadType.Size = New System.Drawing.Size(270, 20)
        Me.lblSpreadType.Text = "Spread Type:"
        Me.Label10.Location = New System.Drawing.Point(8, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(270, 20)
        Me.Label10.Text = "Layouts are made in the Yardage Calculator."
        Me.Label2.Location = New System.Drawing.Point(8, 236)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(270, 16)
        Me.btnSaveLayout.Location = New System.Drawing.Point(8, 256)
        Me.btnSaveLayout.Name = "btnSaveLayout"
        Me.btnSaveLayout.Size = New System.Drawing.Size(120, 26)
        Me.btnSaveLayout.Text = "Save Layout"
        Me.grpFabricDesc.Controls.Add(Me.txtFabrics)
        Me.grpFabricDesc.Location = New System.Drawing.Point(4, 298)
        Me.grpFabricDesc.Name = "grpFabricDesc"
        Me.grpFabricDesc.Size = New System.Drawing.Size(290, 120)
        Me.grpFabricDesc.Text = "Fabric"
        Me.txtFabrics.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtFabrics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFabrics.Multiline = True
        Me.txtFabrics.Name = "txtFabrics"
        Me.txtFabrics.Tag = 2
        Me.grpSwatch.Controls.Add(Me.picSwatch)
        Me.grpSwatch.Controls.Add(Me.btnOpenSwatch)
        Me.grpSwatch.Controls.Add(Me.btnClearSwatch)
        Me.grpSwatch.Location = New System.Drawing.Point(4, 422)
        Me.grpSwatch.Name = "grpSwatch"
        Me.grpSwatch.Size = New System.Drawing.Size(290, 270)
        Me.grpSwatch.Text = "Swatch"
        Me.picSwatch.Location = New System.Drawing.Point(8, 26)
        Me.picSwatch.Name = "picSwatch"
        Me.picSwatch.Size = New System.Drawing.Size(200, 200)
        Me.picSwatch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnOpenSwatch.Location = New System.Drawing.Point(8, 234)
        Me.btnOpenSwatch.Name = "btnOpenSwatch"
        Me.btnOpenSwatch.Size = New System.Drawing.Size(75, 24)
        Me.btnOpenSwatch.Tag = 4
        Me.btnOpenSwatch.Text = "Open"
        Me.btnClearSwatch.Location = New System.Drawing.Point(88, 234)
        Me.btnClearSwatch.Name = "btnClearSwatch"
        Me.btnClearSwatch.Size = New System.Drawing.Size(75, 24)
        Me.btnClearSwatch.Tag = 4
        Me.btnClearSwatch.Text = "Clear"
        Me.XtraScrollableControl8.Controls.Add(Me.grpLayoutPic)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.grpLayoutPic.Controls.Add(Me.CADLayout)
        Me.grpLayoutPic.Controls.Add(Me.btnZoomAll)
        Me.grpLayoutPic.Controls.Add(Me.btnZoomWin)
        Me.grpLayoutPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpLayoutPic.Name = "grpLayoutPic"
        Me.grpLayoutPic.Text = "Layout"
        Me.CADLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CADLayout.Location = New System.Drawing.Point(8, 58)
        Me.CADLayout.Name = "CADLayout"
        Me.CADLayout.Size = New System.Drawing.Size(680, 600)
        Me.btnZoomAll.Location = New System.Drawing.Point(8, 26)
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.Size = New System.Drawing.Size(90, 26)
        Me.btnZoomAll.Text = "Zoom All"
        Me.btnZoomWin.Location = New System.Drawing.Point(104, 26)
        Me.btnZoomWin.Name = "btnZoomWin"
        Me.btnZoomWin.Size = New System.Drawing.Size(90, 26)
        Me.btnZoomWin.Text = "Zoom Window"
        '
        'tabYardageSummary
        '
        Me.tabYardageSummary.Controls.Add(Me.XtraScrollableControl1)
        Me.tabYardageSummary.Name = "tabYardageSummary"
        Me.tabYardageSummary.Text = "Yardage Summary"
        Me.XtraScrollableControl1.Controls.Add(Me.rtfYardage)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.rtfYardage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfYardage.MenuManager = Me.barTools
        Me.rtfYardage.Name = "rtfYardage"
        Me.rtfYardage.ReadOnly = True
        '
        'frmCatalog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1285, 803)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.XtraScrollableControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmCatalog"
        Me.Text = "Catalog"
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkStyleActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShowAllStyles As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents tabGuideSheet As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabPhotos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpSwatch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picSwatch As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents tabNotes As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicFront As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicBack As System.Windows.Forms.PictureBox
    Friend WithEvents tabCatalog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picSide As System.Windows.Forms.PictureBox
    Friend WithEvents webCatalog As System.Windows.Forms.WebBrowser
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents navbarGarments As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabYardage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents grpLayoutDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblBottom As System.Windows.Forms.Label
    Friend WithEvents lblUnits0 As System.Windows.Forms.Label
    Friend WithEvents lblUnits1 As System.Windows.Forms.Label
    Friend WithEvents lblSelvage1 As System.Windows.Forms.Label
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSelvage0 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSpreadType As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpLayoutPic As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CADLayout As CADEngine.NET.CADControl
    Friend WithEvents cmbLayouts As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen0 As DevExpress.XtraEditors.SimpleButton
End Class
