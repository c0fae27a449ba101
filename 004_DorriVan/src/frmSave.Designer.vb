<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSave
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSave))
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lstStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.CADAll = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        Me.CADPocket = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStyleName = New FocusedTextBox.FocusedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtShortDesc = New FocusedTextBox.FocusedTextBox()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSloper = New DevExpress.XtraBars.BarCheckItem()
        Me.chkFlip = New DevExpress.XtraBars.BarCheckItem()
        Me.chkSquare = New DevExpress.XtraBars.BarCheckItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuSettings = New DevExpress.XtraBars.BarSubItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabImages = New DevExpress.XtraTab.XtraTabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.lstStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabImages.SuspendLayout()
        Me.tabPatterns.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.GroupControl3.ContentImageAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl3.Location = New System.Drawing.Point(13, 101)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(309, 650)
        Me.GroupControl3.TabIndex = 170
        Me.GroupControl3.Text = "Existing Styles"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.lstStyles)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(305, 625)
        Me.XtraScrollableControl2.TabIndex = 329
        '
        'lstStyles
        '
        Me.lstStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
		Me.lstStyles.Appearance.Options.UseFont = True
		Me.lstStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstStyles.ImageList = Me.ImageCollection1
        Me.lstStyles.Location = New System.Drawing.Point(0, 0)
        Me.lstStyles.Name = "lstStyles"
        Me.lstStyles.Size = New System.Drawing.Size(305, 625)
        Me.lstStyles.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstStyles.TabIndex = 342
        Me.lstStyles.TabStop = False
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "Cancel_16x16.png")
        Me.ImageCollection1.Images.SetKeyName(1, "Apply_16x16.png")
        '
        'CADAll
        '
        Me.CADAll.BackColor = System.Drawing.Color.White
		Me.CADAll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CADAll.Location = New System.Drawing.Point(21, 16)
		Me.CADAll.Name = "CADAll"
		Me.CADAll.Size = New System.Drawing.Size(894, 571)
		Me.CADAll.TabIndex = 42
		'
		'CAD2
		'
		Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CAD2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CAD2.Location = New System.Drawing.Point(58, 62)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(300, 400)
		Me.CAD2.TabIndex = 0
		'
		'CAD3
		'
		Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CAD3.Cursor = System.Windows.Forms.Cursors.Default
		Me.CAD3.Location = New System.Drawing.Point(428, 62)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(300, 400)
		Me.CAD3.TabIndex = 0
        '
        'CADCollar
        '
        Me.CADCollar.BackColor = System.Drawing.Color.White
        Me.CADCollar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADCollar.Location = New System.Drawing.Point(485, 214)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(38, 44)
        Me.CADCollar.TabIndex = 351
        Me.CADCollar.Visible = False
        '
        'CADFacing
        '
        Me.CADFacing.BackColor = System.Drawing.Color.White
        Me.CADFacing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADFacing.Location = New System.Drawing.Point(484, 114)
        Me.CADFacing.Name = "CADFacing"
        Me.CADFacing.Size = New System.Drawing.Size(38, 44)
        Me.CADFacing.TabIndex = 354
        Me.CADFacing.Visible = False
        '
        'CADPocket
        '
        Me.CADPocket.BackColor = System.Drawing.Color.White
        Me.CADPocket.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADPocket.Location = New System.Drawing.Point(485, 164)
        Me.CADPocket.Name = "CADPocket"
        Me.CADPocket.Size = New System.Drawing.Size(38, 44)
        Me.CADPocket.TabIndex = 349
        Me.CADPocket.Visible = False
        '
        'CADLower
        '
        Me.CADLower.BackColor = System.Drawing.Color.White
        Me.CADLower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADLower.Location = New System.Drawing.Point(535, 214)
        Me.CADLower.Name = "CADLower"
        Me.CADLower.Size = New System.Drawing.Size(38, 44)
        Me.CADLower.TabIndex = 350
        Me.CADLower.Visible = False
        '
        'CADSleeve
        '
        Me.CADSleeve.BackColor = System.Drawing.Color.White
        Me.CADSleeve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADSleeve.Location = New System.Drawing.Point(535, 114)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(38, 44)
        Me.CADSleeve.TabIndex = 352
        Me.CADSleeve.Visible = False
        '
        'CADTorso
        '
        Me.CADTorso.BackColor = System.Drawing.Color.White
        Me.CADTorso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADTorso.Location = New System.Drawing.Point(535, 164)
        Me.CADTorso.Name = "CADTorso"
        Me.CADTorso.Size = New System.Drawing.Size(38, 44)
        Me.CADTorso.TabIndex = 353
        Me.CADTorso.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(14, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 17)
        Me.Label1.TabIndex = 348
        Me.Label1.Text = "Style Name:"
        '
        'txtStyleName
        '
        Me.txtStyleName.CharacterOnly = True
        Me.txtStyleName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtStyleName.EnterKey = True
        Me.txtStyleName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStyleName.ForeColor = System.Drawing.Color.Black
		Me.txtStyleName.Location = New System.Drawing.Point(129, 32)
        Me.txtStyleName.Mandatory = False
        Me.txtStyleName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStyleName.MaxLength = 50
        Me.txtStyleName.Name = "txtStyleName"
        Me.txtStyleName.NumericOnly = False
        Me.txtStyleName.ReplaceApostrophe = True
        Me.txtStyleName.ReplaceChar = True
        Me.txtStyleName.ReplacePeriod = False
        Me.txtStyleName.SelectAllText = False
        Me.txtStyleName.Size = New System.Drawing.Size(325, 22)
        Me.txtStyleName.TabIndex = 347
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(482, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 373
        Me.Label2.Text = "Description:"
        '
        'txtShortDesc
        '
        Me.txtShortDesc.CharacterOnly = True
        Me.txtShortDesc.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtShortDesc.EnterKey = True
        Me.txtShortDesc.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtShortDesc.ForeColor = System.Drawing.Color.Black
		Me.txtShortDesc.Location = New System.Drawing.Point(597, 32)
        Me.txtShortDesc.Mandatory = False
        Me.txtShortDesc.MandatoryColor = System.Drawing.Color.Empty
        Me.txtShortDesc.MaxLength = 50
        Me.txtShortDesc.Name = "txtShortDesc"
        Me.txtShortDesc.NumericOnly = False
        Me.txtShortDesc.ReplaceApostrophe = True
        Me.txtShortDesc.ReplaceChar = True
        Me.txtShortDesc.ReplacePeriod = False
        Me.txtShortDesc.SelectAllText = False
        Me.txtShortDesc.Size = New System.Drawing.Size(509, 22)
        Me.txtShortDesc.TabIndex = 372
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnCancel, Me.btnSave, Me.btnHelp, Me.lblScreen, Me.BarStaticItem1, Me.chkSloper, Me.chkFlip, Me.chkSquare, Me.btnBack, Me.mnuSettings})
        Me.barTools.MaxItemId = 26
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBack, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSloper, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkFlip, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSquare, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCancel, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.Id = 24
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnBack.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        '
        'chkSloper
        '
        Me.chkSloper.Caption = "Print Overlay"
        Me.chkSloper.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkSloper.Id = 21
        Me.chkSloper.ImageOptions.Image = CType(resources.GetObject("chkSloper.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSloper.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemAppearance.Disabled.Options.UseFont = True
        Me.chkSloper.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemAppearance.Hovered.Options.UseFont = True
        Me.chkSloper.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSloper.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemAppearance.Pressed.Options.UseFont = True
        Me.chkSloper.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.chkSloper.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.chkSloper.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkSloper.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.chkSloper.Name = "chkSloper"
        '
        'chkFlip
        '
        Me.chkFlip.Caption = "Flip Patterns"
        Me.chkFlip.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkFlip.Id = 22
        Me.chkFlip.ImageOptions.Image = CType(resources.GetObject("chkFlip.ImageOptions.Image"), System.Drawing.Image)
        Me.chkFlip.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemAppearance.Disabled.Options.UseFont = True
        Me.chkFlip.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemAppearance.Hovered.Options.UseFont = True
        Me.chkFlip.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemAppearance.Normal.Options.UseFont = True
        Me.chkFlip.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemAppearance.Pressed.Options.UseFont = True
        Me.chkFlip.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.chkFlip.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.chkFlip.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkFlip.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.chkFlip.Name = "chkFlip"
        '
        'chkSquare
        '
        Me.chkSquare.Caption = "Print Square"
        Me.chkSquare.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkSquare.Id = 23
        Me.chkSquare.ImageOptions.Image = CType(resources.GetObject("chkSquare.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSquare.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemAppearance.Disabled.Options.UseFont = True
        Me.chkSquare.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemAppearance.Hovered.Options.UseFont = True
        Me.chkSquare.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSquare.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemAppearance.Pressed.Options.UseFont = True
        Me.chkSquare.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.chkSquare.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.chkSquare.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkSquare.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.chkSquare.Name = "chkSquare"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 12
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnSave.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = ""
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
        Me.btnHelp.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel"
        Me.btnCancel.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnCancel.Id = 8
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnCancel.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnCancel.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCancel.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnCancel.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnCancel.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnCancel.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnCancel.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnCancel.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1285, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 803)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1285, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 754)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1285, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 754)
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Save Style"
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
        Me.lblScreen.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "          "
        Me.BarStaticItem1.Id = 20
        Me.BarStaticItem1.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Disabled.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Hovered.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem1.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.BarStaticItem1.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.BarStaticItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'mnuSettings
        '
        Me.mnuSettings.Caption = "Settings"
        Me.mnuSettings.Id = 25
        Me.mnuSettings.ImageOptions.Image = CType(resources.GetObject("mnuSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSettings.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemAppearance.Disabled.Options.UseFont = True
        Me.mnuSettings.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemAppearance.Hovered.Options.UseFont = True
        Me.mnuSettings.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSettings.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemAppearance.Pressed.Options.UseFont = True
        Me.mnuSettings.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.mnuSettings.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.mnuSettings.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuSettings.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.mnuSettings.Name = "mnuSettings"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
		Me.tabAll.Appearance.Options.UseFont = True
		Me.tabAll.Location = New System.Drawing.Point(338, 102)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabImages
        Me.tabAll.Size = New System.Drawing.Size(942, 649)
        Me.tabAll.TabIndex = 373
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabImages, Me.tabPatterns, Me.tabSummary})
        '
        'tabImages
        '
        Me.tabImages.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabImages.Appearance.Header.Options.UseFont = True
        Me.tabImages.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabImages.Appearance.HeaderActive.Options.UseFont = True
        Me.tabImages.Appearance.HeaderDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabImages.Appearance.HeaderDisabled.Options.UseFont = True
        Me.tabImages.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabImages.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabImages.Controls.Add(Me.Label4)
        Me.tabImages.Controls.Add(Me.CAD2)
        Me.tabImages.Controls.Add(Me.CAD3)
        Me.tabImages.Controls.Add(Me.Label3)
        Me.tabImages.ImageOptions.Image = CType(resources.GetObject("tabImages.ImageOptions.Image"), System.Drawing.Image)
        Me.tabImages.Name = "tabImages"
        Me.tabImages.Size = New System.Drawing.Size(940, 605)
        Me.tabImages.Text = "Style Images"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(425, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 17)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "Back View"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(55, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 17)
        Me.Label3.TabIndex = 349
        Me.Label3.Text = "Front View"
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPatterns.Appearance.Header.Options.UseFont = True
        Me.tabPatterns.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabPatterns.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPatterns.Appearance.HeaderDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPatterns.Appearance.HeaderDisabled.Options.UseFont = True
        Me.tabPatterns.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPatterns.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabPatterns.Controls.Add(Me.CADAll)
        Me.tabPatterns.ImageOptions.Image = CType(resources.GetObject("tabPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.Size = New System.Drawing.Size(940, 605)
        Me.tabPatterns.Text = "Patterns"
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.HeaderDisabled.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabSummary.Controls.Add(Me.CADFacing)
        Me.tabSummary.Controls.Add(Me.CADCollar)
        Me.tabSummary.Controls.Add(Me.CADTorso)
        Me.tabSummary.Controls.Add(Me.CADSleeve)
        Me.tabSummary.Controls.Add(Me.CADLower)
        Me.tabSummary.Controls.Add(Me.CADPocket)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(940, 605)
        Me.tabSummary.Text = "Summary"
        '
        'rtfSummary
        '
        Me.rtfSummary.Location = New System.Drawing.Point(0, 0)
        Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.Options.TableOptions.GridLines = DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden
        Me.rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.ReadOnly = True
        Me.rtfSummary.Size = New System.Drawing.Size(892, 641)
        Me.rtfSummary.TabIndex = 376
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl3)
        Me.XtraScrollableControl5.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1285, 754)
        Me.XtraScrollableControl5.TabIndex = 379
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.txtShortDesc)
        Me.GroupControl1.Controls.Add(Me.txtStyleName)
        Me.GroupControl1.Location = New System.Drawing.Point(13, 9)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1127, 76)
        Me.GroupControl1.TabIndex = 384
        '
        'frmSave
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1285, 803)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl5)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmSave.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Style"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.lstStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabImages.ResumeLayout(False)
        Me.tabImages.PerformLayout()
        Me.tabPatterns.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CADAll As CADEngine.NET.CADControl
	Friend WithEvents CAD2 As CADEngine.NET.CADControl
	Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStyleName As FocusedTextBox.FocusedTextBox
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl
    Friend WithEvents CADPocket As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents lstStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtShortDesc As FocusedTextBox.FocusedTextBox
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
	Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
	Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
	Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents chkSloper As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents chkFlip As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents chkSquare As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSettings As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tabImages As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
End Class
