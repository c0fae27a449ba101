<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYardage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYardage))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.mnuFile = New DevExpress.XtraBars.BarSubItem()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMerge = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReprint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintMarks = New DevExpress.XtraBars.BarButtonItem()
        Me.btnView = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpenFolder = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExit = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSetup = New DevExpress.XtraBars.BarSubItem()
        Me.btnSetup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStripes = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUngroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTouchMode = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuEdit = New DevExpress.XtraBars.BarSubItem()
        Me.btnUndo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectMult = New DevExpress.XtraBars.BarCheckItem()
        Me.btnColorSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnCalculate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnObjectInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnText = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowStripes = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem()
        Me.btnCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipH = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipV = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotate = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuZooms = New DevExpress.XtraBars.BarSubItem()
        Me.btnZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomWindow = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomSelected = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPan = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.sbDrawingName = New DevExpress.XtraBars.BarStaticItem()
        Me.lblCurrLengthIns = New DevExpress.XtraBars.BarStaticItem()
        Me.lblCurrWidth = New DevExpress.XtraBars.BarStaticItem()
        Me.lblSpreadType = New DevExpress.XtraBars.BarStaticItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnDel = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUnits = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.btnESC = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSPC = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEnt = New DevExpress.XtraBars.BarButtonItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.mnuHelp = New DevExpress.XtraBars.BarSubItem()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SD1 = New System.Windows.Forms.SaveFileDialog()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.btnSnapMid2Pts = New DevExpress.XtraBars.BarButtonItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar4, Me.Bar1, Me.Bar3})
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("File", New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")), New DevExpress.XtraBars.BarManagerCategory("Edit", New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")), New DevExpress.XtraBars.BarManagerCategory("Zooms", New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")), New DevExpress.XtraBars.BarManagerCategory("Help", New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")), New DevExpress.XtraBars.BarManagerCategory("StatusBar", New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")), New DevExpress.XtraBars.BarManagerCategory("Setup", New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")), New DevExpress.XtraBars.BarManagerCategory("Layout", New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3"))})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockWindowTabFont = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarManager1.Form = Me
        Me.BarManager1.HideBarsWhenMerging = False
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuFile, Me.mnuEdit, Me.mnuTools, Me.mnuZooms, Me.mnuHelp, Me.btnNew, Me.btnOpen, Me.btnMerge, Me.btnSave, Me.btnSaveAs, Me.btnPrint, Me.btnPrintMarks, Me.btnExit, Me.btnUndo, Me.btnSelectAll, Me.btnColorSelect, Me.btnCopy, Me.btnFlipH, Me.btnFlipV, Me.btnRotate, Me.btnZoomAll, Me.btnZoomWindow, Me.btnZoomSelected, Me.btnCalculate, Me.btnGroup, Me.btnUngroup, Me.btnHelp, Me.btnObjectInfo, Me.sbDrawingName, Me.lblCurrLengthIns, Me.lblCurrWidth, Me.lblSpreadType, Me.mnuSetup, Me.btnSetup, Me.btnStripes, Me.btnShowStripes, Me.btnText, Me.BarSubItem1, Me.btnReprint, Me.btnOpenFolder, Me.btnHome, Me.btnView, Me.btnTouchMode, Me.btnSelectMult, Me.btnESC, Me.btnDel, Me.btnSPC, Me.btnEnt, Me.btnUnits, Me.btnPan})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 178
        Me.BarManager1.OptionsLayout.AllowAddNewItems = False
        Me.BarManager1.StatusBar = Me.Bar4
        Me.BarManager1.ToolTipController = Me.ToolTipController1
        '
        'Bar2
        '
        Me.Bar2.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Normal.Options.UseFont = True
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFile, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSetup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuEdit), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTools), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZooms, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, DevExpress.XtraBars.BarItemPaintStyle.Caption)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'mnuFile
        '
        Me.mnuFile.Caption = "&File"
        Me.mnuFile.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.mnuFile.Id = 0
        Me.mnuFile.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuFile.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.KeyTip, Me.btnNew, "", False, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard, "", ""), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMerge), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaveAs), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReprint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintMarks), New DevExpress.XtraBars.LinkPersistInfo(Me.btnView, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpenFolder), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHome), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExit, True)})
        Me.mnuFile.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuFile.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.mnuFile.MenuAppearance.HeaderItemAppearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuFile.MenuAppearance.HeaderItemAppearance.Options.UseFont = True
        Me.mnuFile.Name = "mnuFile"
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnNew.Id = 12
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.ShortcutKeyDisplayString = "Ctrl+N"
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnOpen.Hint = "Open File"
        Me.btnOpen.Id = 13
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.ShortcutKeyDisplayString = "Ctrl+O"
        '
        'btnMerge
        '
        Me.btnMerge.Caption = "Merge"
        Me.btnMerge.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnMerge.Hint = "Merge File"
        Me.btnMerge.Id = 14
        Me.btnMerge.ImageOptions.Image = CType(resources.GetObject("btnMerge.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMerge.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMerge.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.ShortcutKeyDisplayString = "FM"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSave.Id = 15
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.ShortcutKeyDisplayString = "Ctrl+S"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Caption = "Save As"
        Me.btnSaveAs.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSaveAs.Id = 16
        Me.btnSaveAs.ImageOptions.Image = CType(resources.GetObject("btnSaveAs.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveAs.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSaveAs.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.ShortcutKeyDisplayString = "FA"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print/Plot"
        Me.btnPrint.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrint.Id = 17
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.ShortcutKeyDisplayString = "Ctrl+P"
        '
        'btnReprint
        '
        Me.btnReprint.Caption = "Reprint Layout"
        Me.btnReprint.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnReprint.Id = 157
        Me.btnReprint.ImageOptions.Image = CType(resources.GetObject("btnReprint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReprint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnReprint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReprint.Name = "btnReprint"
        '
        'btnPrintMarks
        '
        Me.btnPrintMarks.Caption = "Print Registration Marks - ON"
        Me.btnPrintMarks.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrintMarks.Id = 18
        Me.btnPrintMarks.ImageOptions.Image = CType(resources.GetObject("btnPrintMarks.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintMarks.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintMarks.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintMarks.Name = "btnPrintMarks"
        '
        'btnView
        '
        Me.btnView.Caption = "View/Save Layout Details"
        Me.btnView.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnView.Id = 161
        Me.btnView.ImageOptions.Image = CType(resources.GetObject("btnView.ImageOptions.Image"), System.Drawing.Image)
        Me.btnView.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnView.ItemAppearance.Normal.Options.UseFont = True
        Me.btnView.Name = "btnView"
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.Caption = "Open File Manager"
        Me.btnOpenFolder.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnOpenFolder.Id = 159
        Me.btnOpenFolder.ImageOptions.Image = CType(resources.GetObject("btnOpenFolder.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpenFolder.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOpenFolder.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpenFolder.Name = "btnOpenFolder"
        '
        'btnHome
        '
        Me.btnHome.Caption = "Show Home Screen"
        Me.btnHome.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnHome.Id = 160
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnExit
        '
        Me.btnExit.Caption = "Exit Yardage Layout"
        Me.btnExit.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnExit.Id = 21
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnExit.ItemAppearance.Normal.Options.UseFont = True
        Me.btnExit.Name = "btnExit"
        Me.btnExit.ShortcutKeyDisplayString = "Ctrl+X"
        '
        'mnuSetup
        '
        Me.mnuSetup.Caption = "&Set Up"
        Me.mnuSetup.CategoryGuid = New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")
        Me.mnuSetup.Id = 142
        Me.mnuSetup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSetup.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSetup.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSetup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStripes, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGroup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUngroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTouchMode, True)})
        Me.mnuSetup.Name = "mnuSetup"
        '
        'btnSetup
        '
        Me.btnSetup.Caption = "Layout Setup"
        Me.btnSetup.CategoryGuid = New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")
        Me.btnSetup.Id = 143
        Me.btnSetup.ImageOptions.Image = CType(resources.GetObject("btnSetup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSetup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSetup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSetup.Name = "btnSetup"
        '
        'btnStripes
        '
        Me.btnStripes.Caption = "Stripe/Plaid Setup"
        Me.btnStripes.CategoryGuid = New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")
        Me.btnStripes.Id = 145
        Me.btnStripes.ImageOptions.Image = CType(resources.GetObject("btnStripes.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStripes.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnStripes.ItemAppearance.Normal.Options.UseFont = True
        Me.btnStripes.Name = "btnStripes"
        '
        'btnGroup
        '
        Me.btnGroup.Caption = "Group"
        Me.btnGroup.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnGroup.Id = 91
        Me.btnGroup.ImageOptions.Image = CType(resources.GetObject("btnGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnGroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.ShortcutKeyDisplayString = "Ctrl+G"
        '
        'btnUngroup
        '
        Me.btnUngroup.Caption = "Ungroup"
        Me.btnUngroup.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnUngroup.Id = 92
        Me.btnUngroup.ImageOptions.Image = CType(resources.GetObject("btnUngroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUngroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUngroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUngroup.Name = "btnUngroup"
        Me.btnUngroup.ShortcutKeyDisplayString = "Ctrl+U"
        '
        'btnTouchMode
        '
        Me.btnTouchMode.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnTouchMode.Caption = "Touch Screen Mode"
        Me.btnTouchMode.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnTouchMode.Id = 164
        Me.btnTouchMode.ImageOptions.Image = CType(resources.GetObject("btnTouchMode.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTouchMode.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTouchMode.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTouchMode.Name = "btnTouchMode"
        Me.btnTouchMode.ShortcutKeyDisplayString = "TS"
        '
        'mnuEdit
        '
        Me.mnuEdit.Caption = "&Edit"
        Me.mnuEdit.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.mnuEdit.Id = 1
        Me.mnuEdit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuEdit.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuEdit.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectMult), New DevExpress.XtraBars.LinkPersistInfo(Me.btnColorSelect)})
        Me.mnuEdit.Name = "mnuEdit"
        '
        'btnUndo
        '
        Me.btnUndo.Caption = "Undo"
        Me.btnUndo.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnUndo.Id = 22
        Me.btnUndo.ImageOptions.Image = CType(resources.GetObject("btnUndo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUndo.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUndo.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.ShortcutKeyDisplayString = "Ctrl+Z"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Caption = "Select All"
        Me.btnSelectAll.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectAll.Id = 23
        Me.btnSelectAll.ImageOptions.Image = CType(resources.GetObject("btnSelectAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.ShortcutKeyDisplayString = "SA"
        '
        'btnSelectMult
        '
        Me.btnSelectMult.Caption = "Select Multiple Objects"
        Me.btnSelectMult.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectMult.Id = 166
        Me.btnSelectMult.ImageOptions.Image = CType(resources.GetObject("btnSelectMult.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectMult.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectMult.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectMult.Name = "btnSelectMult"
        '
        'btnColorSelect
        '
        Me.btnColorSelect.Caption = "Color Select"
        Me.btnColorSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnColorSelect.Id = 25
        Me.btnColorSelect.ImageOptions.Image = CType(resources.GetObject("btnColorSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnColorSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnColorSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnColorSelect.Name = "btnColorSelect"
        Me.btnColorSelect.ShortcutKeyDisplayString = "CS"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "&Layout"
        Me.BarSubItem1.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.BarSubItem1.Id = 151
        Me.BarSubItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarSubItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnCalculate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnObjectInfo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnText, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowStripes, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'btnCalculate
        '
        Me.btnCalculate.Caption = "Calculate"
        Me.btnCalculate.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnCalculate.Enabled = False
        Me.btnCalculate.Id = 85
        Me.btnCalculate.ImageOptions.Image = CType(resources.GetObject("btnCalculate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCalculate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalculate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalculate.Name = "btnCalculate"
        '
        'btnObjectInfo
        '
        Me.btnObjectInfo.Caption = "Layout Information"
        Me.btnObjectInfo.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnObjectInfo.Id = 112
        Me.btnObjectInfo.ImageOptions.Image = CType(resources.GetObject("btnObjectInfo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectInfo.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectInfo.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectInfo.Name = "btnObjectInfo"
        Me.btnObjectInfo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnText
        '
        Me.btnText.Caption = "Text Editor"
        Me.btnText.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnText.Enabled = False
        Me.btnText.Id = 148
        Me.btnText.ImageOptions.Image = CType(resources.GetObject("btnText.ImageOptions.Image"), System.Drawing.Image)
        Me.btnText.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnText.ItemAppearance.Normal.Options.UseFont = True
        Me.btnText.Name = "btnText"
        Me.btnText.ShortcutKeyDisplayString = "TE"
        '
        'btnShowStripes
        '
        Me.btnShowStripes.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnShowStripes.Caption = "Show Stripe/Plaid"
        Me.btnShowStripes.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnShowStripes.Enabled = False
        Me.btnShowStripes.Id = 147
        Me.btnShowStripes.ImageOptions.Image = CType(resources.GetObject("btnShowStripes.ImageOptions.Image"), System.Drawing.Image)
        Me.btnShowStripes.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowStripes.ItemAppearance.Normal.Options.UseFont = True
        Me.btnShowStripes.Name = "btnShowStripes"
        '
        'mnuTools
        '
        Me.mnuTools.Caption = "&Tools"
        Me.mnuTools.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.mnuTools.Id = 3
        Me.mnuTools.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTools.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipH, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotate, True)})
        Me.mnuTools.Name = "mnuTools"
        '
        'btnCopy
        '
        Me.btnCopy.Caption = "Copy"
        Me.btnCopy.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnCopy.Enabled = False
        Me.btnCopy.Id = 43
        Me.btnCopy.ImageOptions.Image = CType(resources.GetObject("btnCopy.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopy.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopy.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.ShortcutKeyDisplayString = "CO"
        '
        'btnFlipH
        '
        Me.btnFlipH.Caption = "Flip Horizontal"
        Me.btnFlipH.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnFlipH.Enabled = False
        Me.btnFlipH.Id = 45
        Me.btnFlipH.ImageOptions.Image = CType(resources.GetObject("btnFlipH.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipH.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipH.Name = "btnFlipH"
        Me.btnFlipH.ShortcutKeyDisplayString = "FH"
        '
        'btnFlipV
        '
        Me.btnFlipV.Caption = "Flip Vertical"
        Me.btnFlipV.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnFlipV.Enabled = False
        Me.btnFlipV.Id = 46
        Me.btnFlipV.ImageOptions.Image = CType(resources.GetObject("btnFlipV.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipV.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipV.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipV.Name = "btnFlipV"
        Me.btnFlipV.ShortcutKeyDisplayString = "FV"
        '
        'btnRotate
        '
        Me.btnRotate.Caption = "Rotate"
        Me.btnRotate.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnRotate.Enabled = False
        Me.btnRotate.Id = 53
        Me.btnRotate.ImageOptions.Image = CType(resources.GetObject("btnRotate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.ShortcutKeyDisplayString = "RO"
        '
        'mnuZooms
        '
        Me.mnuZooms.Caption = "&Zooms"
        Me.mnuZooms.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.mnuZooms.Id = 6
        Me.mnuZooms.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuZooms.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuZooms.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomSelected), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPan)})
        Me.mnuZooms.Name = "mnuZooms"
        '
        'btnZoomAll
        '
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomAll.Id = 76
        Me.btnZoomAll.ImageOptions.Image = CType(resources.GetObject("btnZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.ShortcutKeyDisplayString = "ZA"
        '
        'btnZoomWindow
        '
        Me.btnZoomWindow.Caption = "Zoom Window"
        Me.btnZoomWindow.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomWindow.Id = 77
        Me.btnZoomWindow.ImageOptions.Image = CType(resources.GetObject("btnZoomWindow.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomWindow.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomWindow.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomWindow.Name = "btnZoomWindow"
        Me.btnZoomWindow.ShortcutKeyDisplayString = "ZW"
        '
        'btnZoomSelected
        '
        Me.btnZoomSelected.Caption = "Zoom Selected"
        Me.btnZoomSelected.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomSelected.Id = 81
        Me.btnZoomSelected.ImageOptions.Image = CType(resources.GetObject("btnZoomSelected.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomSelected.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomSelected.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomSelected.Name = "btnZoomSelected"
        Me.btnZoomSelected.ShortcutKeyDisplayString = "ZS"
        '
        'btnPan
        '
        Me.btnPan.Caption = "Pan Once"
        Me.btnPan.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnPan.Id = 177
        Me.btnPan.ImageOptions.Image = CType(resources.GetObject("btnPan.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPan.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPan.Name = "btnPan"
        Me.btnPan.ShortcutKeyDisplayString = "PA"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.btnHelp.Id = 96
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        '
        'Bar4
        '
        Me.Bar4.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar4.BarAppearance.Normal.Options.UseFont = True
        Me.Bar4.BarName = "Custom 5"
        Me.Bar4.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbDrawingName), New DevExpress.XtraBars.LinkPersistInfo(Me.lblCurrLengthIns), New DevExpress.XtraBars.LinkPersistInfo(Me.lblCurrWidth), New DevExpress.XtraBars.LinkPersistInfo(Me.lblSpreadType)})
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.OptionsBar.DrawSizeGrip = True
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = "Status Bar"
        '
        'sbDrawingName
        '
        Me.sbDrawingName.Caption = "Drawing Name:  Drawing 1"
        Me.sbDrawingName.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.sbDrawingName.Id = 113
        Me.sbDrawingName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbDrawingName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbDrawingName.Name = "sbDrawingName"
        '
        'lblCurrLengthIns
        '
        Me.lblCurrLengthIns.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblCurrLengthIns.Caption = "Current Length:"
        Me.lblCurrLengthIns.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.lblCurrLengthIns.Id = 123
        Me.lblCurrLengthIns.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCurrLengthIns.ItemAppearance.Normal.Options.UseFont = True
        Me.lblCurrLengthIns.Name = "lblCurrLengthIns"
        Me.lblCurrLengthIns.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'lblCurrWidth
        '
        Me.lblCurrWidth.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblCurrWidth.Caption = "Current Width:"
        Me.lblCurrWidth.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.lblCurrWidth.Id = 130
        Me.lblCurrWidth.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCurrWidth.ItemAppearance.Normal.Options.UseFont = True
        Me.lblCurrWidth.Name = "lblCurrWidth"
        Me.lblCurrWidth.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'lblSpreadType
        '
        Me.lblSpreadType.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblSpreadType.Caption = "Spread Type:"
        Me.lblSpreadType.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.lblSpreadType.Id = 135
        Me.lblSpreadType.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblSpreadType.ItemAppearance.Normal.Options.UseFont = True
        Me.lblSpreadType.Name = "lblSpreadType"
        Me.lblSpreadType.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'Bar1
        '
        Me.Bar1.BarName = "TopToolbar"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNew), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSetup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowStripes), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCalculate, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDel), New DevExpress.XtraBars.LinkPersistInfo(Me.btnText), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUngroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomSelected), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPan), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopy, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnFlipH, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUnits, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "TopToolbar"
        '
        'btnDel
        '
        Me.btnDel.Caption = "Delete"
        Me.btnDel.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnDel.Id = 173
        Me.btnDel.ImageOptions.Image = CType(resources.GetObject("btnDel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDel.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDel.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDel.Name = "btnDel"
        Me.btnDel.ShortcutKeyDisplayString = "ER"
        '
        'btnUnits
        '
        Me.btnUnits.Caption = "Units: IN"
        Me.btnUnits.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnUnits.Id = 176
        Me.btnUnits.ImageOptions.Image = CType(resources.GetObject("btnUnits.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUnits.Name = "btnUnits"
        '
        'Bar3
        '
        Me.Bar3.BarName = "SideToolbar"
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnColorSelect), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectMult), New DevExpress.XtraBars.LinkPersistInfo(Me.btnESC), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSPC), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEnt)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DisableClose = True
        Me.Bar3.OptionsBar.DisableCustomization = True
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "SideToolbar"
        '
        'btnESC
        '
        Me.btnESC.Caption = "Escape Key"
        Me.btnESC.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnESC.Id = 172
        Me.btnESC.ImageOptions.Image = CType(resources.GetObject("btnESC.ImageOptions.Image"), System.Drawing.Image)
        Me.btnESC.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnESC.ItemAppearance.Normal.Options.UseFont = True
        Me.btnESC.Name = "btnESC"
        '
        'btnSPC
        '
        Me.btnSPC.Caption = "Space Bar"
        Me.btnSPC.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSPC.Id = 174
        Me.btnSPC.ImageOptions.Image = CType(resources.GetObject("btnSPC.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSPC.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSPC.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSPC.Name = "btnSPC"
        '
        'btnEnt
        '
        Me.btnEnt.Caption = "Enter Key"
        Me.btnEnt.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnEnt.Id = 175
        Me.btnEnt.ImageOptions.Image = CType(resources.GetObject("btnEnt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEnt.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEnt.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEnt.Name = "btnEnt"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.AppearancesBar.ItemsFont = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesDocumentManager.View.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesDocumentManager.View.Options.UseFont = True
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1486, 68)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 737)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1486, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 68)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(44, 669)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1486, 68)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 669)
        '
        'mnuHelp
        '
        Me.mnuHelp.Caption = "Help"
        Me.mnuHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.mnuHelp.Id = 8
        Me.mnuHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuHelp.Name = "mnuHelp"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AllowHtmlText = True
        Me.ToolTipController1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.ToolTipController1.Appearance.Options.UseFont = True
        Me.ToolTipController1.AppearanceTitle.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ToolTipController1.AppearanceTitle.Options.UseFont = True
        Me.ToolTipController1.AutoPopDelay = 8000
        Me.ToolTipController1.CloseOnClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.KeepWhileHovered = True
        Me.ToolTipController1.ReshowDelay = 10
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ShowBeak = True
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(18, 17)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(1420, 648)
        Me.CAD1.TabIndex = 15
        '
        'btnSnapMid2Pts
        '
        Me.btnSnapMid2Pts.Caption = "Snap Mid 2 Pts"
        Me.btnSnapMid2Pts.CategoryGuid = New System.Guid("d8a503b8-57cb-4e7f-a6eb-3c66b6159fec")
        Me.btnSnapMid2Pts.Id = 106
        Me.btnSnapMid2Pts.ImageOptions.Image = CType(resources.GetObject("btnSnapMid2Pts.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSnapMid2Pts.Name = "btnSnapMid2Pts"
        Me.btnSnapMid2Pts.ShortcutKeyDisplayString = "S2"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CAD1, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(44, 68)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 227.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1442, 669)
        Me.TableLayoutPanel1.TabIndex = 165
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Metropolis"
        '
        'frmYardage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1486, 766)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmYardage.IconOptions.Icon"), System.Drawing.Icon)
        Me.IconOptions.Image = CType(resources.GetObject("frmYardage.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "frmYardage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Yardage Calculator"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuEdit As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuZooms As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMerge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintMarks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUndo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnColorSelect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomWindow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomSelected As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCalculate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUngroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SD1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnObjectInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents sbDrawingName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblCurrLengthIns As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblCurrWidth As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblSpreadType As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnSnapMid2Pts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSetup As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSetup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStripes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnShowStripes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnReprint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpenFolder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTouchMode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectMult As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents btnESC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSPC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEnt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUnits As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
End Class
