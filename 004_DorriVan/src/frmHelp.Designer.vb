<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabCenter = New DevExpress.XtraTab.XtraTabPage()
        Me.webCenter = New System.Windows.Forms.WebBrowser()
        Me.tabContents = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.tvContents = New System.Windows.Forms.TreeView()
        Me.ListImages = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.webContents = New System.Windows.Forms.WebBrowser()
        Me.tabHelpIndex = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.tvIndex = New System.Windows.Forms.TreeView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.webIndex = New System.Windows.Forms.WebBrowser()
        Me.tabFit = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.tvFit = New System.Windows.Forms.TreeView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.webFit = New System.Windows.Forms.WebBrowser()
        Me.tabArticles = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.tvArticles = New System.Windows.Forms.TreeView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.webArticles = New System.Windows.Forms.WebBrowser()
        Me.tabVideos = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.tvVideos = New System.Windows.Forms.TreeView()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.tbGuides = New DevExpress.XtraBars.BarSubItem()
        Me.tbHelpGuide = New DevExpress.XtraBars.BarButtonItem()
        Me.tbMeasureGuide = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSupport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEUlA = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomIn = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomOut = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDone = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.tbSettingsGuide = New DevExpress.XtraBars.BarButtonItem()
        Me.chkWPM = New DevExpress.XtraBars.BarCheckItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemSearchControl1 = New DevExpress.XtraEditors.Repository.RepositoryItemSearchControl()
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.webSettings = New System.Windows.Forms.WebBrowser()
        Me.tvSettings = New System.Windows.Forms.TreeView()
        Me.tabSewingHelp = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.webGlossary = New System.Windows.Forms.WebBrowser()
        Me.tvGlossary = New System.Windows.Forms.TreeView()
        Me.tabRTF = New DevExpress.XtraTab.XtraTabPage()
        Me.rtfHelp = New DevExpress.XtraRichEdit.RichEditControl()
        Me.tabWebPrint = New DevExpress.XtraTab.XtraTabPage()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.btnPrintHandbook = New DevExpress.XtraEditors.SimpleButton()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink2 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink3 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.webVideos = New System.Windows.Forms.WebBrowser()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabCenter.SuspendLayout()
        Me.tabContents.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.tabHelpIndex.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.tabFit.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.tabArticles.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.tabVideos.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettings.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.tabSewingHelp.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.tabRTF.SuspendLayout()
        Me.tabWebPrint.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.Appearance.BackColor = System.Drawing.Color.White
        Me.tabAll.Appearance.Options.UseBackColor = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(5, 35)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(5)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabCenter
        Me.tabAll.Size = New System.Drawing.Size(1218, 708)
        Me.tabAll.TabIndex = 23
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabCenter, Me.tabContents, Me.tabHelpIndex, Me.tabFit, Me.tabArticles, Me.tabVideos, Me.tabSettings, Me.tabSewingHelp, Me.tabRTF, Me.tabWebPrint})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabCenter
        '
        Me.tabCenter.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabCenter.Appearance.Header.Options.UseFont = True
        Me.tabCenter.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCenter.Appearance.HeaderActive.Options.UseFont = True
        Me.tabCenter.Controls.Add(Me.webCenter)
        Me.tabCenter.ImageOptions.Image = CType(resources.GetObject("tabCenter.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCenter.Name = "tabCenter"
        Me.tabCenter.Size = New System.Drawing.Size(1216, 664)
        Me.tabCenter.Text = "Help Center"
        '
        'webCenter
        '
        Me.webCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCenter.IsWebBrowserContextMenuEnabled = False
        Me.webCenter.Location = New System.Drawing.Point(0, 0)
        Me.webCenter.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webCenter.Name = "webCenter"
        Me.webCenter.ScriptErrorsSuppressed = True
        Me.webCenter.Size = New System.Drawing.Size(1216, 664)
        Me.webCenter.TabIndex = 331
        '
        'tabContents
        '
        Me.tabContents.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabContents.Appearance.Header.Options.UseFont = True
        Me.tabContents.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabContents.Appearance.HeaderActive.Options.UseFont = True
        Me.tabContents.Controls.Add(Me.XtraScrollableControl1)
        Me.tabContents.ImageOptions.Image = CType(resources.GetObject("tabContents.ImageOptions.Image"), System.Drawing.Image)
        Me.tabContents.Name = "tabContents"
        Me.tabContents.Size = New System.Drawing.Size(1216, 664)
        Me.tabContents.Text = "Contents"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.TableLayoutPanel2)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1216, 664)
        Me.XtraScrollableControl1.TabIndex = 331
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.tvContents, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl4, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1216, 664)
        Me.TableLayoutPanel2.TabIndex = 331
        '
        'tvContents
        '
        Me.tvContents.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvContents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvContents.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvContents.ImageIndex = 0
        Me.tvContents.ImageList = Me.ListImages
        Me.tvContents.Location = New System.Drawing.Point(15, 15)
        Me.tvContents.Margin = New System.Windows.Forms.Padding(15)
        Me.tvContents.Name = "tvContents"
        Me.tvContents.SelectedImageIndex = 0
        Me.tvContents.Size = New System.Drawing.Size(270, 634)
        Me.tvContents.TabIndex = 332
        '
        'ListImages
        '
        Me.ListImages.ImageStream = CType(resources.GetObject("ListImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ListImages.Images.SetKeyName(0, "B0.png")
        Me.ListImages.Images.SetKeyName(1, "B10.png")
        Me.ListImages.Images.SetKeyName(2, "B9.png")
        Me.ListImages.Images.SetKeyName(3, "B2.png")
        Me.ListImages.Images.SetKeyName(4, "B3.png")
        Me.ListImages.Images.SetKeyName(5, "B5.png")
        Me.ListImages.Images.SetKeyName(6, "B4.png")
        Me.ListImages.Images.SetKeyName(7, "B6.png")
        Me.ListImages.Images.SetKeyName(8, "B7.png")
        Me.ListImages.Images.SetKeyName(9, "B8.png")
        Me.ListImages.Images.SetKeyName(10, "B1.png")
        Me.ListImages.Images.SetKeyName(11, "B11.png")
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.webContents)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(303, 3)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(910, 658)
        Me.PanelControl4.TabIndex = 333
        '
        'webContents
        '
        Me.webContents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webContents.IsWebBrowserContextMenuEnabled = False
        Me.webContents.Location = New System.Drawing.Point(2, 2)
        Me.webContents.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webContents.Name = "webContents"
        Me.webContents.ScriptErrorsSuppressed = True
        Me.webContents.Size = New System.Drawing.Size(906, 654)
        Me.webContents.TabIndex = 332
        '
        'tabHelpIndex
        '
        Me.tabHelpIndex.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabHelpIndex.Appearance.Header.Options.UseFont = True
        Me.tabHelpIndex.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabHelpIndex.Appearance.HeaderActive.Options.UseFont = True
        Me.tabHelpIndex.Controls.Add(Me.TableLayoutPanel4)
        Me.tabHelpIndex.ImageOptions.Image = CType(resources.GetObject("tabHelpIndex.ImageOptions.Image"), System.Drawing.Image)
        Me.tabHelpIndex.Name = "tabHelpIndex"
        Me.tabHelpIndex.Size = New System.Drawing.Size(1216, 664)
        Me.tabHelpIndex.Text = "Index"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 336.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.tvIndex, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PanelControl3, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1216, 664)
        Me.TableLayoutPanel4.TabIndex = 332
        '
        'tvIndex
        '
        Me.tvIndex.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvIndex.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvIndex.ImageIndex = 0
        Me.tvIndex.ImageList = Me.ListImages
        Me.tvIndex.Location = New System.Drawing.Point(15, 15)
        Me.tvIndex.Margin = New System.Windows.Forms.Padding(15)
        Me.tvIndex.Name = "tvIndex"
        Me.tvIndex.SelectedImageIndex = 0
        Me.tvIndex.Size = New System.Drawing.Size(306, 634)
        Me.tvIndex.TabIndex = 330
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.webIndex)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(339, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(874, 658)
        Me.PanelControl3.TabIndex = 331
        '
        'webIndex
        '
        Me.webIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webIndex.IsWebBrowserContextMenuEnabled = False
        Me.webIndex.Location = New System.Drawing.Point(2, 2)
        Me.webIndex.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webIndex.Name = "webIndex"
        Me.webIndex.ScriptErrorsSuppressed = True
        Me.webIndex.Size = New System.Drawing.Size(870, 654)
        Me.webIndex.TabIndex = 332
        '
        'tabFit
        '
        Me.tabFit.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabFit.Appearance.HeaderActive.Options.UseFont = True
        Me.tabFit.Controls.Add(Me.TableLayoutPanel8)
        Me.tabFit.ImageOptions.Image = CType(resources.GetObject("tabFit.ImageOptions.Image"), System.Drawing.Image)
        Me.tabFit.Name = "tabFit"
        Me.tabFit.Size = New System.Drawing.Size(1216, 664)
        Me.tabFit.Text = "Get Fit"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.tvFit, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.PanelControl2, 1, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(1216, 664)
        Me.TableLayoutPanel8.TabIndex = 332
        '
        'tvFit
        '
        Me.tvFit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvFit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFit.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvFit.ImageIndex = 0
        Me.tvFit.ImageList = Me.ListImages
        Me.tvFit.Location = New System.Drawing.Point(15, 15)
        Me.tvFit.Margin = New System.Windows.Forms.Padding(15)
        Me.tvFit.Name = "tvFit"
        Me.tvFit.SelectedImageIndex = 0
        Me.tvFit.Size = New System.Drawing.Size(270, 634)
        Me.tvFit.TabIndex = 332
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.webFit)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(303, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(910, 658)
        Me.PanelControl2.TabIndex = 333
        '
        'webFit
        '
        Me.webFit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webFit.IsWebBrowserContextMenuEnabled = False
        Me.webFit.Location = New System.Drawing.Point(2, 2)
        Me.webFit.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webFit.Name = "webFit"
        Me.webFit.ScriptErrorsSuppressed = True
        Me.webFit.Size = New System.Drawing.Size(906, 654)
        Me.webFit.TabIndex = 334
        '
        'tabArticles
        '
        Me.tabArticles.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabArticles.Appearance.Header.Options.UseFont = True
        Me.tabArticles.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabArticles.Appearance.HeaderActive.Options.UseFont = True
        Me.tabArticles.Controls.Add(Me.XtraScrollableControl2)
        Me.tabArticles.ImageOptions.Image = CType(resources.GetObject("tabArticles.ImageOptions.Image"), System.Drawing.Image)
        Me.tabArticles.Name = "tabArticles"
        Me.tabArticles.Size = New System.Drawing.Size(1216, 664)
        Me.tabArticles.Text = "Articles"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.TableLayoutPanel5)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1216, 664)
        Me.XtraScrollableControl2.TabIndex = 331
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 287.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.tvArticles, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.PanelControl1, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(1216, 664)
        Me.TableLayoutPanel5.TabIndex = 333
        '
        'tvArticles
        '
        Me.tvArticles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvArticles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvArticles.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvArticles.ImageIndex = 0
        Me.tvArticles.ImageList = Me.ListImages
        Me.tvArticles.Location = New System.Drawing.Point(15, 15)
        Me.tvArticles.Margin = New System.Windows.Forms.Padding(15)
        Me.tvArticles.Name = "tvArticles"
        Me.tvArticles.SelectedImageIndex = 0
        Me.tvArticles.Size = New System.Drawing.Size(257, 634)
        Me.tvArticles.TabIndex = 330
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.webArticles)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(290, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(923, 658)
        Me.PanelControl1.TabIndex = 331
        '
        'webArticles
        '
        Me.webArticles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webArticles.IsWebBrowserContextMenuEnabled = False
        Me.webArticles.Location = New System.Drawing.Point(2, 2)
        Me.webArticles.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webArticles.Name = "webArticles"
        Me.webArticles.ScriptErrorsSuppressed = True
        Me.webArticles.Size = New System.Drawing.Size(919, 654)
        Me.webArticles.TabIndex = 332
        '
        'tabVideos
        '
        Me.tabVideos.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabVideos.Appearance.Header.Options.UseFont = True
        Me.tabVideos.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabVideos.Appearance.HeaderActive.Options.UseFont = True
        Me.tabVideos.Controls.Add(Me.XtraScrollableControl4)
        Me.tabVideos.ImageOptions.Image = CType(resources.GetObject("tabVideos.ImageOptions.Image"), System.Drawing.Image)
        Me.tabVideos.Name = "tabVideos"
        Me.tabVideos.Size = New System.Drawing.Size(1216, 664)
        Me.tabVideos.Text = "Videos"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.TableLayoutPanel6)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(1216, 664)
        Me.XtraScrollableControl4.TabIndex = 331
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 335.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.PanelControl5, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.tvVideos, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(1216, 664)
        Me.TableLayoutPanel6.TabIndex = 330
        '
        'tvVideos
        '
        Me.tvVideos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvVideos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvVideos.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvVideos.ImageIndex = 0
        Me.tvVideos.ImageList = Me.ListImages
        Me.tvVideos.Location = New System.Drawing.Point(15, 15)
        Me.tvVideos.Margin = New System.Windows.Forms.Padding(15)
        Me.tvVideos.Name = "tvVideos"
        Me.tvVideos.SelectedImageIndex = 0
        Me.tvVideos.Size = New System.Drawing.Size(305, 634)
        Me.tvVideos.TabIndex = 329
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbHelpGuide, Me.tbMeasureGuide, Me.tbSettingsGuide, Me.tbGuides, Me.tbDone, Me.tbSupport, Me.tbPrint, Me.lblScreen, Me.chkWPM, Me.btnEUlA, Me.btnSave, Me.btnZoomIn, Me.btnZoomOut})
        Me.barTools.MaxItemId = 25
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemSearchControl1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuides, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSupport, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEUlA, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnZoomIn, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnZoomOut, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Help"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbGuides
        '
        Me.tbGuides.Caption = "PDF Guides"
        Me.tbGuides.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbGuides.Id = 5
        Me.tbGuides.ImageOptions.Image = CType(resources.GetObject("tbGuides.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGuides.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGuides.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGuides.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGuides.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbGuides.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbHelpGuide), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbMeasureGuide, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.tbGuides.Name = "tbGuides"
        '
        'tbHelpGuide
        '
        Me.tbHelpGuide.Caption = "Help Guide"
        Me.tbHelpGuide.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbHelpGuide.Id = 0
        Me.tbHelpGuide.ImageOptions.Image = CType(resources.GetObject("tbHelpGuide.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHelpGuide.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelpGuide.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHelpGuide.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelpGuide.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHelpGuide.Name = "tbHelpGuide"
        Me.tbHelpGuide.Tag = ""
        '
        'tbMeasureGuide
        '
        Me.tbMeasureGuide.Caption = "Measuring/Fit Guide"
        Me.tbMeasureGuide.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbMeasureGuide.Id = 1
        Me.tbMeasureGuide.ImageOptions.Image = CType(resources.GetObject("tbMeasureGuide.ImageOptions.Image"), System.Drawing.Image)
        Me.tbMeasureGuide.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMeasureGuide.ItemAppearance.Normal.Options.UseFont = True
        Me.tbMeasureGuide.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMeasureGuide.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbMeasureGuide.Name = "tbMeasureGuide"
        Me.tbMeasureGuide.Tag = ""
        '
        'tbSupport
        '
        Me.tbSupport.Caption = "Support Ticket"
        Me.tbSupport.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSupport.Id = 8
        Me.tbSupport.ImageOptions.Image = CType(resources.GetObject("tbSupport.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSupport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSupport.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSupport.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSupport.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSupport.Name = "tbSupport"
        Me.tbSupport.Tag = ""
        '
        'btnEUlA
        '
        Me.btnEUlA.Caption = "EULA"
        Me.btnEUlA.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnEUlA.Id = 21
        Me.btnEUlA.ImageOptions.Image = CType(resources.GetObject("btnEUlA.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEUlA.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnEUlA.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEUlA.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnEUlA.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnEUlA.Name = "btnEUlA"
        '
        'tbPrint
        '
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbPrint.Enabled = False
        Me.tbPrint.Id = 12
        Me.tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.tbPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.tbPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = ""
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Caption = "Zoom In"
        Me.btnZoomIn.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnZoomIn.Enabled = False
        Me.btnZoomIn.Id = 23
        Me.btnZoomIn.ImageOptions.Image = CType(resources.GetObject("btnZoomIn.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomIn.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnZoomIn.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomIn.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnZoomIn.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomIn.Name = "btnZoomIn"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Caption = "Zoom Out"
        Me.btnZoomOut.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnZoomOut.Enabled = False
        Me.btnZoomOut.Id = 24
        Me.btnZoomOut.ImageOptions.Image = CType(resources.GetObject("btnZoomOut.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomOut.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnZoomOut.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomOut.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnZoomOut.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomOut.Name = "btnZoomOut"
        '
        'tbDone
        '
        Me.tbDone.Caption = "Done"
        Me.tbDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbDone.Id = 6
        Me.tbDone.ImageOptions.Image = CType(resources.GetObject("tbDone.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDone.Name = "tbDone"
        Me.tbDone.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 22
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1228, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 797)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1228, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 748)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1228, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 748)
        '
        'tbSettingsGuide
        '
        Me.tbSettingsGuide.Caption = "Settings Guide"
        Me.tbSettingsGuide.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbSettingsGuide.Id = 2
        Me.tbSettingsGuide.ImageOptions.Image = CType(resources.GetObject("tbSettingsGuide.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSettingsGuide.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSettingsGuide.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSettingsGuide.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSettingsGuide.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSettingsGuide.Name = "tbSettingsGuide"
        Me.tbSettingsGuide.Tag = ""
        '
        'chkWPM
        '
        Me.chkWPM.Caption = "WPM"
        Me.chkWPM.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.chkWPM.Enabled = False
        Me.chkWPM.Id = 19
        Me.chkWPM.ImageOptions.Image = CType(resources.GetObject("chkWPM.ImageOptions.Image"), System.Drawing.Image)
        Me.chkWPM.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkWPM.ItemAppearance.Normal.Options.UseFont = True
        Me.chkWPM.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkWPM.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkWPM.Name = "chkWPM"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemSearchControl1
        '
        Me.RepositoryItemSearchControl1.AutoHeight = False
        Me.RepositoryItemSearchControl1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.RepositoryItemSearchControl1.Name = "RepositoryItemSearchControl1"
        '
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.XtraScrollableControl3)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(1216, 664)
        Me.tabSettings.Text = "Style Settings"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Controls.Add(Me.TableLayoutPanel3)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(1216, 664)
        Me.XtraScrollableControl3.TabIndex = 330
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.webSettings, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.tvSettings, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1216, 664)
        Me.TableLayoutPanel3.TabIndex = 330
        '
        'webSettings
        '
        Me.webSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSettings.IsWebBrowserContextMenuEnabled = False
        Me.webSettings.Location = New System.Drawing.Point(293, 3)
        Me.webSettings.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webSettings.Name = "webSettings"
        Me.webSettings.ScriptErrorsSuppressed = True
        Me.webSettings.Size = New System.Drawing.Size(920, 658)
        Me.webSettings.TabIndex = 330
        '
        'tvSettings
        '
        Me.tvSettings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSettings.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvSettings.ImageIndex = 0
        Me.tvSettings.ImageList = Me.ListImages
        Me.tvSettings.Location = New System.Drawing.Point(15, 15)
        Me.tvSettings.Margin = New System.Windows.Forms.Padding(15)
        Me.tvSettings.Name = "tvSettings"
        Me.tvSettings.SelectedImageIndex = 0
        Me.tvSettings.Size = New System.Drawing.Size(260, 634)
        Me.tvSettings.TabIndex = 329
        '
        'tabSewingHelp
        '
        Me.tabSewingHelp.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSewingHelp.Appearance.Header.Options.UseFont = True
        Me.tabSewingHelp.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabSewingHelp.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSewingHelp.Controls.Add(Me.TableLayoutPanel7)
        Me.tabSewingHelp.ImageOptions.Image = CType(resources.GetObject("tabSewingHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSewingHelp.Name = "tabSewingHelp"
        Me.tabSewingHelp.Size = New System.Drawing.Size(1216, 664)
        Me.tabSewingHelp.Text = "Sewing Help"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.webGlossary, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.tvGlossary, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(1216, 664)
        Me.TableLayoutPanel7.TabIndex = 333
        '
        'webGlossary
        '
        Me.webGlossary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webGlossary.IsWebBrowserContextMenuEnabled = False
        Me.webGlossary.Location = New System.Drawing.Point(303, 3)
        Me.webGlossary.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webGlossary.Name = "webGlossary"
        Me.webGlossary.ScriptErrorsSuppressed = True
        Me.webGlossary.Size = New System.Drawing.Size(910, 658)
        Me.webGlossary.TabIndex = 331
        '
        'tvGlossary
        '
        Me.tvGlossary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvGlossary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvGlossary.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvGlossary.ImageIndex = 0
        Me.tvGlossary.ImageList = Me.ListImages
        Me.tvGlossary.Location = New System.Drawing.Point(15, 15)
        Me.tvGlossary.Margin = New System.Windows.Forms.Padding(15)
        Me.tvGlossary.Name = "tvGlossary"
        Me.tvGlossary.SelectedImageIndex = 0
        Me.tvGlossary.Size = New System.Drawing.Size(270, 634)
        Me.tvGlossary.TabIndex = 330
        '
        'tabRTF
        '
        Me.tabRTF.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabRTF.Appearance.Header.Options.UseFont = True
        Me.tabRTF.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabRTF.Appearance.HeaderActive.Options.UseFont = True
        Me.tabRTF.Controls.Add(Me.rtfHelp)
        Me.tabRTF.Name = "tabRTF"
        Me.tabRTF.PageVisible = False
        Me.tabRTF.Size = New System.Drawing.Size(1216, 664)
        Me.tabRTF.Text = "RTF"
        '
        'rtfHelp
        '
        Me.rtfHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfHelp.Location = New System.Drawing.Point(0, 0)
        Me.rtfHelp.MenuManager = Me.barTools
        Me.rtfHelp.Name = "rtfHelp"
        Me.rtfHelp.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfHelp.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfHelp.Size = New System.Drawing.Size(1216, 664)
        Me.rtfHelp.TabIndex = 373
        '
        'tabWebPrint
        '
        Me.tabWebPrint.Controls.Add(Me.webPrint)
        Me.tabWebPrint.Name = "tabWebPrint"
        Me.tabWebPrint.PageVisible = False
        Me.tabWebPrint.Size = New System.Drawing.Size(1216, 664)
        Me.tabWebPrint.Text = "Print"
        '
        'webPrint
        '
        Me.webPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webPrint.IsWebBrowserContextMenuEnabled = False
        Me.webPrint.Location = New System.Drawing.Point(0, 0)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.ScriptErrorsSuppressed = True
        Me.webPrint.Size = New System.Drawing.Size(1216, 664)
        Me.webPrint.TabIndex = 333
        '
        'btnPrintHandbook
        '
        Me.btnPrintHandbook.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintHandbook.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintHandbook.Appearance.Options.UseBackColor = True
        Me.btnPrintHandbook.Appearance.Options.UseFont = True
        Me.btnPrintHandbook.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPrintHandbook.Enabled = False
        Me.btnPrintHandbook.ImageOptions.Image = CType(resources.GetObject("btnPrintHandbook.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintHandbook.Location = New System.Drawing.Point(190, 1)
        Me.btnPrintHandbook.Name = "btnPrintHandbook"
        Me.btnPrintHandbook.Size = New System.Drawing.Size(114, 48)
        Me.btnPrintHandbook.TabIndex = 0
        Me.btnPrintHandbook.Text = "Help Guide"
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfHelp
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'PrintableComponentLink2
        '
        Me.PrintableComponentLink2.PrintingSystemBase = Me.PrintingSystem1
        '
        'PrintableComponentLink3
        '
        Me.PrintableComponentLink3.PrintingSystemBase = Me.PrintingSystem1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabAll, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl5, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1228, 748)
        Me.TableLayoutPanel1.TabIndex = 34
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.lblSepHorz)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1222, 24)
        Me.XtraScrollableControl5.TabIndex = 24
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(0, 0)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1222, 2)
        Me.lblSepHorz.TabIndex = 24
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.webVideos)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(338, 3)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(875, 658)
        Me.PanelControl5.TabIndex = 332
        '
        'webVideos
        '
        Me.webVideos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webVideos.IsWebBrowserContextMenuEnabled = False
        Me.webVideos.Location = New System.Drawing.Point(2, 2)
        Me.webVideos.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webVideos.Name = "webVideos"
        Me.webVideos.ScriptErrorsSuppressed = True
        Me.webVideos.Size = New System.Drawing.Size(871, 654)
        Me.webVideos.TabIndex = 332
        '
        'frmHelp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1228, 797)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmHelp.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PatternMaster v8 Help"
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabCenter.ResumeLayout(False)
        Me.tabContents.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.tabHelpIndex.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.tabFit.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.tabArticles.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.tabVideos.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettings.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.tabSewingHelp.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.tabRTF.ResumeLayout(False)
        Me.tabWebPrint.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabContents As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvSettings As TreeView
    Friend WithEvents btnPrintHandbook As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents tabHelpIndex As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents tvIndex As TreeView
    Friend WithEvents webSettings As WebBrowser
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSupport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGuides As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbHelpGuide As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbMeasureGuide As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSettingsGuide As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tabArticles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabVideos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents RepositoryItemSearchControl1 As DevExpress.XtraEditors.Repository.RepositoryItemSearchControl
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tvContents As TreeView
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents TableLayoutPanel6 As TableLayoutPanel
    Friend WithEvents tvVideos As TreeView
    Friend WithEvents chkWPM As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tabCenter As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webCenter As WebBrowser
    Friend WithEvents rtfHelp As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents tabRTF As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSewingHelp As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel
    Friend WithEvents webGlossary As WebBrowser
    Friend WithEvents tvGlossary As TreeView
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents tvArticles As TreeView
    Friend WithEvents btnEUlA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ListImages As ImageList
    Friend WithEvents tabFit As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel8 As TableLayoutPanel
    Friend WithEvents tvFit As TreeView
    Friend WithEvents PrintableComponentLink2 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents PrintableComponentLink3 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents btnZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents webArticles As WebBrowser
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents webFit As WebBrowser
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents webContents As WebBrowser
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents webIndex As WebBrowser
    Friend WithEvents tabWebPrint As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webPrint As WebBrowser
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents webVideos As WebBrowser
End Class
