<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWildStyles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWildStyles))
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.webCatalog = New System.Windows.Forms.WebBrowser()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabCatalog = New DevExpress.XtraTab.XtraTabPage()
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.grpPic = New DevExpress.XtraEditors.GroupControl()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtStyleDescription = New System.Windows.Forms.TextBox()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.navbarGarments = New DevExpress.XtraNavBar.NavBarControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPatterns = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabCatalog.SuspendLayout()
        Me.tabStyle.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPic.SuspendLayout()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 25)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(306, 239)
        Me.CAD3.TabIndex = 0
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 25)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(306, 239)
        Me.CAD2.TabIndex = 0
        '
        'chkExpand
        '
        Me.chkExpand.Location = New System.Drawing.Point(17, 13)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Expand all garment categories"
        Me.chkExpand.Size = New System.Drawing.Size(263, 22)
        Me.chkExpand.TabIndex = 330
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'webCatalog
        '
        Me.webCatalog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCatalog.IsWebBrowserContextMenuEnabled = False
        Me.webCatalog.Location = New System.Drawing.Point(0, 0)
        Me.webCatalog.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webCatalog.Name = "webCatalog"
        Me.webCatalog.Size = New System.Drawing.Size(1062, 661)
        Me.webCatalog.TabIndex = 1
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(314, 79)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabCatalog
        Me.tabAll.Size = New System.Drawing.Size(1064, 705)
        Me.tabAll.TabIndex = 335
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabCatalog, Me.tabStyle})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabCatalog
        '
        Me.tabCatalog.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabCatalog.Appearance.Header.Options.UseFont = True
        Me.tabCatalog.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabCatalog.Appearance.HeaderActive.Options.UseFont = True
        Me.tabCatalog.Controls.Add(Me.webCatalog)
        Me.tabCatalog.ImageOptions.Image = CType(resources.GetObject("tabCatalog.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCatalog.Name = "tabCatalog"
        Me.tabCatalog.Size = New System.Drawing.Size(1062, 661)
        Me.tabCatalog.Text = "View Catalog"
        '
        'tabStyle
        '
        Me.tabStyle.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabStyle.Appearance.Header.Options.UseFont = True
        Me.tabStyle.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabStyle.Appearance.HeaderActive.Options.UseFont = True
        Me.tabStyle.Controls.Add(Me.XtraScrollableControl1)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(1062, 661)
        Me.tabStyle.Text = "View Style"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.CAD1)
        Me.XtraScrollableControl1.Controls.Add(Me.grpPic)
        Me.XtraScrollableControl1.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl1.Controls.Add(Me.GroupControl10)
        Me.XtraScrollableControl1.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1062, 661)
        Me.XtraScrollableControl1.TabIndex = 139
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Location = New System.Drawing.Point(748, 239)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(58, 50)
        Me.CAD1.TabIndex = 139
        Me.CAD1.Visible = False
        '
        'grpPic
        '
        Me.grpPic.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPic.Appearance.Options.UseBackColor = True
        Me.grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPic.AppearanceCaption.Options.UseFont = True
        Me.grpPic.Controls.Add(Me.picFront)
        Me.grpPic.Location = New System.Drawing.Point(20, 12)
        Me.grpPic.Name = "grpPic"
        Me.grpPic.Size = New System.Drawing.Size(362, 538)
        Me.grpPic.TabIndex = 136
        Me.grpPic.Text = "Style"
        '
        'picFront
        '
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(2, 25)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(358, 511)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 125
        Me.picFront.TabStop = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.CAD3)
        Me.GroupControl2.Location = New System.Drawing.Point(398, 284)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(310, 266)
        Me.GroupControl2.TabIndex = 138
        Me.GroupControl2.Text = "Back View"
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Location = New System.Drawing.Point(723, 12)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(310, 209)
        Me.GroupControl10.TabIndex = 135
        Me.GroupControl10.Text = "Style Description"
        '
        'txtStyleDescription
        '
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyleDescription.Location = New System.Drawing.Point(2, 25)
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStyleDescription.Size = New System.Drawing.Size(306, 182)
        Me.txtStyleDescription.TabIndex = 2
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.CAD2)
        Me.GroupControl1.Location = New System.Drawing.Point(398, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(310, 266)
        Me.GroupControl1.TabIndex = 137
        Me.GroupControl1.Text = "Front View"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 311.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabAll, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.422969!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 92.57703!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1381, 787)
        Me.TableLayoutPanel1.TabIndex = 340
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.navbarGarments)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(3, 79)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(305, 705)
        Me.GroupControl3.TabIndex = 140
        Me.GroupControl3.Text = "Garments"
        '
        'navbarGarments
        '
        Me.navbarGarments.Appearance.GroupHeader.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navbarGarments.Appearance.GroupHeader.ForeColor = System.Drawing.Color.DimGray
        Me.navbarGarments.Appearance.GroupHeader.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeader.Options.UseForeColor = True
        Me.navbarGarments.Appearance.GroupHeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navbarGarments.Appearance.GroupHeaderActive.ForeColor = System.Drawing.Color.RoyalBlue
        Me.navbarGarments.Appearance.GroupHeaderActive.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderActive.Options.UseForeColor = True
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.ForeColor = System.Drawing.Color.SaddleBrown
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Options.UseForeColor = True
        Me.navbarGarments.Appearance.GroupHeaderPressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.GroupHeaderPressed.Options.UseFont = True
        Me.navbarGarments.Appearance.Item.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.Item.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.navbarGarments.Appearance.ItemActive.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.navbarGarments.Appearance.ItemHotTracked.ForeColor = System.Drawing.Color.RoyalBlue
        Me.navbarGarments.Appearance.ItemHotTracked.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemHotTracked.Options.UseForeColor = True
        Me.navbarGarments.Appearance.ItemPressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.ItemPressed.Options.UseFont = True
        Me.navbarGarments.BackColor = System.Drawing.Color.Transparent
        Me.navbarGarments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navbarGarments.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.LargeImages = Me.ImageCollection1
        Me.navbarGarments.Location = New System.Drawing.Point(2, 25)
        Me.navbarGarments.Name = "navbarGarments"
        Me.navbarGarments.OptionsNavPane.ExpandedWidth = 301
        Me.navbarGarments.Size = New System.Drawing.Size(301, 678)
        Me.navbarGarments.StoreDefaultPaintStyleName = True
        Me.navbarGarments.TabIndex = 331
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "b1.png")
        Me.ImageCollection1.Images.SetKeyName(1, "b2.png")
        Me.ImageCollection1.Images.SetKeyName(2, "b3.png")
        Me.ImageCollection1.Images.SetKeyName(3, "b4.png")
        Me.ImageCollection1.Images.SetKeyName(4, "b5.png")
        Me.ImageCollection1.Images.SetKeyName(5, "b6.png")
        Me.ImageCollection1.Images.SetKeyName(6, "b7.png")
        Me.ImageCollection1.Images.SetKeyName(7, "b8.png")
        Me.ImageCollection1.Images.SetKeyName(8, "b9.png")
        Me.ImageCollection1.Images.SetKeyName(9, "b11.png")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkExpand)
        Me.Panel1.Location = New System.Drawing.Point(3, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 50)
        Me.Panel1.TabIndex = 336
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnHome, Me.btnPatterns, Me.btnHelp, Me.lblScreen})
        Me.barTools.MaxItemId = 17
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHome, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPatterns, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowCollapse = True
        Me.Bar1.OptionsBar.AllowDelete = True
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Wild Styles"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Disabled.Options.UseFont = True
        Me.lblScreen.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Hovered.Options.UseFont = True
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Pressed.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnHome
        '
        Me.btnHome.Caption = "Home"
        Me.btnHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHome.Id = 6
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnHome.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Tag = ""
        '
        'btnPatterns
        '
        Me.btnPatterns.Caption = "Patterns"
        Me.btnPatterns.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPatterns.Id = 7
        Me.btnPatterns.ImageOptions.Image = CType(resources.GetObject("btnPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPatterns.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPatterns.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnPatterns.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPatterns.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnPatterns.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPatterns.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPatterns.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPatterns.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnPatterns.Name = "btnPatterns"
        Me.btnPatterns.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnDone.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1381, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 836)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1381, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 787)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1381, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 787)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'frmWildStyles
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1381, 836)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmWildStyles.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWildStyles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wild Styles"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabCatalog.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPic.ResumeLayout(False)
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents webCatalog As System.Windows.Forms.WebBrowser
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabStyle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabCatalog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents navbarGarments As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents grpPic As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picFront As PictureBox
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtStyleDescription As TextBox
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPatterns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Panel1 As Panel
End Class
