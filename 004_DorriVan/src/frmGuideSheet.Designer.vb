<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGuideSheet
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGuideSheet))
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.tabGS = New DevExpress.XtraTab.XtraTabControl()
        Me.tabGuideSheet = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.webGuideSheet = New System.Windows.Forms.WebBrowser()
        Me.tabPreview = New DevExpress.XtraTab.XtraTabPage()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRefresh = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.tabGS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGS.SuspendLayout()
        Me.tabGuideSheet.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabPreview.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.tabGS, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblSepHorz, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1145, 835)
        Me.TableLayoutPanel4.TabIndex = 32
        '
        'tabGS
        '
        Me.tabGS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabGS.Location = New System.Drawing.Point(3, 23)
        Me.tabGS.Name = "tabGS"
        Me.tabGS.SelectedTabPage = Me.tabGuideSheet
        Me.tabGS.Size = New System.Drawing.Size(1139, 809)
        Me.tabGS.TabIndex = 155
        Me.tabGS.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabGuideSheet, Me.tabPreview})
        Me.tabGS.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[False]
        Me.tabGS.Transition.TransitionType = SlideFadeTransition1
        '
        'tabGuideSheet
        '
        Me.tabGuideSheet.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabGuideSheet.Appearance.Header.Options.UseFont = True
        Me.tabGuideSheet.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabGuideSheet.Appearance.HeaderActive.Options.UseFont = True
        Me.tabGuideSheet.Controls.Add(Me.TableLayoutPanel1)
        Me.tabGuideSheet.ImageOptions.Image = CType(resources.GetObject("tabGuideSheet.ImageOptions.Image"), System.Drawing.Image)
        Me.tabGuideSheet.Name = "tabGuideSheet"
        Me.tabGuideSheet.Size = New System.Drawing.Size(1137, 765)
        Me.tabGuideSheet.Text = "Guide Sheet"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.webGuideSheet, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1137, 765)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'webGuideSheet
        '
        Me.webGuideSheet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webGuideSheet.IsWebBrowserContextMenuEnabled = False
        Me.webGuideSheet.Location = New System.Drawing.Point(65, 15)
        Me.webGuideSheet.Margin = New System.Windows.Forms.Padding(15)
        Me.webGuideSheet.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webGuideSheet.Name = "webGuideSheet"
        Me.webGuideSheet.ScriptErrorsSuppressed = True
        Me.webGuideSheet.Size = New System.Drawing.Size(1057, 735)
        Me.webGuideSheet.TabIndex = 331
        '
        'tabPreview
        '
        Me.tabPreview.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPreview.Appearance.Header.Options.UseFont = True
        Me.tabPreview.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabPreview.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPreview.Controls.Add(Me.rtfEdit)
        Me.tabPreview.ImageOptions.Image = CType(resources.GetObject("tabPreview.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPreview.Name = "tabPreview"
        Me.tabPreview.Size = New System.Drawing.Size(1137, 765)
        Me.tabPreview.Text = "Print Preview"
        '
        'rtfEdit
        '
        Me.rtfEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfEdit.Location = New System.Drawing.Point(0, 0)
        Me.rtfEdit.MenuManager = Me.barTools
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(1137, 765)
        Me.rtfEdit.TabIndex = 373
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnHelp, Me.lblScreen, Me.btnPrint, Me.btnRefresh, Me.btnSave})
        Me.barTools.MaxItemId = 20
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRefresh), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.lblScreen.Caption = "Guide Sheets"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Hovered.Options.UseFont = True
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Pressed.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Id = 17
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'btnRefresh
        '
        Me.btnRefresh.Caption = "Refresh"
        Me.btnRefresh.Id = 18
        Me.btnRefresh.ImageOptions.Image = CType(resources.GetObject("btnRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRefresh.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnRefresh.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnRefresh.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnRefresh.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRefresh.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnRefresh.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnRefresh.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnRefresh.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnRefresh.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnRefresh.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnRefresh.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnRefresh.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.Id = 19
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1145, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 884)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1145, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 835)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1145, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 835)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TableLayoutPanel4.SetColumnSpan(Me.lblSepHorz, 2)
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(3, 3)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1139, 2)
        Me.lblSepHorz.TabIndex = 28
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'frmGuideSheet
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1145, 884)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmGuideSheet.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmGuideSheet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Guide Sheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.tabGS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGS.ResumeLayout(False)
        Me.tabGuideSheet.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tabPreview.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents tabGS As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabGuideSheet As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webGuideSheet As WebBrowser
    Friend WithEvents tabPreview As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents btnRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
End Class
