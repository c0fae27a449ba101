Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Design
Imports DevExpress.XtraRichEdit.Forms.Design
Imports DevExpress.XtraRichEdit.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReport
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaveDOCX = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuEdit = New DevExpress.XtraBars.BarSubItem()
        Me.UndoItem1 = New DevExpress.XtraRichEdit.UI.UndoItem()
        Me.CutItem1 = New DevExpress.XtraRichEdit.UI.CutItem()
        Me.CopyItem1 = New DevExpress.XtraRichEdit.UI.CopyItem()
        Me.PasteItem1 = New DevExpress.XtraRichEdit.UI.PasteItem()
        Me.InsertPictureItem1 = New DevExpress.XtraRichEdit.UI.InsertPictureItem()
        Me.InsertSymbolItem1 = New DevExpress.XtraRichEdit.UI.InsertSymbolItem()
        Me.ToggleTableAutoFitItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableAutoFitItem()
        Me.ToggleTableAutoFitContentsItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableAutoFitContentsItem()
        Me.ToggleTableAutoFitWindowItem1 = New DevExpress.XtraRichEdit.UI.ToggleTableAutoFitWindowItem()
        Me.mnuFormat = New DevExpress.XtraBars.BarSubItem()
        Me.ChangeFontNameItem1 = New DevExpress.XtraRichEdit.UI.ChangeFontNameItem()
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.ChangeFontSizeItem1 = New DevExpress.XtraRichEdit.UI.ChangeFontSizeItem()
        Me.RepositoryItemRichEditFontSizeEdit1 = New DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.ChangeFontColorItem1 = New DevExpress.XtraRichEdit.UI.ChangeFontColorItem()
        Me.ToggleFontBoldItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontBoldItem()
        Me.ToggleFontItalicItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontItalicItem()
        Me.ToggleFontUnderlineItem1 = New DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem()
        Me.mnuPage = New DevExpress.XtraBars.BarSubItem()
        Me.ChangeSectionPageMarginsItem1 = New DevExpress.XtraRichEdit.UI.ChangeSectionPageMarginsItem()
        Me.SetNormalSectionPageMarginsItem1 = New DevExpress.XtraRichEdit.UI.SetNormalSectionPageMarginsItem()
        Me.SetNarrowSectionPageMarginsItem1 = New DevExpress.XtraRichEdit.UI.SetNarrowSectionPageMarginsItem()
        Me.SetModerateSectionPageMarginsItem1 = New DevExpress.XtraRichEdit.UI.SetModerateSectionPageMarginsItem()
        Me.SetWideSectionPageMarginsItem1 = New DevExpress.XtraRichEdit.UI.SetWideSectionPageMarginsItem()
        Me.ChangeSectionPageOrientationItem1 = New DevExpress.XtraRichEdit.UI.ChangeSectionPageOrientationItem()
        Me.SetPortraitPageOrientationItem1 = New DevExpress.XtraRichEdit.UI.SetPortraitPageOrientationItem()
        Me.SetLandscapePageOrientationItem1 = New DevExpress.XtraRichEdit.UI.SetLandscapePageOrientationItem()
        Me.ChangeSectionPaperKindItem1 = New DevExpress.XtraRichEdit.UI.ChangeSectionPaperKindItem()
        Me.btnGridLines = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuView = New DevExpress.XtraBars.BarSubItem()
        Me.ZoomOutItem1 = New DevExpress.XtraRichEdit.UI.ZoomOutItem()
        Me.ZoomInItem1 = New DevExpress.XtraRichEdit.UI.ZoomInItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.CommonBar1 = New DevExpress.XtraRichEdit.UI.CommonBar()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnSaveRTF = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSave = New DevExpress.XtraBars.BarSubItem()
        Me.btnSavePDF = New DevExpress.XtraBars.BarButtonItem()
        Me.ShowFontFormItem1 = New DevExpress.XtraRichEdit.UI.ShowFontFormItem()
        Me.InsertPageBreakItem1 = New DevExpress.XtraRichEdit.UI.InsertPageBreakItem()
        Me.btnOrientation = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemRichEditStyleEdit1 = New DevExpress.XtraRichEdit.Design.RepositoryItemRichEditStyleEdit()
        Me.RepositoryItemBorderLineStyle1 = New DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineStyle()
        Me.RepositoryItemBorderLineWeight1 = New DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineWeight()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.RichEditBarController1 = New DevExpress.XtraRichEdit.UI.RichEditBarController(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichEditFontSizeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichEditStyleEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemBorderLineStyle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemBorderLineWeight1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.RichEditBarController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.CommonBar1})
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")), New DevExpress.XtraBars.BarManagerCategory("Edit", New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")), New DevExpress.XtraBars.BarManagerCategory("Open", New System.Guid("03def42d-9086-4e4e-9a42-09c62511fcbc")), New DevExpress.XtraBars.BarManagerCategory("Save", New System.Guid("9e0ed1c0-9733-4b66-8d5a-b5d57535c49c")), New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("91f0f7ff-c3df-4bc3-ba1f-054bd01bd351")), New DevExpress.XtraBars.BarManagerCategory("Format", New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")), New DevExpress.XtraBars.BarManagerCategory("Page", New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83"))})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.HideBarsWhenMerging = False
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSaveRTF, Me.btnHelp, Me.btnDone, Me.mnuSave, Me.btnSavePDF, Me.CutItem1, Me.CopyItem1, Me.PasteItem1, Me.ChangeFontNameItem1, Me.ChangeFontSizeItem1, Me.ChangeFontColorItem1, Me.ToggleFontBoldItem1, Me.ToggleFontItalicItem1, Me.ToggleFontUnderlineItem1, Me.ShowFontFormItem1, Me.UndoItem1, Me.InsertPageBreakItem1, Me.InsertPictureItem1, Me.InsertSymbolItem1, Me.ToggleTableAutoFitItem1, Me.ToggleTableAutoFitContentsItem1, Me.ToggleTableAutoFitWindowItem1, Me.btnOrientation, Me.ChangeSectionPageMarginsItem1, Me.SetNormalSectionPageMarginsItem1, Me.SetNarrowSectionPageMarginsItem1, Me.SetModerateSectionPageMarginsItem1, Me.SetWideSectionPageMarginsItem1, Me.ChangeSectionPageOrientationItem1, Me.SetPortraitPageOrientationItem1, Me.SetLandscapePageOrientationItem1, Me.ChangeSectionPaperKindItem1, Me.ZoomOutItem1, Me.ZoomInItem1, Me.mnuEdit, Me.mnuView, Me.mnuFormat, Me.mnuPage, Me.btnOpen, Me.btnPrint, Me.btnBack, Me.btnSaveDOCX, Me.btnGridLines})
        Me.BarManager1.MaxItemId = 186
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemFontEdit1, Me.RepositoryItemRichEditFontSizeEdit1, Me.RepositoryItemRichEditStyleEdit1, Me.RepositoryItemBorderLineStyle1, Me.RepositoryItemBorderLineWeight1})
        '
        'Bar1
        '
        Me.Bar1.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Bar1.BarAppearance.Normal.Options.UseFont = True
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSaveDOCX, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuEdit, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuFormat, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuPage, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuView, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("03def42d-9086-4e4e-9a42-09c62511fcbc")
        Me.btnOpen.Id = 176
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOpen.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnOpen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOpen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnOpen.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOpen.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        ToolTipTitleItem1.Text = "Open"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Open reports saved in the Stitch-n-Stash native .RPT format"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnOpen.SuperTip = SuperToolTip1
        '
        'btnSaveDOCX
        '
        Me.btnSaveDOCX.Caption = "Save"
        Me.btnSaveDOCX.CategoryGuid = New System.Guid("9e0ed1c0-9733-4b66-8d5a-b5d57535c49c")
        Me.btnSaveDOCX.Id = 183
        Me.btnSaveDOCX.ImageOptions.Image = CType(resources.GetObject("btnSaveDOCX.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveDOCX.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveDOCX.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSaveDOCX.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveDOCX.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnSaveDOCX.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveDOCX.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSaveDOCX.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveDOCX.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnSaveDOCX.Name = "btnSaveDOCX"
        '
        'mnuEdit
        '
        Me.mnuEdit.Caption = "Edit"
        Me.mnuEdit.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.mnuEdit.Id = 172
        Me.mnuEdit.ImageOptions.Image = CType(resources.GetObject("mnuEdit.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuEdit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuEdit.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuEdit.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuEdit.ItemAppearance.Pressed.Options.UseFont = True
        Me.mnuEdit.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuEdit.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuEdit.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuEdit.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.mnuEdit.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.UndoItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.CutItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.CopyItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PasteItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertPictureItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertSymbolItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitItem1, True)})
        Me.mnuEdit.Name = "mnuEdit"
        '
        'UndoItem1
        '
        Me.UndoItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.UndoItem1.Id = 73
        Me.UndoItem1.ImageOptions.Image = CType(resources.GetObject("UndoItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.UndoItem1.ImageOptions.LargeImage = CType(resources.GetObject("UndoItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.UndoItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.UndoItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.UndoItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.UndoItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.UndoItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.UndoItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.UndoItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.UndoItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.UndoItem1.Name = "UndoItem1"
        '
        'CutItem1
        '
        Me.CutItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.CutItem1.Id = 19
        Me.CutItem1.ImageOptions.Image = CType(resources.GetObject("CutItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.CutItem1.ImageOptions.LargeImage = CType(resources.GetObject("CutItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CutItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CutItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.CutItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CutItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.CutItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CutItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.CutItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CutItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.CutItem1.Name = "CutItem1"
        '
        'CopyItem1
        '
        Me.CopyItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.CopyItem1.Id = 20
        Me.CopyItem1.ImageOptions.Image = CType(resources.GetObject("CopyItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.CopyItem1.ImageOptions.LargeImage = CType(resources.GetObject("CopyItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CopyItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CopyItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.CopyItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CopyItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.CopyItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CopyItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.CopyItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.CopyItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.CopyItem1.Name = "CopyItem1"
        '
        'PasteItem1
        '
        Me.PasteItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.PasteItem1.Id = 21
        Me.PasteItem1.ImageOptions.Image = CType(resources.GetObject("PasteItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.PasteItem1.ImageOptions.LargeImage = CType(resources.GetObject("PasteItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PasteItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.PasteItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.PasteItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.PasteItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.PasteItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.PasteItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.PasteItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.PasteItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.PasteItem1.Name = "PasteItem1"
        '
        'InsertPictureItem1
        '
        Me.InsertPictureItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.InsertPictureItem1.Id = 77
        Me.InsertPictureItem1.ImageOptions.Image = CType(resources.GetObject("InsertPictureItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.InsertPictureItem1.ImageOptions.LargeImage = CType(resources.GetObject("InsertPictureItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InsertPictureItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPictureItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.InsertPictureItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPictureItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.InsertPictureItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPictureItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.InsertPictureItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPictureItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.InsertPictureItem1.Name = "InsertPictureItem1"
        '
        'InsertSymbolItem1
        '
        Me.InsertSymbolItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.InsertSymbolItem1.Id = 84
        Me.InsertSymbolItem1.ImageOptions.Image = CType(resources.GetObject("InsertSymbolItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.InsertSymbolItem1.ImageOptions.LargeImage = CType(resources.GetObject("InsertSymbolItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InsertSymbolItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertSymbolItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.InsertSymbolItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertSymbolItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.InsertSymbolItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertSymbolItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.InsertSymbolItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertSymbolItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.InsertSymbolItem1.Name = "InsertSymbolItem1"
        '
        'ToggleTableAutoFitItem1
        '
        Me.ToggleTableAutoFitItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.ToggleTableAutoFitItem1.Id = 120
        Me.ToggleTableAutoFitItem1.ImageOptions.Image = CType(resources.GetObject("ToggleTableAutoFitItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ToggleTableAutoFitItem1.ImageOptions.LargeImage = CType(resources.GetObject("ToggleTableAutoFitItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ToggleTableAutoFitItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleTableAutoFitItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.ToggleTableAutoFitItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ToggleTableAutoFitItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ToggleTableAutoFitItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ToggleTableAutoFitItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ToggleTableAutoFitItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitContentsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitWindowItem1)})
        Me.ToggleTableAutoFitItem1.Name = "ToggleTableAutoFitItem1"
        '
        'ToggleTableAutoFitContentsItem1
        '
        Me.ToggleTableAutoFitContentsItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.ToggleTableAutoFitContentsItem1.Id = 121
        Me.ToggleTableAutoFitContentsItem1.ImageOptions.Image = CType(resources.GetObject("ToggleTableAutoFitContentsItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ToggleTableAutoFitContentsItem1.ImageOptions.LargeImage = CType(resources.GetObject("ToggleTableAutoFitContentsItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ToggleTableAutoFitContentsItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleTableAutoFitContentsItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.ToggleTableAutoFitContentsItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitContentsItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ToggleTableAutoFitContentsItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitContentsItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ToggleTableAutoFitContentsItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitContentsItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ToggleTableAutoFitContentsItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitContentsItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ToggleTableAutoFitContentsItem1.Name = "ToggleTableAutoFitContentsItem1"
        '
        'ToggleTableAutoFitWindowItem1
        '
        Me.ToggleTableAutoFitWindowItem1.Caption = "AutoFitWindow"
        Me.ToggleTableAutoFitWindowItem1.CategoryGuid = New System.Guid("0961ed3e-ac04-487e-a8f4-9b8bb23898bf")
        Me.ToggleTableAutoFitWindowItem1.Id = 122
        Me.ToggleTableAutoFitWindowItem1.ImageOptions.Image = CType(resources.GetObject("ToggleTableAutoFitWindowItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ToggleTableAutoFitWindowItem1.ImageOptions.LargeImage = CType(resources.GetObject("ToggleTableAutoFitWindowItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ToggleTableAutoFitWindowItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitWindowItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ToggleTableAutoFitWindowItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitWindowItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ToggleTableAutoFitWindowItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitWindowItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ToggleTableAutoFitWindowItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleTableAutoFitWindowItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ToggleTableAutoFitWindowItem1.Name = "ToggleTableAutoFitWindowItem1"
        '
        'mnuFormat
        '
        Me.mnuFormat.Caption = "Format"
        Me.mnuFormat.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.mnuFormat.Id = 174
        Me.mnuFormat.ImageOptions.Image = CType(resources.GetObject("mnuFormat.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuFormat.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuFormat.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuFormat.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuFormat.ItemAppearance.Pressed.Options.UseFont = True
        Me.mnuFormat.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuFormat.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuFormat.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuFormat.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.mnuFormat.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontNameItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontSizeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontBoldItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontItalicItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontUnderlineItem1)})
        Me.mnuFormat.Name = "mnuFormat"
        '
        'ChangeFontNameItem1
        '
        Me.ChangeFontNameItem1.Caption = "Font:"
        Me.ChangeFontNameItem1.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.ChangeFontNameItem1.Edit = Me.RepositoryItemFontEdit1
        Me.ChangeFontNameItem1.Id = 23
        Me.ChangeFontNameItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontNameItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ChangeFontNameItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontNameItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ChangeFontNameItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontNameItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ChangeFontNameItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontNameItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ChangeFontNameItem1.Name = "ChangeFontNameItem1"
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'ChangeFontSizeItem1
        '
        Me.ChangeFontSizeItem1.Caption = "Font Size:"
        Me.ChangeFontSizeItem1.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.ChangeFontSizeItem1.Edit = Me.RepositoryItemRichEditFontSizeEdit1
        Me.ChangeFontSizeItem1.Id = 24
        Me.ChangeFontSizeItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontSizeItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ChangeFontSizeItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontSizeItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ChangeFontSizeItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontSizeItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ChangeFontSizeItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontSizeItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ChangeFontSizeItem1.Name = "ChangeFontSizeItem1"
        '
        'RepositoryItemRichEditFontSizeEdit1
        '
        Me.RepositoryItemRichEditFontSizeEdit1.AutoHeight = False
        Me.RepositoryItemRichEditFontSizeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemRichEditFontSizeEdit1.Control = Me.rtfEdit
        Me.RepositoryItemRichEditFontSizeEdit1.Name = "RepositoryItemRichEditFontSizeEdit1"
        '
        'rtfEdit
        '
        Me.rtfEdit.Appearance.Text.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfEdit.Appearance.Text.Options.UseFont = True
        Me.rtfEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfEdit.Location = New System.Drawing.Point(0, 0)
        Me.rtfEdit.MenuManager = Me.BarManager1
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Size = New System.Drawing.Size(1146, 852)
        Me.rtfEdit.TabIndex = 0
        '
        'ChangeFontColorItem1
        '
        Me.ChangeFontColorItem1.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.ChangeFontColorItem1.Id = 25
        Me.ChangeFontColorItem1.ImageOptions.Image = CType(resources.GetObject("ChangeFontColorItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ChangeFontColorItem1.ImageOptions.LargeImage = CType(resources.GetObject("ChangeFontColorItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ChangeFontColorItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontColorItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ChangeFontColorItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontColorItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ChangeFontColorItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontColorItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ChangeFontColorItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeFontColorItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ChangeFontColorItem1.Name = "ChangeFontColorItem1"
        '
        'ToggleFontBoldItem1
        '
        Me.ToggleFontBoldItem1.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.ToggleFontBoldItem1.Id = 27
        Me.ToggleFontBoldItem1.ImageOptions.Image = CType(resources.GetObject("ToggleFontBoldItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ToggleFontBoldItem1.ImageOptions.LargeImage = CType(resources.GetObject("ToggleFontBoldItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ToggleFontBoldItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontBoldItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ToggleFontBoldItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontBoldItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ToggleFontBoldItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontBoldItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ToggleFontBoldItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontBoldItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ToggleFontBoldItem1.Name = "ToggleFontBoldItem1"
        '
        'ToggleFontItalicItem1
        '
        Me.ToggleFontItalicItem1.Caption = "Italics"
        Me.ToggleFontItalicItem1.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.ToggleFontItalicItem1.Id = 28
        Me.ToggleFontItalicItem1.ImageOptions.Image = CType(resources.GetObject("ToggleFontItalicItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ToggleFontItalicItem1.ImageOptions.LargeImage = CType(resources.GetObject("ToggleFontItalicItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ToggleFontItalicItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontItalicItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ToggleFontItalicItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontItalicItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ToggleFontItalicItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontItalicItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ToggleFontItalicItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontItalicItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ToggleFontItalicItem1.Name = "ToggleFontItalicItem1"
        '
        'ToggleFontUnderlineItem1
        '
        Me.ToggleFontUnderlineItem1.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.ToggleFontUnderlineItem1.Id = 29
        Me.ToggleFontUnderlineItem1.ImageOptions.Image = CType(resources.GetObject("ToggleFontUnderlineItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ToggleFontUnderlineItem1.ImageOptions.LargeImage = CType(resources.GetObject("ToggleFontUnderlineItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ToggleFontUnderlineItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontUnderlineItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ToggleFontUnderlineItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontUnderlineItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ToggleFontUnderlineItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontUnderlineItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ToggleFontUnderlineItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ToggleFontUnderlineItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ToggleFontUnderlineItem1.Name = "ToggleFontUnderlineItem1"
        '
        'mnuPage
        '
        Me.mnuPage.Caption = "Page"
        Me.mnuPage.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.mnuPage.Id = 175
        Me.mnuPage.ImageOptions.Image = CType(resources.GetObject("mnuPage.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuPage.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuPage.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuPage.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuPage.ItemAppearance.Pressed.Options.UseFont = True
        Me.mnuPage.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuPage.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuPage.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuPage.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.mnuPage.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeSectionPageMarginsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeSectionPageOrientationItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeSectionPaperKindItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGridLines)})
        Me.mnuPage.Name = "mnuPage"
        '
        'ChangeSectionPageMarginsItem1
        '
        Me.ChangeSectionPageMarginsItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.ChangeSectionPageMarginsItem1.Id = 136
        Me.ChangeSectionPageMarginsItem1.ImageOptions.Image = CType(resources.GetObject("ChangeSectionPageMarginsItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ChangeSectionPageMarginsItem1.ImageOptions.LargeImage = CType(resources.GetObject("ChangeSectionPageMarginsItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ChangeSectionPageMarginsItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeSectionPageMarginsItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.ChangeSectionPageMarginsItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageMarginsItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ChangeSectionPageMarginsItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageMarginsItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ChangeSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ChangeSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ChangeSectionPageMarginsItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetNormalSectionPageMarginsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetNarrowSectionPageMarginsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetModerateSectionPageMarginsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetWideSectionPageMarginsItem1)})
        Me.ChangeSectionPageMarginsItem1.Name = "ChangeSectionPageMarginsItem1"
        '
        'SetNormalSectionPageMarginsItem1
        '
        Me.SetNormalSectionPageMarginsItem1.Caption = "Normal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Top:" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.79""" & Global.Microsoft.VisualBasic.ChrW(9) & "Bottom:" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.79""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Left:" & Global.Microsoft.VisualBasic.ChrW(9) & "     1.18""" & Global.Microsoft.VisualBasic.ChrW(9) & "Right:" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "     0.59""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.SetNormalSectionPageMarginsItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.SetNormalSectionPageMarginsItem1.Id = 137
        Me.SetNormalSectionPageMarginsItem1.ImageOptions.Image = CType(resources.GetObject("SetNormalSectionPageMarginsItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.SetNormalSectionPageMarginsItem1.ImageOptions.LargeImage = CType(resources.GetObject("SetNormalSectionPageMarginsItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SetNormalSectionPageMarginsItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetNormalSectionPageMarginsItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.SetNormalSectionPageMarginsItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNormalSectionPageMarginsItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.SetNormalSectionPageMarginsItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNormalSectionPageMarginsItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.SetNormalSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNormalSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.SetNormalSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNormalSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.SetNormalSectionPageMarginsItem1.Name = "SetNormalSectionPageMarginsItem1"
        '
        'SetNarrowSectionPageMarginsItem1
        '
        Me.SetNarrowSectionPageMarginsItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.SetNarrowSectionPageMarginsItem1.Id = 138
        Me.SetNarrowSectionPageMarginsItem1.ImageOptions.Image = CType(resources.GetObject("SetNarrowSectionPageMarginsItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.SetNarrowSectionPageMarginsItem1.ImageOptions.LargeImage = CType(resources.GetObject("SetNarrowSectionPageMarginsItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SetNarrowSectionPageMarginsItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetNarrowSectionPageMarginsItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.SetNarrowSectionPageMarginsItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNarrowSectionPageMarginsItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.SetNarrowSectionPageMarginsItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNarrowSectionPageMarginsItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.SetNarrowSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNarrowSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.SetNarrowSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetNarrowSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.SetNarrowSectionPageMarginsItem1.Name = "SetNarrowSectionPageMarginsItem1"
        '
        'SetModerateSectionPageMarginsItem1
        '
        Me.SetModerateSectionPageMarginsItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.SetModerateSectionPageMarginsItem1.Id = 139
        Me.SetModerateSectionPageMarginsItem1.ImageOptions.Image = CType(resources.GetObject("SetModerateSectionPageMarginsItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.SetModerateSectionPageMarginsItem1.ImageOptions.LargeImage = CType(resources.GetObject("SetModerateSectionPageMarginsItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SetModerateSectionPageMarginsItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetModerateSectionPageMarginsItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.SetModerateSectionPageMarginsItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetModerateSectionPageMarginsItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.SetModerateSectionPageMarginsItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetModerateSectionPageMarginsItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.SetModerateSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetModerateSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.SetModerateSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetModerateSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.SetModerateSectionPageMarginsItem1.Name = "SetModerateSectionPageMarginsItem1"
        '
        'SetWideSectionPageMarginsItem1
        '
        Me.SetWideSectionPageMarginsItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.SetWideSectionPageMarginsItem1.Id = 140
        Me.SetWideSectionPageMarginsItem1.ImageOptions.Image = CType(resources.GetObject("SetWideSectionPageMarginsItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.SetWideSectionPageMarginsItem1.ImageOptions.LargeImage = CType(resources.GetObject("SetWideSectionPageMarginsItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SetWideSectionPageMarginsItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetWideSectionPageMarginsItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.SetWideSectionPageMarginsItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetWideSectionPageMarginsItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.SetWideSectionPageMarginsItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetWideSectionPageMarginsItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.SetWideSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetWideSectionPageMarginsItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.SetWideSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetWideSectionPageMarginsItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.SetWideSectionPageMarginsItem1.Name = "SetWideSectionPageMarginsItem1"
        '
        'ChangeSectionPageOrientationItem1
        '
        Me.ChangeSectionPageOrientationItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.ChangeSectionPageOrientationItem1.Id = 141
        Me.ChangeSectionPageOrientationItem1.ImageOptions.Image = CType(resources.GetObject("ChangeSectionPageOrientationItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ChangeSectionPageOrientationItem1.ImageOptions.LargeImage = CType(resources.GetObject("ChangeSectionPageOrientationItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ChangeSectionPageOrientationItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeSectionPageOrientationItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.ChangeSectionPageOrientationItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageOrientationItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ChangeSectionPageOrientationItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageOrientationItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ChangeSectionPageOrientationItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageOrientationItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ChangeSectionPageOrientationItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPageOrientationItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ChangeSectionPageOrientationItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetPortraitPageOrientationItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetLandscapePageOrientationItem1)})
        Me.ChangeSectionPageOrientationItem1.Name = "ChangeSectionPageOrientationItem1"
        '
        'SetPortraitPageOrientationItem1
        '
        Me.SetPortraitPageOrientationItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.SetPortraitPageOrientationItem1.Id = 142
        Me.SetPortraitPageOrientationItem1.ImageOptions.Image = CType(resources.GetObject("SetPortraitPageOrientationItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.SetPortraitPageOrientationItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPortraitPageOrientationItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.SetPortraitPageOrientationItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetPortraitPageOrientationItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.SetPortraitPageOrientationItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetPortraitPageOrientationItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.SetPortraitPageOrientationItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetPortraitPageOrientationItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.SetPortraitPageOrientationItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetPortraitPageOrientationItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.SetPortraitPageOrientationItem1.Name = "SetPortraitPageOrientationItem1"
        '
        'SetLandscapePageOrientationItem1
        '
        Me.SetLandscapePageOrientationItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.SetLandscapePageOrientationItem1.Id = 143
        Me.SetLandscapePageOrientationItem1.ImageOptions.Image = CType(resources.GetObject("SetLandscapePageOrientationItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.SetLandscapePageOrientationItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetLandscapePageOrientationItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.SetLandscapePageOrientationItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetLandscapePageOrientationItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.SetLandscapePageOrientationItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetLandscapePageOrientationItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.SetLandscapePageOrientationItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetLandscapePageOrientationItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.SetLandscapePageOrientationItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.SetLandscapePageOrientationItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.SetLandscapePageOrientationItem1.Name = "SetLandscapePageOrientationItem1"
        '
        'ChangeSectionPaperKindItem1
        '
        Me.ChangeSectionPaperKindItem1.Caption = "Paper Size"
        Me.ChangeSectionPaperKindItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.ChangeSectionPaperKindItem1.Id = 144
        Me.ChangeSectionPaperKindItem1.ImageOptions.Image = CType(resources.GetObject("ChangeSectionPaperKindItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ChangeSectionPaperKindItem1.ImageOptions.LargeImage = CType(resources.GetObject("ChangeSectionPaperKindItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ChangeSectionPaperKindItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeSectionPaperKindItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.ChangeSectionPaperKindItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPaperKindItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ChangeSectionPaperKindItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPaperKindItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ChangeSectionPaperKindItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPaperKindItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ChangeSectionPaperKindItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ChangeSectionPaperKindItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ChangeSectionPaperKindItem1.Name = "ChangeSectionPaperKindItem1"
        '
        'btnGridLines
        '
        Me.btnGridLines.Caption = "Show Grid Lines"
        Me.btnGridLines.CategoryGuid = New System.Guid("91f0f7ff-c3df-4bc3-ba1f-054bd01bd351")
        Me.btnGridLines.Id = 185
        Me.btnGridLines.ImageOptions.Image = CType(resources.GetObject("btnGridLines.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGridLines.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnGridLines.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGridLines.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnGridLines.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnGridLines.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnGridLines.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnGridLines.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnGridLines.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnGridLines.Name = "btnGridLines"
        '
        'mnuView
        '
        Me.mnuView.Caption = "View"
        Me.mnuView.CategoryGuid = New System.Guid("91f0f7ff-c3df-4bc3-ba1f-054bd01bd351")
        Me.mnuView.Id = 173
        Me.mnuView.ImageOptions.Image = CType(resources.GetObject("mnuView.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuView.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuView.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuView.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuView.ItemAppearance.Pressed.Options.UseFont = True
        Me.mnuView.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuView.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuView.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuView.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.mnuView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomOutItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomInItem1)})
        Me.mnuView.Name = "mnuView"
        '
        'ZoomOutItem1
        '
        Me.ZoomOutItem1.CategoryGuid = New System.Guid("91f0f7ff-c3df-4bc3-ba1f-054bd01bd351")
        Me.ZoomOutItem1.Id = 168
        Me.ZoomOutItem1.ImageOptions.Image = CType(resources.GetObject("ZoomOutItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ZoomOutItem1.ImageOptions.LargeImage = CType(resources.GetObject("ZoomOutItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ZoomOutItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomOutItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ZoomOutItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomOutItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ZoomOutItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomOutItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ZoomOutItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomOutItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ZoomOutItem1.Name = "ZoomOutItem1"
        '
        'ZoomInItem1
        '
        Me.ZoomInItem1.CategoryGuid = New System.Guid("91f0f7ff-c3df-4bc3-ba1f-054bd01bd351")
        Me.ZoomInItem1.Id = 169
        Me.ZoomInItem1.ImageOptions.Image = CType(resources.GetObject("ZoomInItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ZoomInItem1.ImageOptions.LargeImage = CType(resources.GetObject("ZoomInItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ZoomInItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomInItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ZoomInItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomInItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ZoomInItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomInItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ZoomInItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ZoomInItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ZoomInItem1.Name = "ZoomInItem1"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print "
        Me.btnPrint.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnPrint.Id = 181
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnHelp.Id = 9
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        ToolTipTitleItem2.Text = "Help"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Show program help"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnHelp.SuperTip = SuperToolTip2
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnDone.Id = 11
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'CommonBar1
        '
        Me.CommonBar1.Control = Me.rtfEdit
        Me.CommonBar1.DockCol = 0
        Me.CommonBar1.DockRow = 1
        Me.CommonBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.CommonBar1.FloatLocation = New System.Drawing.Point(252, 228)
        Me.CommonBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.UndoItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertPictureItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertSymbolItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.CutItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.CopyItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PasteItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontNameItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontSizeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFontColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontBoldItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontItalicItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleFontUnderlineItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeSectionPageMarginsItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeSectionPageOrientationItem1), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.ChangeSectionPaperKindItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomOutItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ZoomInItem1)})
        Me.CommonBar1.OptionsBar.UseWholeRow = True
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1146, 90)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 942)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1146, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 90)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 852)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1146, 90)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 852)
        '
        'btnSaveRTF
        '
        Me.btnSaveRTF.Caption = "RTF"
        Me.btnSaveRTF.CategoryGuid = New System.Guid("9e0ed1c0-9733-4b66-8d5a-b5d57535c49c")
        Me.btnSaveRTF.Id = 4
        Me.btnSaveRTF.ImageOptions.Image = CType(resources.GetObject("btnSaveRTF.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveRTF.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveRTF.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSaveRTF.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveRTF.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnSaveRTF.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveRTF.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSaveRTF.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveRTF.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnSaveRTF.Name = "btnSaveRTF"
        ToolTipTitleItem3.Text = "Save As RTF"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Saves the current document to the Word .RTF file format"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnSaveRTF.SuperTip = SuperToolTip3
        '
        'mnuSave
        '
        Me.mnuSave.Caption = "Save As"
        Me.mnuSave.CategoryGuid = New System.Guid("9e0ed1c0-9733-4b66-8d5a-b5d57535c49c")
        Me.mnuSave.Id = 13
        Me.mnuSave.ImageOptions.Image = CType(resources.GetObject("mnuSave.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSave.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSave.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSave.ItemAppearance.Pressed.Options.UseFont = True
        Me.mnuSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuSave.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSave.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.mnuSave.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSavePDF)})
        Me.mnuSave.Name = "mnuSave"
        ToolTipTitleItem4.Text = "Save As..."
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Save file as native RPT document, RTF document for Microsoft Word, or PDF docume" &
    "nt for Adobe Acrobat Reader"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.mnuSave.SuperTip = SuperToolTip4
        '
        'btnSavePDF
        '
        Me.btnSavePDF.Caption = "PDF"
        Me.btnSavePDF.CategoryGuid = New System.Guid("9e0ed1c0-9733-4b66-8d5a-b5d57535c49c")
        Me.btnSavePDF.Id = 14
        Me.btnSavePDF.ImageOptions.Image = CType(resources.GetObject("btnSavePDF.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSavePDF.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSavePDF.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSavePDF.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSavePDF.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnSavePDF.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSavePDF.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSavePDF.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSavePDF.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnSavePDF.Name = "btnSavePDF"
        ToolTipTitleItem5.Text = "Save As PDF"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Saves the current document to the Adobe Acrobat Reader .PDF format"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.btnSavePDF.SuperTip = SuperToolTip5
        '
        'ShowFontFormItem1
        '
        Me.ShowFontFormItem1.CategoryGuid = New System.Guid("f2645e66-0e22-4a9c-89ab-586683a7a9d7")
        Me.ShowFontFormItem1.Id = 42
        Me.ShowFontFormItem1.ImageOptions.Image = CType(resources.GetObject("ShowFontFormItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.ShowFontFormItem1.ImageOptions.LargeImage = CType(resources.GetObject("ShowFontFormItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ShowFontFormItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ShowFontFormItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.ShowFontFormItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ShowFontFormItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.ShowFontFormItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ShowFontFormItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.ShowFontFormItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.ShowFontFormItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.ShowFontFormItem1.Name = "ShowFontFormItem1"
        '
        'InsertPageBreakItem1
        '
        Me.InsertPageBreakItem1.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.InsertPageBreakItem1.Id = 75
        Me.InsertPageBreakItem1.ImageOptions.Image = CType(resources.GetObject("InsertPageBreakItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.InsertPageBreakItem1.ImageOptions.LargeImage = CType(resources.GetObject("InsertPageBreakItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InsertPageBreakItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPageBreakItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.InsertPageBreakItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPageBreakItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.InsertPageBreakItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPageBreakItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.InsertPageBreakItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.InsertPageBreakItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.InsertPageBreakItem1.Name = "InsertPageBreakItem1"
        '
        'btnOrientation
        '
        Me.btnOrientation.Caption = "Landscape"
        Me.btnOrientation.CategoryGuid = New System.Guid("c3cbf860-f37a-4248-a309-9dd4aaaf7d83")
        Me.btnOrientation.Id = 133
        Me.btnOrientation.ImageOptions.Image = CType(resources.GetObject("btnOrientation.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOrientation.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOrientation.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOrientation.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOrientation.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnOrientation.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOrientation.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnOrientation.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnOrientation.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnOrientation.Name = "btnOrientation"
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnBack.Id = 182
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemRichEditStyleEdit1
        '
        Me.RepositoryItemRichEditStyleEdit1.AutoHeight = False
        Me.RepositoryItemRichEditStyleEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemRichEditStyleEdit1.Control = Me.rtfEdit
        Me.RepositoryItemRichEditStyleEdit1.Name = "RepositoryItemRichEditStyleEdit1"
        '
        'RepositoryItemBorderLineStyle1
        '
        Me.RepositoryItemBorderLineStyle1.AutoHeight = False
        Me.RepositoryItemBorderLineStyle1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineStyle1.Control = Me.rtfEdit
        Me.RepositoryItemBorderLineStyle1.Name = "RepositoryItemBorderLineStyle1"
        '
        'RepositoryItemBorderLineWeight1
        '
        Me.RepositoryItemBorderLineWeight1.AutoHeight = False
        Me.RepositoryItemBorderLineWeight1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineWeight1.Control = Me.rtfEdit
        Me.RepositoryItemBorderLineWeight1.Name = "RepositoryItemBorderLineWeight1"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.webPrint)
        Me.XtraScrollableControl1.Controls.Add(Me.rtfEdit)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 90)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1146, 852)
        Me.XtraScrollableControl1.TabIndex = 198
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(589, 304)
        Me.webPrint.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(136, 63)
        Me.webPrint.TabIndex = 352
        Me.webPrint.Visible = False
        '
        'RichEditBarController1
        '
        Me.RichEditBarController1.BarItems.Add(Me.CutItem1)
        Me.RichEditBarController1.BarItems.Add(Me.CopyItem1)
        Me.RichEditBarController1.BarItems.Add(Me.PasteItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ChangeFontNameItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ChangeFontSizeItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ChangeFontColorItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ToggleFontBoldItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ToggleFontItalicItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ToggleFontUnderlineItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ShowFontFormItem1)
        Me.RichEditBarController1.BarItems.Add(Me.UndoItem1)
        Me.RichEditBarController1.BarItems.Add(Me.InsertPageBreakItem1)
        Me.RichEditBarController1.BarItems.Add(Me.InsertPictureItem1)
        Me.RichEditBarController1.BarItems.Add(Me.InsertSymbolItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ToggleTableAutoFitItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ToggleTableAutoFitContentsItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ToggleTableAutoFitWindowItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ChangeSectionPageMarginsItem1)
        Me.RichEditBarController1.BarItems.Add(Me.SetNormalSectionPageMarginsItem1)
        Me.RichEditBarController1.BarItems.Add(Me.SetNarrowSectionPageMarginsItem1)
        Me.RichEditBarController1.BarItems.Add(Me.SetModerateSectionPageMarginsItem1)
        Me.RichEditBarController1.BarItems.Add(Me.SetWideSectionPageMarginsItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ChangeSectionPageOrientationItem1)
        Me.RichEditBarController1.BarItems.Add(Me.SetPortraitPageOrientationItem1)
        Me.RichEditBarController1.BarItems.Add(Me.SetLandscapePageOrientationItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ChangeSectionPaperKindItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ZoomOutItem1)
        Me.RichEditBarController1.BarItems.Add(Me.ZoomInItem1)
        Me.RichEditBarController1.Control = Me.rtfEdit
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'CD1
        '
        Me.CD1.FileName = "OpenFileDialog1"
        '
        'frmReport
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1146, 942)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Summary Editor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichEditFontSizeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichEditStyleEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemBorderLineStyle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemBorderLineWeight1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.RichEditBarController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveDOCX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuEdit As DevExpress.XtraBars.BarSubItem
    Friend WithEvents UndoItem1 As DevExpress.XtraRichEdit.UI.UndoItem
    Friend WithEvents CutItem1 As DevExpress.XtraRichEdit.UI.CutItem
    Friend WithEvents CopyItem1 As DevExpress.XtraRichEdit.UI.CopyItem
    Friend WithEvents PasteItem1 As DevExpress.XtraRichEdit.UI.PasteItem
    Friend WithEvents InsertPictureItem1 As DevExpress.XtraRichEdit.UI.InsertPictureItem
    Friend WithEvents InsertSymbolItem1 As DevExpress.XtraRichEdit.UI.InsertSymbolItem
    Friend WithEvents ToggleTableAutoFitItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitItem
    Friend WithEvents ToggleTableAutoFitContentsItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitContentsItem
    Friend WithEvents ToggleTableAutoFitWindowItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitWindowItem
    Friend WithEvents mnuFormat As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ChangeFontNameItem1 As DevExpress.XtraRichEdit.UI.ChangeFontNameItem
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents ChangeFontSizeItem1 As DevExpress.XtraRichEdit.UI.ChangeFontSizeItem
    Friend WithEvents RepositoryItemRichEditFontSizeEdit1 As DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit
    Friend WithEvents ChangeFontColorItem1 As DevExpress.XtraRichEdit.UI.ChangeFontColorItem
    Friend WithEvents ToggleFontBoldItem1 As DevExpress.XtraRichEdit.UI.ToggleFontBoldItem
    Friend WithEvents ToggleFontItalicItem1 As DevExpress.XtraRichEdit.UI.ToggleFontItalicItem
    Friend WithEvents ToggleFontUnderlineItem1 As DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem
    Friend WithEvents mnuPage As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ChangeSectionPageMarginsItem1 As DevExpress.XtraRichEdit.UI.ChangeSectionPageMarginsItem
    Friend WithEvents SetNormalSectionPageMarginsItem1 As DevExpress.XtraRichEdit.UI.SetNormalSectionPageMarginsItem
    Friend WithEvents SetNarrowSectionPageMarginsItem1 As DevExpress.XtraRichEdit.UI.SetNarrowSectionPageMarginsItem
    Friend WithEvents SetModerateSectionPageMarginsItem1 As DevExpress.XtraRichEdit.UI.SetModerateSectionPageMarginsItem
    Friend WithEvents SetWideSectionPageMarginsItem1 As DevExpress.XtraRichEdit.UI.SetWideSectionPageMarginsItem
    Friend WithEvents ChangeSectionPageOrientationItem1 As DevExpress.XtraRichEdit.UI.ChangeSectionPageOrientationItem
    Friend WithEvents SetPortraitPageOrientationItem1 As DevExpress.XtraRichEdit.UI.SetPortraitPageOrientationItem
    Friend WithEvents SetLandscapePageOrientationItem1 As DevExpress.XtraRichEdit.UI.SetLandscapePageOrientationItem
    Friend WithEvents ChangeSectionPaperKindItem1 As DevExpress.XtraRichEdit.UI.ChangeSectionPaperKindItem
    Friend WithEvents btnGridLines As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuView As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ZoomOutItem1 As DevExpress.XtraRichEdit.UI.ZoomOutItem
    Friend WithEvents ZoomInItem1 As DevExpress.XtraRichEdit.UI.ZoomInItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CommonBar1 As DevExpress.XtraRichEdit.UI.CommonBar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnSaveRTF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSave As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSavePDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ShowFontFormItem1 As DevExpress.XtraRichEdit.UI.ShowFontFormItem
    Friend WithEvents InsertPageBreakItem1 As DevExpress.XtraRichEdit.UI.InsertPageBreakItem
    Friend WithEvents btnOrientation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemRichEditStyleEdit1 As DevExpress.XtraRichEdit.Design.RepositoryItemRichEditStyleEdit
    Friend WithEvents RepositoryItemBorderLineStyle1 As DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineStyle
    Friend WithEvents RepositoryItemBorderLineWeight1 As DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineWeight
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents RichEditBarController1 As DevExpress.XtraRichEdit.UI.RichEditBarController
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
End Class
