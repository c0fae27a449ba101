<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.TopBar = New DevExpress.XtraBars.Bar()
        Me.sbStyleName = New DevExpress.XtraBars.BarStaticItem()
        Me.sbSpacer = New DevExpress.XtraBars.BarStaticItem()
        Me.sbChartName = New DevExpress.XtraBars.BarStaticItem()
        Me.StatusBar = New DevExpress.XtraBars.Bar()
        Me.btnSeparate = New DevExpress.XtraBars.BarButtonItem()
        Me.sbPics = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeams = New DevExpress.XtraBars.BarButtonItem()
        Me.sbRefresh = New DevExpress.XtraBars.BarButtonItem()
        Me.sbDefaults = New DevExpress.XtraBars.BarStaticItem()
        Me.btnX2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnX4 = New DevExpress.XtraBars.BarButtonItem()
        Me.sbShowMeas = New DevExpress.XtraBars.BarStaticItem()
        Me.sbAdmin = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.riGarments = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riGarments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Disabled.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Hovered.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.BarAppearance.Pressed.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.Dock.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.Dock.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.ItemsFont = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Disabled.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Hovered.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.SubMenu.AppearanceMenu.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.SubMenu.AppearanceMenu.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.SubMenu.MenuBar.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.SubMenu.MenuBar.Options.UseFont = True
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Metropolis"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.TopBar, Me.StatusBar})
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("1e8abca4-b15c-415a-949d-b6c27883db19")), New DevExpress.XtraBars.BarManagerCategory("Admin", New System.Guid("d7d146c9-7973-4baf-baa1-2c6ab4e0c16e"))})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockWindowTabFont = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarManager1.Form = Me
        Me.BarManager1.HideBarsWhenMerging = False
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.sbChartName, Me.sbStyleName, Me.sbSpacer, Me.sbAdmin, Me.sbDefaults, Me.sbShowMeas, Me.btnSeams, Me.sbRefresh, Me.btnSeparate, Me.sbPics, Me.btnX2, Me.btnX4})
        Me.BarManager1.MaxItemId = 117
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemTextEdit1, Me.riGarments, Me.RepositoryItemCalcEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemCalcEdit2, Me.RepositoryItemTextEdit3})
        '
        'TopBar
        '
        Me.TopBar.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopBar.BarAppearance.Normal.Options.UseFont = True
        Me.TopBar.BarName = "TopBar"
        Me.TopBar.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.TopBar.DockCol = 0
        Me.TopBar.DockRow = 0
        Me.TopBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TopBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbStyleName, True), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer), New DevExpress.XtraBars.LinkPersistInfo(Me.sbChartName), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer)})
        Me.TopBar.OptionsBar.AllowQuickCustomization = False
        Me.TopBar.OptionsBar.DisableCustomization = True
        Me.TopBar.OptionsBar.DrawDragBorder = False
        Me.TopBar.OptionsBar.UseWholeRow = True
        Me.TopBar.Text = "TopBar"
        '
        'sbStyleName
        '
        Me.sbStyleName.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbStyleName.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.sbStyleName.Caption = "Style Name:"
        Me.sbStyleName.CategoryGuid = New System.Guid("1e8abca4-b15c-415a-949d-b6c27883db19")
        Me.sbStyleName.Id = 102
        Me.sbStyleName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbStyleName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbStyleName.ItemAppearance.Normal.Options.UseTextOptions = True
        Me.sbStyleName.Name = "sbStyleName"
        Me.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'sbSpacer
        '
        Me.sbSpacer.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbSpacer.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.sbSpacer.Caption = "      "
        Me.sbSpacer.CategoryGuid = New System.Guid("d7d146c9-7973-4baf-baa1-2c6ab4e0c16e")
        Me.sbSpacer.Id = 103
        Me.sbSpacer.Name = "sbSpacer"
        '
        'sbChartName
        '
        Me.sbChartName.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbChartName.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.sbChartName.Caption = "Chart Name:"
        Me.sbChartName.CategoryGuid = New System.Guid("1e8abca4-b15c-415a-949d-b6c27883db19")
        Me.sbChartName.Id = 83
        Me.sbChartName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbChartName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbChartName.ItemAppearance.Normal.Options.UseTextOptions = True
        Me.sbChartName.Name = "sbChartName"
        '
        'StatusBar
        '
        Me.StatusBar.BarName = "StatusBar"
        Me.StatusBar.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.StatusBar.DockCol = 0
        Me.StatusBar.DockRow = 0
        Me.StatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.StatusBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeparate), New DevExpress.XtraBars.LinkPersistInfo(Me.sbPics), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeams), New DevExpress.XtraBars.LinkPersistInfo(Me.sbRefresh), New DevExpress.XtraBars.LinkPersistInfo(Me.sbDefaults), New DevExpress.XtraBars.LinkPersistInfo(Me.btnX2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnX4), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer), New DevExpress.XtraBars.LinkPersistInfo(Me.sbShowMeas), New DevExpress.XtraBars.LinkPersistInfo(Me.sbAdmin)})
        Me.StatusBar.OptionsBar.AllowQuickCustomization = False
        Me.StatusBar.OptionsBar.DisableClose = True
        Me.StatusBar.OptionsBar.DisableCustomization = True
        Me.StatusBar.OptionsBar.DrawBorder = False
        Me.StatusBar.OptionsBar.DrawDragBorder = False
        Me.StatusBar.OptionsBar.UseWholeRow = True
        Me.StatusBar.Text = "StatusBar"
        '
        'btnSeparate
        '
        Me.btnSeparate.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnSeparate.Caption = "SEPARATE"
        Me.btnSeparate.Id = 113
        Me.btnSeparate.Name = "btnSeparate"
        Me.btnSeparate.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'sbPics
        '
        Me.sbPics.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbPics.Caption = "TECH"
        Me.sbPics.Id = 114
        Me.sbPics.Name = "sbPics"
        Me.sbPics.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnSeams
        '
        Me.btnSeams.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnSeams.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSeams.Caption = "SEAMS"
        Me.btnSeams.CategoryGuid = New System.Guid("d7d146c9-7973-4baf-baa1-2c6ab4e0c16e")
        Me.btnSeams.Id = 108
        Me.btnSeams.Name = "btnSeams"
        Me.btnSeams.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'sbRefresh
        '
        Me.sbRefresh.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbRefresh.Caption = "REFRESH"
        Me.sbRefresh.CategoryGuid = New System.Guid("d7d146c9-7973-4baf-baa1-2c6ab4e0c16e")
        Me.sbRefresh.Id = 112
        Me.sbRefresh.Name = "sbRefresh"
        Me.sbRefresh.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'sbDefaults
        '
        Me.sbDefaults.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbDefaults.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.sbDefaults.Caption = "DEF"
        Me.sbDefaults.CategoryGuid = New System.Guid("d7d146c9-7973-4baf-baa1-2c6ab4e0c16e")
        Me.sbDefaults.Id = 106
        Me.sbDefaults.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbDefaults.ItemAppearance.Normal.Options.UseFont = True
        Me.sbDefaults.Name = "sbDefaults"
        '
        'btnX2
        '
        Me.btnX2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnX2.Caption = "X2"
        Me.btnX2.Id = 115
        Me.btnX2.Name = "btnX2"
        Me.btnX2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnX4
        '
        Me.btnX4.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnX4.Caption = "X4"
        Me.btnX4.Id = 116
        Me.btnX4.Name = "btnX4"
        Me.btnX4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'sbShowMeas
        '
        Me.sbShowMeas.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbShowMeas.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.sbShowMeas.Caption = "               "
        Me.sbShowMeas.CategoryGuid = New System.Guid("d7d146c9-7973-4baf-baa1-2c6ab4e0c16e")
        Me.sbShowMeas.Id = 107
        Me.sbShowMeas.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbShowMeas.ItemAppearance.Normal.Options.UseFont = True
        Me.sbShowMeas.Name = "sbShowMeas"
        '
        'sbAdmin
        '
        Me.sbAdmin.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbAdmin.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.sbAdmin.Caption = "               "
        Me.sbAdmin.CategoryGuid = New System.Guid("d7d146c9-7973-4baf-baa1-2c6ab4e0c16e")
        Me.sbAdmin.Id = 105
        Me.sbAdmin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbAdmin.ItemAppearance.Normal.Options.UseFont = True
        Me.sbAdmin.Name = "sbAdmin"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1430, 34)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 922)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1430, 34)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 34)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 888)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1430, 34)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 888)
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'riGarments
        '
        Me.riGarments.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.riGarments.Appearance.Options.UseFont = True
        Me.riGarments.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.riGarments.AppearanceDropDown.Options.UseFont = True
        Me.riGarments.AutoHeight = False
        Me.riGarments.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riGarments.DropDownRows = 9
        Me.riGarments.Name = "riGarments"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'frmMain
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1430, 956)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PatternMaster"
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riGarments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents TopBar As DevExpress.XtraBars.Bar
    Friend WithEvents sbStyleName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbSpacer As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbChartName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents StatusBar As DevExpress.XtraBars.Bar
    Friend WithEvents sbDefaults As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbShowMeas As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbAdmin As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents riGarments As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnSeams As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeparate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbPics As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnX2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnX4 As DevExpress.XtraBars.BarButtonItem
End Class
