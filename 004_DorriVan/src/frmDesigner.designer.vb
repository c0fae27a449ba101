<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesigner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesigner))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.navFrame = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.navPage1 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.galleryStyle = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.GalleryControlClient1 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
        Me.navPage2 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.galleryOptions2 = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.GalleryControlClient3 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
        Me.galleryOptions1 = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.GalleryControlClient2 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
        Me.galleryOptions3 = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.GalleryControlClient4 = New DevExpress.XtraBars.Ribbon.GalleryControlClient()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.pnlCAD3 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.pnlCAD2 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.scrollHeader = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReset = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNext = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnPreview = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDraft = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSort = New DevExpress.XtraBars.BarCheckItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.sbSpacer = New DevExpress.XtraBars.BarStaticItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.navFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFrame.SuspendLayout()
        Me.navPage1.SuspendLayout()
        CType(Me.galleryStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.galleryStyle.SuspendLayout()
        Me.navPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.galleryOptions2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.galleryOptions2.SuspendLayout()
        CType(Me.galleryOptions1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.galleryOptions1.SuspendLayout()
        CType(Me.galleryOptions3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.galleryOptions3.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabStyle.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.pnlCAD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCAD3.SuspendLayout()
        CType(Me.pnlCAD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCAD2.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scrollHeader.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.61624!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.38376!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.scrollHeader, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl3, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1700, 784)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.navFrame)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(14, 23)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(916, 758)
        Me.XtraScrollableControl1.TabIndex = 183
        '
        'navFrame
        '
        Me.navFrame.AllowTransitionAnimation = DevExpress.Utils.DefaultBoolean.False
        Me.navFrame.Controls.Add(Me.navPage1)
        Me.navFrame.Controls.Add(Me.navPage2)
        Me.navFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navFrame.Location = New System.Drawing.Point(0, 0)
        Me.navFrame.Name = "navFrame"
        Me.navFrame.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.navPage1, Me.navPage2})
        Me.navFrame.SelectedPage = Me.navPage2
        Me.navFrame.Size = New System.Drawing.Size(916, 758)
        Me.navFrame.TabIndex = 187
        Me.navFrame.Text = "NavigationFrame1"
        Me.navFrame.TransitionAnimationProperties.FrameInterval = 1000
        Me.navFrame.TransitionType = CType(6, DevExpress.Utils.Animation.Transitions)
        '
        'navPage1
        '
        Me.navPage1.Controls.Add(Me.galleryStyle)
        Me.navPage1.Name = "navPage1"
        Me.navPage1.Size = New System.Drawing.Size(916, 758)
        '
        'galleryStyle
        '
        Me.galleryStyle.Controls.Add(Me.GalleryControlClient1)
        Me.galleryStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.galleryStyle.Gallery.Appearance.FilterPanelCaption.ForeColor = System.Drawing.Color.White
        Me.galleryStyle.Gallery.Appearance.FilterPanelCaption.Options.UseForeColor = True
        Me.galleryStyle.Gallery.Appearance.GroupCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryStyle.Gallery.Appearance.GroupCaption.Options.UseFont = True
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Disabled.Options.UseFont = True
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.ForeColor = System.Drawing.Color.White
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseForeColor = True
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.ForeColor = System.Drawing.Color.Black
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseForeColor = True
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.ForeColor = System.Drawing.Color.White
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
        Me.galleryStyle.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseForeColor = True
        Me.galleryStyle.Location = New System.Drawing.Point(0, 0)
        Me.galleryStyle.Margin = New System.Windows.Forms.Padding(2)
        Me.galleryStyle.Name = "galleryStyle"
        Me.galleryStyle.Size = New System.Drawing.Size(916, 758)
        Me.galleryStyle.TabIndex = 183
        Me.galleryStyle.Text = "GalleryControl1"
        '
        'GalleryControlClient1
        '
        Me.GalleryControlClient1.GalleryControl = Me.galleryStyle
        Me.GalleryControlClient1.Location = New System.Drawing.Point(2, 2)
        Me.GalleryControlClient1.Margin = New System.Windows.Forms.Padding(2)
        Me.GalleryControlClient1.Size = New System.Drawing.Size(895, 754)
        '
        'navPage2
        '
        Me.navPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.navPage2.Name = "navPage2"
        Me.navPage2.Size = New System.Drawing.Size(916, 758)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.galleryOptions2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.galleryOptions1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.galleryOptions3, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(916, 758)
        Me.TableLayoutPanel2.TabIndex = 186
        '
        'galleryOptions2
        '
        Me.galleryOptions2.Controls.Add(Me.GalleryControlClient3)
        Me.galleryOptions2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.galleryOptions2.Gallery.Appearance.FilterPanelCaption.ForeColor = System.Drawing.Color.White
        Me.galleryOptions2.Gallery.Appearance.FilterPanelCaption.Options.UseForeColor = True
        Me.galleryOptions2.Gallery.Appearance.GroupCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions2.Gallery.Appearance.GroupCaption.Options.UseFont = True
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Disabled.Options.UseFont = True
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Hovered.ForeColor = System.Drawing.Color.White
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseForeColor = True
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Normal.ForeColor = System.Drawing.Color.Black
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseForeColor = True
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Pressed.ForeColor = System.Drawing.Color.White
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
        Me.galleryOptions2.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseForeColor = True
        Me.galleryOptions2.Location = New System.Drawing.Point(2, 254)
        Me.galleryOptions2.Margin = New System.Windows.Forms.Padding(2)
        Me.galleryOptions2.Name = "galleryOptions2"
        Me.galleryOptions2.Size = New System.Drawing.Size(912, 248)
        Me.galleryOptions2.TabIndex = 185
        Me.galleryOptions2.Text = "GalleryControl1"
        '
        'GalleryControlClient3
        '
        Me.GalleryControlClient3.GalleryControl = Me.galleryOptions2
        Me.GalleryControlClient3.Location = New System.Drawing.Point(2, 2)
        Me.GalleryControlClient3.Margin = New System.Windows.Forms.Padding(2)
        Me.GalleryControlClient3.Size = New System.Drawing.Size(891, 244)
        '
        'galleryOptions1
        '
        Me.galleryOptions1.Controls.Add(Me.GalleryControlClient2)
        Me.galleryOptions1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.galleryOptions1.Gallery.Appearance.FilterPanelCaption.ForeColor = System.Drawing.Color.White
        Me.galleryOptions1.Gallery.Appearance.FilterPanelCaption.Options.UseForeColor = True
        Me.galleryOptions1.Gallery.Appearance.GroupCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions1.Gallery.Appearance.GroupCaption.Options.UseFont = True
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Disabled.Options.UseFont = True
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Hovered.ForeColor = System.Drawing.Color.White
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseForeColor = True
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Normal.ForeColor = System.Drawing.Color.Black
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseForeColor = True
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Pressed.ForeColor = System.Drawing.Color.White
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
        Me.galleryOptions1.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseForeColor = True
        Me.galleryOptions1.Location = New System.Drawing.Point(2, 2)
        Me.galleryOptions1.Margin = New System.Windows.Forms.Padding(2)
        Me.galleryOptions1.Name = "galleryOptions1"
        Me.galleryOptions1.Size = New System.Drawing.Size(912, 248)
        Me.galleryOptions1.TabIndex = 184
        Me.galleryOptions1.Text = "GalleryControl1"
        '
        'GalleryControlClient2
        '
        Me.GalleryControlClient2.GalleryControl = Me.galleryOptions1
        Me.GalleryControlClient2.Location = New System.Drawing.Point(2, 2)
        Me.GalleryControlClient2.Margin = New System.Windows.Forms.Padding(2)
        Me.GalleryControlClient2.Size = New System.Drawing.Size(891, 244)
        '
        'galleryOptions3
        '
        Me.galleryOptions3.Controls.Add(Me.GalleryControlClient4)
        Me.galleryOptions3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.galleryOptions3.Gallery.Appearance.FilterPanelCaption.ForeColor = System.Drawing.Color.White
        Me.galleryOptions3.Gallery.Appearance.FilterPanelCaption.Options.UseForeColor = True
        Me.galleryOptions3.Gallery.Appearance.GroupCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions3.Gallery.Appearance.GroupCaption.Options.UseFont = True
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Disabled.Options.UseFont = True
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Hovered.ForeColor = System.Drawing.Color.White
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseForeColor = True
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Normal.ForeColor = System.Drawing.Color.Black
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseForeColor = True
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Pressed.ForeColor = System.Drawing.Color.White
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
        Me.galleryOptions3.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseForeColor = True
        Me.galleryOptions3.Location = New System.Drawing.Point(2, 506)
        Me.galleryOptions3.Margin = New System.Windows.Forms.Padding(2)
        Me.galleryOptions3.Name = "galleryOptions3"
        Me.galleryOptions3.Size = New System.Drawing.Size(912, 250)
        Me.galleryOptions3.TabIndex = 186
        Me.galleryOptions3.Text = "galleryOptions3"
        '
        'GalleryControlClient4
        '
        Me.GalleryControlClient4.GalleryControl = Me.galleryOptions3
        Me.GalleryControlClient4.Location = New System.Drawing.Point(2, 2)
        Me.GalleryControlClient4.Margin = New System.Windows.Forms.Padding(2)
        Me.GalleryControlClient4.Size = New System.Drawing.Size(891, 246)
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(936, 23)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(761, 758)
        Me.XtraScrollableControl2.TabIndex = 184
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(0, 0)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(761, 758)
        Me.tabAll.TabIndex = 17
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabSummary})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.True
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabStyle
        '
        Me.tabStyle.Controls.Add(Me.XtraScrollableControl4)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(759, 714)
        Me.tabStyle.Tag = "1"
        Me.tabStyle.Text = "Style"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.CAD1)
        Me.XtraScrollableControl4.Controls.Add(Me.pnlCAD3)
        Me.XtraScrollableControl4.Controls.Add(Me.pnlCAD2)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(759, 714)
        Me.XtraScrollableControl4.TabIndex = 124
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Location = New System.Drawing.Point(106, 451)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(509, 270)
        Me.CAD1.TabIndex = 0
        Me.CAD1.Visible = False
        '
        'pnlCAD3
        '
        Me.pnlCAD3.AutoSize = True
        Me.pnlCAD3.Controls.Add(Me.CAD3)
        Me.pnlCAD3.Location = New System.Drawing.Point(350, 20)
        Me.pnlCAD3.Name = "pnlCAD3"
        Me.pnlCAD3.Size = New System.Drawing.Size(325, 400)
        Me.pnlCAD3.TabIndex = 122
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 2)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(321, 396)
        Me.CAD3.TabIndex = 0
        '
        'pnlCAD2
        '
        Me.pnlCAD2.AutoSize = True
        Me.pnlCAD2.Controls.Add(Me.CAD2)
        Me.pnlCAD2.Location = New System.Drawing.Point(13, 20)
        Me.pnlCAD2.Name = "pnlCAD2"
        Me.pnlCAD2.Size = New System.Drawing.Size(325, 400)
        Me.pnlCAD2.TabIndex = 123
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(321, 396)
        Me.CAD2.TabIndex = 0
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabSummary.Controls.Add(Me.picStylePicBack)
        Me.tabSummary.Controls.Add(Me.picStylePicFront)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(759, 714)
        Me.tabSummary.Tag = "2"
        Me.tabSummary.Text = "Style Summary"
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(481, 677)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(53, 21)
        Me.picStylePicBack.TabIndex = 88
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(412, 677)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(63, 21)
        Me.picStylePicFront.TabIndex = 87
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'scrollHeader
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.scrollHeader, 3)
        Me.scrollHeader.Controls.Add(Me.lblSepHorz)
        Me.scrollHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollHeader.Location = New System.Drawing.Point(2, 2)
        Me.scrollHeader.Margin = New System.Windows.Forms.Padding(2)
        Me.scrollHeader.Name = "scrollHeader"
        Me.scrollHeader.Size = New System.Drawing.Size(1696, 16)
        Me.scrollHeader.TabIndex = 185
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(0, 0)
        Me.lblSepHorz.Margin = New System.Windows.Forms.Padding(2)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1696, 2)
        Me.lblSepHorz.TabIndex = 183
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(7, 760)
        Me.XtraScrollableControl3.TabIndex = 186
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Apply_16x16.png")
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbHome, Me.tbCharts, Me.tbHelp, Me.btnBack, Me.btnDraft, Me.btnPreview, Me.chkSort, Me.sbSpacer, Me.btnNext, Me.btnReset})
        Me.barTools.MaxItemId = 39
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCharts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnReset, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBack, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNext, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPreview, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDraft, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSort, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbHome
        '
        Me.tbHome.Caption = "Home"
        Me.tbHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHome.Id = 6
        Me.tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHome.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Tag = "tbHome"
        '
        'tbCharts
        '
        Me.tbCharts.Caption = "Charts"
        Me.tbCharts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCharts.Id = 7
        Me.tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCharts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCharts.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.Tag = "tbCharts"
        '
        'btnReset
        '
        Me.btnReset.Caption = "Reset"
        Me.btnReset.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnReset.Id = 38
        Me.btnReset.ImageOptions.Image = CType(resources.GetObject("btnReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReset.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReset.Name = "btnReset"
        '
        'btnBack
        '
        Me.btnBack.Caption = "Previous Option "
        Me.btnBack.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnBack.Enabled = False
        Me.btnBack.Id = 31
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        '
        'btnNext
        '
        Me.btnNext.Caption = "Next Option"
        Me.btnNext.CaptionAlignment = DevExpress.XtraBars.BarItemCaptionAlignment.Left
        Me.btnNext.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNext.Id = 37
        Me.btnNext.ImageOptions.Image = CType(resources.GetObject("btnNext.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNext.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNext.Name = "btnNext"
        '
        'btnPreview
        '
        Me.btnPreview.Caption = "Preview Patterns "
        Me.btnPreview.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPreview.Id = 34
        Me.btnPreview.ImageOptions.Image = CType(resources.GetObject("btnPreview.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPreview.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPreview.Name = "btnPreview"
        '
        'btnDraft
        '
        Me.btnDraft.Caption = "Draft Patterns "
        Me.btnDraft.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDraft.Id = 33
        Me.btnDraft.ImageOptions.Image = CType(resources.GetObject("btnDraft.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDraft.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDraft.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDraft.Name = "btnDraft"
        '
        'chkSort
        '
        Me.chkSort.Caption = "Sort"
        Me.chkSort.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.chkSort.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkSort.Id = 35
        Me.chkSort.ImageOptions.Image = CType(resources.GetObject("chkSort.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSort.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSort.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSort.Name = "chkSort"
        '
        'tbHelp
        '
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHelp.Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "tbHelp"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlTop.Size = New System.Drawing.Size(1700, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 833)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1700, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 784)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1700, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 784)
        '
        'sbSpacer
        '
        Me.sbSpacer.Caption = "     "
        Me.sbSpacer.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.sbSpacer.Id = 36
        Me.sbSpacer.Name = "sbSpacer"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'rtfSummary
        '
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSummary.Location = New System.Drawing.Point(0, 0)
        Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.Options.TableOptions.GridLines = DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden
        Me.rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.ReadOnly = True
        Me.rtfSummary.Size = New System.Drawing.Size(759, 714)
        Me.rtfSummary.TabIndex = 374
        '
        'frmDesigner
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1700, 833)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.ShowIcon = False
        Me.MaximizeBox = False
        Me.Name = "frmDesigner"
        Me.ShowInTaskbar = False
        Me.Text = "Designer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.navFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFrame.ResumeLayout(False)
        Me.navPage1.ResumeLayout(False)
        CType(Me.galleryStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.galleryStyle.ResumeLayout(False)
        Me.navPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.galleryOptions2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.galleryOptions2.ResumeLayout(False)
        CType(Me.galleryOptions1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.galleryOptions1.ResumeLayout(False)
        CType(Me.galleryOptions3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.galleryOptions3.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.pnlCAD3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCAD3.ResumeLayout(False)
        CType(Me.pnlCAD2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCAD2.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scrollHeader.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabStyle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCAD3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents pnlCAD2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents picStylePicBack As PictureBox
    Friend WithEvents picStylePicFront As PictureBox
    Friend WithEvents galleryStyle As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents GalleryControlClient1 As DevExpress.XtraBars.Ribbon.GalleryControlClient
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents scrollHeader As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents galleryOptions2 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents GalleryControlClient3 As DevExpress.XtraBars.Ribbon.GalleryControlClient
    Friend WithEvents galleryOptions1 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents GalleryControlClient2 As DevExpress.XtraBars.Ribbon.GalleryControlClient
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents galleryOptions3 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents GalleryControlClient4 As DevExpress.XtraBars.Ribbon.GalleryControlClient
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents navFrame As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend WithEvents navPage1 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents navPage2 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDraft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkSort As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents sbSpacer As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnNext As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
End Class
