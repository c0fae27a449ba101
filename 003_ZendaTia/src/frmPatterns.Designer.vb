Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatterns))
        Me.imgStatusList = New System.Windows.Forms.ImageList(Me.components)
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblCmd = New System.Windows.Forms.Label()
        Me.imgOMColorList = New System.Windows.Forms.ImageList(Me.components)
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.txtCalc = New DevExpress.XtraBars.BarStaticItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.mnuFile = New DevExpress.XtraBars.BarSubItem()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMerge = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPNG = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReprint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintMarks = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpenFolder = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYC = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExit = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSelect = New DevExpress.XtraBars.BarSubItem()
        Me.btnSelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectCrossing = New DevExpress.XtraBars.BarButtonItem()
        Me.btnColorSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnObjectSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuCreate = New DevExpress.XtraBars.BarSubItem()
        Me.btnLine = New DevExpress.XtraBars.BarButtonItem()
        Me.btnArc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCircle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCurve = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRectangle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnText = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSpec = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPoint = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem()
        Me.btnIntersect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLocateMid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLocatePt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMirror = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMovePoint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOffset = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScissors = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSegment = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSquareLine = New DevExpress.XtraBars.BarButtonItem()
        Me.btnErase = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUndo = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTransform = New DevExpress.XtraBars.BarSubItem()
        Me.btnAlign = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCopyRadial = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipH = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipV = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotateAngle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotateUnits = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScale = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDesign = New DevExpress.XtraBars.BarSubItem()
        Me.btnDartTransfer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSlashSpread = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSlashPivot = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTrueDart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTruePleat = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMoveDart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPlaceSymbol = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuMeasure = New DevExpress.XtraBars.BarSubItem()
        Me.btnMeasure = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMeasureAngle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTapeMeasure = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuZooms = New DevExpress.XtraBars.BarSubItem()
        Me.btnZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomWindow = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomIn = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomOut = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomPrevious = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomSelected = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPan = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuObjects = New DevExpress.XtraBars.BarSubItem()
        Me.btnObjectSettings = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChange = New DevExpress.XtraBars.BarButtonItem()
        Me.btnObjectInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEraseInvalid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUngroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStyles = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUtilities = New DevExpress.XtraBars.BarSubItem()
        Me.btnConstPt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCalculator = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCalcScale = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDecimalChart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSetGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnViewGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowSloper = New DevExpress.XtraBars.BarButtonItem()
        Me.chkTR = New DevExpress.XtraBars.BarCheckItem()
        Me.btnResetDocker = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTS = New DevExpress.XtraBars.BarButtonItem()
        Me.sbSpacer1 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnCalcEdit = New DevExpress.XtraBars.BarEditItem()
        Me.ricboStyles = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.txtCopyLength = New DevExpress.XtraBars.BarEditItem()
        Me.riCopyLength = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.btnCopyLength = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUnits = New DevExpress.XtraBars.BarButtonItem()
        Me.sbSpacer = New DevExpress.XtraBars.BarStaticItem()
        Me.barZooms = New DevExpress.XtraBars.Bar()
        Me.StatusBar = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbcboStyles = New DevExpress.XtraBars.BarEditItem()
        Me.ricboUserStyles = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.sbDrawingName = New DevExpress.XtraBars.BarStaticItem()
        Me.sbSpacer3 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbColorEdit = New DevExpress.XtraBars.BarEditItem()
        Me.ricboColor = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbcboLineType = New DevExpress.XtraBars.BarEditItem()
        Me.ricboType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbcboWidth = New DevExpress.XtraBars.BarEditItem()
        Me.ricboWidth = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.barTools = New DevExpress.XtraBars.Bar()
        Me.barCreate = New DevExpress.XtraBars.Bar()
        Me.barDesign = New DevExpress.XtraBars.Bar()
        Me.barNumberPad = New DevExpress.XtraBars.Bar()
        Me.btn1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn4 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn5 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn6 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn7 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn8 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn9 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn0 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDec = New DevExpress.XtraBars.BarButtonItem()
        Me.btnComma = New DevExpress.XtraBars.BarButtonItem()
        Me.barTouchMode = New DevExpress.XtraBars.Bar()
        Me.btnEnter = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSpace = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEscape = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectMulti = New DevExpress.XtraBars.BarCheckItem()
        Me.barFile = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.mnuHelp = New DevExpress.XtraBars.BarSubItem()
        Me.btnObjectManager = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUngroupOverride = New DevExpress.XtraBars.BarButtonItem()
        Me.chkPan = New DevExpress.XtraBars.BarCheckItem()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMatch = New DevExpress.XtraBars.BarButtonItem()
        Me.btnResetObjects = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCHQuick = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHide = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSuperTips = New DevExpress.XtraBars.BarButtonItem()
        Me.ricboLineType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ricboStyle = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SD1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riCopyLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboUserStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboLineType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'imgStatusList
        Me.imgStatusList.ImageStream = CType(resources.GetObject("imgStatusList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStatusList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStatusList.Images.SetKeyName(0, "LineWidth0.gif")
        Me.imgStatusList.Images.SetKeyName(1, "LineWidth1.gif")
        Me.imgStatusList.Images.SetKeyName(2, "LineWidth2.gif")
        Me.imgStatusList.Images.SetKeyName(3, "LineWidth3.gif")
        Me.imgStatusList.Images.SetKeyName(4, "LineWidth4.gif")
        'BarAndDockingController1
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        'PanelControl1
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.lblCmd)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(44, 85)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1513, 39)
        Me.PanelControl1.TabIndex = 14
        'lblCmd
        Me.lblCmd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCmd.AutoSize = True
        Me.lblCmd.BackColor = System.Drawing.Color.Transparent
        Me.lblCmd.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblCmd.Location = New System.Drawing.Point(11, 13)
        Me.lblCmd.Name = "lblCmd"
        Me.lblCmd.Size = New System.Drawing.Size(145, 17)
        Me.lblCmd.TabIndex = 3
        Me.lblCmd.Text = "Dart Transfer (DT):"
        'imgOMColorList
        Me.imgOMColorList.ImageStream = CType(resources.GetObject("imgOMColorList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgOMColorList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgOMColorList.Images.SetKeyName(0, "ColorDkGreen.png")
        Me.imgOMColorList.Images.SetKeyName(1, "ColorDkBlue.png")
        Me.imgOMColorList.Images.SetKeyName(2, "ColorDkRed.png")
        Me.imgOMColorList.Images.SetKeyName(3, "ColorMagenta.png")
        Me.imgOMColorList.Images.SetKeyName(4, "ColorOrange.png")
        Me.imgOMColorList.Images.SetKeyName(5, "ColorBlack.png")
        Me.imgOMColorList.Images.SetKeyName(6, "ColorDkYellow.png")
        Me.imgOMColorList.Images.SetKeyName(7, "ColorPurple.png")
        'CAD1
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(0, 0)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(1513, 886)
        Me.CAD1.TabIndex = 15
        'txtCalc
        Me.txtCalc.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtCalc.Caption = "Calculator:"
        Me.txtCalc.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.txtCalc.Id = 141
        Me.txtCalc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCalc.ItemAppearance.Normal.Options.UseFont = True
        Me.txtCalc.Name = "txtCalc"
        'Panel1
        Me.Panel1.Controls.Add(Me.CAD1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(44, 124)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1513, 886)
        Me.Panel1.TabIndex = 20
        'DefaultLookAndFeel1
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Metropolis"
        'BarManager1
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.barZooms, Me.StatusBar, Me.barTools, Me.barCreate, Me.barDesign, Me.barNumberPad, Me.barTouchMode, Me.barFile})
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("File", New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")), New DevExpress.XtraBars.BarManagerCategory("Select", New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")), New DevExpress.XtraBars.BarManagerCategory("Create", New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")), New DevExpress.XtraBars.BarManagerCategory("Design", New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")), New DevExpress.XtraBars.BarManagerCategory("Measure", New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")), New DevExpress.XtraBars.BarManagerCategory("Zooms", New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")), New DevExpress.XtraBars.BarManagerCategory("Utilities", New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")), New DevExpress.XtraBars.BarManagerCategory("Help", New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")), New DevExpress.XtraBars.BarManagerCategory("Status Bar", New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")), New DevExpress.XtraBars.BarManagerCategory("Numbers", New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")), New DevExpress.XtraBars.BarManagerCategory("TouchMode", New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")), New DevExpress.XtraBars.BarManagerCategory("Objects", New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")), New DevExpress.XtraBars.BarManagerCategory("Transform", New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0"))})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.imgStatusList
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuFile, Me.mnuSelect, Me.mnuCreate, Me.mnuTools, Me.btnScissors, Me.mnuDesign, Me.mnuMeasure, Me.mnuZooms, Me.mnuUtilities, Me.mnuHelp, Me.btnNew, Me.btnOpen, Me.btnMerge, Me.btnSave, Me.btnSaveAs, Me.btnPrint, Me.btnYC, Me.btnReprint, Me.btnOpenFolder, Me.btnExit, Me.btnUndo, Me.btnSelectAll, Me.btnSelectCrossing, Me.btnColorSelect, Me.btnLine, Me.btnArc, Me.btnCircle, Me.btnCurve, Me.btnRectangle, Me.btnText, Me.btnSpec, Me.btnCopy, Me.btnCopyRadial, Me.btnFlipH, Me.btnFlipV, Me.btnLocateMid, Me.btnLocatePt, Me.btnMirror, Me.btnMovePoint, Me.btnRotate, Me.btnRotateAngle, Me.btnRotateUnits, Me.btnScale, Me.btnSegment, Me.btnSquareLine, Me.btnDartTransfer, Me.btnSlashSpread, Me.btnSlashPivot, Me.btnTrueDart, Me.btnTruePleat, Me.btnMoveDart, Me.btnPlaceSymbol, Me.btnMeasure, Me.btnMeasureAngle, Me.btnTapeMeasure, Me.btnZoomAll, Me.btnZoomWindow, Me.btnZoomIn, Me.btnZoomOut, Me.btnZoomPrevious, Me.btnZoomSelected, Me.btnConstPt, Me.btnChange, Me.btnCalculator, Me.btnDecimalChart, Me.btnGroup, Me.btnUngroup, Me.btnHelp, Me.btnUnits, Me.btnObjectInfo, Me.sbDrawingName, Me.sbSpacer1, Me.sbSpacer3, Me.sbColorEdit, Me.BarStaticItem2, Me.sbcboLineType, Me.BarStaticItem5, Me.sbcboWidth, Me.btnPoint, Me.BarStaticItem1, Me.btnCalcEdit, Me.btnObjectSettings, Me.btnIntersect, Me.btnOffset, Me.btnAlign, Me.btnObjectSelect, Me.btnObjectManager, Me.btnUngroupOverride, Me.btnSetGrid, Me.btnViewGrid, Me.btnDeleteGrid, Me.btnErase, Me.btnPrintMarks, Me.btnTS, Me.btnResetDocker, Me.btnEraseInvalid, Me.btnCalcScale, Me.btnEnter, Me.btnSpace, Me.btnEscape, Me.btn1, Me.btn2, Me.btn3, Me.btn4, Me.btn5, Me.btn6, Me.btn7, Me.btn8, Me.btn9, Me.btn0, Me.btnDec, Me.btnComma, Me.btnSelectMulti, Me.chkPan, Me.btnHome, Me.sbSpacer, Me.btnMatch, Me.mnuObjects, Me.btnResetObjects, Me.txtCopyLength, Me.btnCHQuick, Me.btnCopyLength, Me.btnPNG, Me.chkTR, Me.btnShowSloper, Me.btnHide, Me.btnPan, Me.mnuTransform, Me.btnSuperTips, Me.sbcboStyles, Me.BarStaticItem3, Me.btnStyles})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 260
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ricboColor, Me.ricboType, Me.ricboWidth, Me.ricboLineType, Me.RepositoryItemCalcEdit1, Me.ricboStyles, Me.RepositoryItemCheckEdit1, Me.ricboStyle, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.riCopyLength, Me.RepositoryItemTextEdit5, Me.ricboUserStyles})
        Me.BarManager1.StatusBar = Me.StatusBar
        Me.BarManager1.ToolTipController = Me.ToolTipController1
        'Bar2
        Me.Bar2.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Normal.Options.UseFont = True
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.CanDockStyle = CType(DevExpress.XtraBars.BarCanDockStyle.Top, DevExpress.XtraBars.BarCanDockStyle)
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = CType(DevExpress.XtraBars.BarDockStyle.Top, DevExpress.XtraBars.BarDockStyle)
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuFile, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuSelect, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuCreate, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuTools, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuTransform, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuDesign, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuMeasure, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuZooms, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuObjects, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.mnuUtilities, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.sbSpacer1, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.BarStaticItem1, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnCalcEdit, "", False, True, True, 68), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.txtCopyLength, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCopyLength, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUnits, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.sbSpacer, DevExpress.XtraBars.BarItem))})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        'mnuFile
        Me.mnuFile.Caption = "&File"
        Me.mnuFile.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.mnuFile.Id = 0
        Me.mnuFile.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuFile.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.KeyTip, Me.btnNew, "", False, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard, "", ""), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnOpen, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMerge, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSave, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSaveAs, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPNG, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPrint, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnReprint, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPrintMarks, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnOpenFolder, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYC, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnExit, DevExpress.XtraBars.BarItem))})
        Me.mnuFile.Name = "mnuFile"
        'btnNew
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnNew.Id = 12
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.ShortcutKeyDisplayString = "Ctrl+N"
        'btnOpen
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnOpen.Id = 13
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.ShortcutKeyDisplayString = "Ctrl+O"
        'btnMerge
        Me.btnMerge.Caption = "Merge"
        Me.btnMerge.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnMerge.Id = 14
        Me.btnMerge.ImageOptions.Image = CType(resources.GetObject("btnMerge.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMerge.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMerge.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.ShortcutKeyDisplayString = "FM"
        'btnSave
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSave.Id = 15
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.ShortcutKeyDisplayString = "Ctrl+S"
        'btnSaveAs
        Me.btnSaveAs.Caption = "Save As"
        Me.btnSaveAs.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSaveAs.Id = 16
        Me.btnSaveAs.ImageOptions.Image = CType(resources.GetObject("btnSaveAs.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveAs.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAs.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.ShortcutKeyDisplayString = "FA"
        'btnPNG
        Me.btnPNG.Caption = "Save to PNG"
        Me.btnPNG.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPNG.Id = 245
        Me.btnPNG.ImageOptions.Image = CType(resources.GetObject("btnPNG.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPNG.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPNG.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPNG.Name = "btnPNG"
        Me.btnPNG.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnPrint
        Me.btnPrint.Caption = "Print/Plot"
        Me.btnPrint.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrint.Id = 158
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.ShortcutKeyDisplayString = "Ctrl+P"
        'btnReprint
        Me.btnReprint.Caption = "Reprint"
        Me.btnReprint.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnReprint.Id = 160
        Me.btnReprint.ImageOptions.Image = CType(resources.GetObject("btnReprint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReprint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.ShortcutKeyDisplayString = "RP"
        'btnPrintMarks
        Me.btnPrintMarks.Caption = "Print Registration Marks - ON"
        Me.btnPrintMarks.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrintMarks.Id = 193
        Me.btnPrintMarks.ImageOptions.Image = CType(resources.GetObject("btnPrintMarks.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintMarks.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintMarks.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintMarks.Name = "btnPrintMarks"
        'btnOpenFolder
        Me.btnOpenFolder.Caption = "Open File Manager"
        Me.btnOpenFolder.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnOpenFolder.Id = 148
        Me.btnOpenFolder.ImageOptions.Image = CType(resources.GetObject("btnOpenFolder.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpenFolder.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenFolder.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpenFolder.Name = "btnOpenFolder"
        'btnYC
        Me.btnYC.Caption = "Yardage Calculator"
        Me.btnYC.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnYC.Id = 159
        Me.btnYC.ImageOptions.Image = CType(resources.GetObject("btnYC.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYC.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYC.ItemAppearance.Normal.Options.UseFont = True
        Me.btnYC.Name = "btnYC"
        'btnExit
        Me.btnExit.Caption = "Exit Pattern Editor"
        Me.btnExit.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnExit.Id = 21
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ItemAppearance.Normal.Options.UseFont = True
        Me.btnExit.Name = "btnExit"
        Me.btnExit.ShortcutKeyDisplayString = "FX"
        'mnuSelect
        Me.mnuSelect.Caption = "&Select"
        Me.mnuSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.mnuSelect.Id = 1
        Me.mnuSelect.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSelect.ItemAppearance.Disabled.Options.UseFont = True
        Me.mnuSelect.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSelect.ItemAppearance.Hovered.Options.UseFont = True
        Me.mnuSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSelect.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSelectAll, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSelectCrossing, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnColorSelect, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnObjectSelect, DevExpress.XtraBars.BarItem))})
        Me.mnuSelect.Name = "mnuSelect"
        'btnSelectAll
        Me.btnSelectAll.Caption = "Select All"
        Me.btnSelectAll.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectAll.Id = 23
        Me.btnSelectAll.ImageOptions.Image = CType(resources.GetObject("btnSelectAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.ShortcutKeyDisplayString = "SA"
        'btnSelectCrossing
        Me.btnSelectCrossing.Caption = "Select Crossing"
        Me.btnSelectCrossing.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectCrossing.Id = 24
        Me.btnSelectCrossing.ImageOptions.Image = CType(resources.GetObject("btnSelectCrossing.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectCrossing.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectCrossing.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectCrossing.Name = "btnSelectCrossing"
        Me.btnSelectCrossing.ShortcutKeyDisplayString = "SC"
        'btnColorSelect
        Me.btnColorSelect.Caption = "Color Select"
        Me.btnColorSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnColorSelect.Id = 25
        Me.btnColorSelect.ImageOptions.Image = CType(resources.GetObject("btnColorSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnColorSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnColorSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnColorSelect.Name = "btnColorSelect"
        Me.btnColorSelect.ShortcutKeyDisplayString = "CS"
        'btnObjectSelect
        Me.btnObjectSelect.Caption = "Select Objects by Type"
        Me.btnObjectSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnObjectSelect.Id = 175
        Me.btnObjectSelect.ImageOptions.Image = CType(resources.GetObject("btnObjectSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectSelect.Name = "btnObjectSelect"
        Me.btnObjectSelect.ShortcutKeyDisplayString = "BF"
        'mnuCreate
        Me.mnuCreate.Caption = "&Create"
        Me.mnuCreate.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.mnuCreate.Id = 2
        Me.mnuCreate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuCreate.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuCreate.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnLine, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnArc, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCircle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCurve, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRectangle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnText, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSpec, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPoint, DevExpress.XtraBars.BarItem))})
        Me.mnuCreate.Name = "mnuCreate"
        'btnLine
        Me.btnLine.Caption = "Line"
        Me.btnLine.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnLine.Id = 30
        Me.btnLine.ImageOptions.Image = CType(resources.GetObject("btnLine.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLine.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLine.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLine.Name = "btnLine"
        Me.btnLine.ShortcutKeyDisplayString = "LI"
        'btnArc
        Me.btnArc.Caption = "Arc"
        Me.btnArc.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnArc.Id = 34
        Me.btnArc.ImageOptions.Image = CType(resources.GetObject("btnArc.ImageOptions.Image"), System.Drawing.Image)
        Me.btnArc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnArc.ItemAppearance.Normal.Options.UseFont = True
        Me.btnArc.Name = "btnArc"
        Me.btnArc.ShortcutKeyDisplayString = "AR"
        'btnCircle
        Me.btnCircle.Caption = "Circle"
        Me.btnCircle.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnCircle.Id = 35
        Me.btnCircle.ImageOptions.Image = CType(resources.GetObject("btnCircle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCircle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCircle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCircle.Name = "btnCircle"
        Me.btnCircle.ShortcutKeyDisplayString = "CI"
        'btnCurve
        Me.btnCurve.Caption = "Curve"
        Me.btnCurve.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnCurve.Id = 38
        Me.btnCurve.ImageOptions.Image = CType(resources.GetObject("btnCurve.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCurve.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCurve.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCurve.Name = "btnCurve"
        Me.btnCurve.ShortcutKeyDisplayString = "CV"
        'btnRectangle
        Me.btnRectangle.Caption = "Rectangle"
        Me.btnRectangle.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnRectangle.Id = 39
        Me.btnRectangle.ImageOptions.Image = CType(resources.GetObject("btnRectangle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRectangle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRectangle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRectangle.Name = "btnRectangle"
        Me.btnRectangle.ShortcutKeyDisplayString = "RE"
        'btnText
        Me.btnText.Caption = "Text"
        Me.btnText.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnText.Id = 40
        Me.btnText.ImageOptions.Image = CType(resources.GetObject("btnText.ImageOptions.Image"), System.Drawing.Image)
        Me.btnText.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnText.ItemAppearance.Normal.Options.UseFont = True
        Me.btnText.Name = "btnText"
        Me.btnText.ShortcutKeyDisplayString = "TE"
        'btnSpec
        Me.btnSpec.Caption = "Specification"
        Me.btnSpec.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnSpec.Id = 41
        Me.btnSpec.ImageOptions.Image = CType(resources.GetObject("btnSpec.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSpec.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSpec.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSpec.Name = "btnSpec"
        Me.btnSpec.ShortcutKeyDisplayString = "SK"
        'btnPoint
        Me.btnPoint.Caption = "Point"
        Me.btnPoint.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnPoint.Id = 140
        Me.btnPoint.ImageOptions.Image = CType(resources.GetObject("btnPoint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPoint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPoint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPoint.Name = "btnPoint"
        Me.btnPoint.ShortcutKeyDisplayString = "PO"
        'mnuTools
        Me.mnuTools.Caption = "&Tools"
        Me.mnuTools.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.mnuTools.Id = 3
        Me.mnuTools.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTools.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnIntersect, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnLocateMid, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnLocatePt, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMirror, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMovePoint, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnOffset, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnScissors, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSegment, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSquareLine, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnErase, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnUndo, DevExpress.XtraBars.BarItem))})
        Me.mnuTools.Name = "mnuTools"
        'btnIntersect
        Me.btnIntersect.Caption = "Intersect"
        Me.btnIntersect.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnIntersect.Id = 47
        Me.btnIntersect.ImageOptions.Image = CType(resources.GetObject("btnIntersect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIntersect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnIntersect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnIntersect.Name = "btnIntersect"
        Me.btnIntersect.ShortcutKeyDisplayString = "IN"
        'btnLocateMid
        Me.btnLocateMid.Caption = "Locate Mid Point"
        Me.btnLocateMid.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnLocateMid.Id = 48
        Me.btnLocateMid.ImageOptions.Image = CType(resources.GetObject("btnLocateMid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLocateMid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLocateMid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLocateMid.Name = "btnLocateMid"
        Me.btnLocateMid.ShortcutKeyDisplayString = "LM"
        'btnLocatePt
        Me.btnLocatePt.Caption = "Locate Points"
        Me.btnLocatePt.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnLocatePt.Id = 49
        Me.btnLocatePt.ImageOptions.Image = CType(resources.GetObject("btnLocatePt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLocatePt.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLocatePt.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLocatePt.Name = "btnLocatePt"
        Me.btnLocatePt.ShortcutKeyDisplayString = "LP"
        'btnMirror
        Me.btnMirror.Caption = "Mirror"
        Me.btnMirror.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnMirror.Id = 50
        Me.btnMirror.ImageOptions.Image = CType(resources.GetObject("btnMirror.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMirror.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMirror.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMirror.Name = "btnMirror"
        Me.btnMirror.ShortcutKeyDisplayString = "MI"
        'btnMovePoint
        Me.btnMovePoint.Caption = "Move Point"
        Me.btnMovePoint.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnMovePoint.Id = 51
        Me.btnMovePoint.ImageOptions.Image = CType(resources.GetObject("btnMovePoint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMovePoint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMovePoint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMovePoint.Name = "btnMovePoint"
        Me.btnMovePoint.ShortcutKeyDisplayString = "MP"
        'btnOffset
        Me.btnOffset.Caption = "Offset"
        Me.btnOffset.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnOffset.Id = 52
        Me.btnOffset.ImageOptions.Image = CType(resources.GetObject("btnOffset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOffset.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOffset.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOffset.Name = "btnOffset"
        Me.btnOffset.ShortcutKeyDisplayString = "OF"
        'btnScissors
        Me.btnScissors.Caption = "Scissors"
        Me.btnScissors.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnScissors.Id = 57
        Me.btnScissors.ImageOptions.Image = CType(resources.GetObject("btnScissors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnScissors.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScissors.ItemAppearance.Normal.Options.UseFont = True
        Me.btnScissors.Name = "btnScissors"
        Me.btnScissors.ShortcutKeyDisplayString = "BR"
        'btnSegment
        Me.btnSegment.Caption = "Segment"
        Me.btnSegment.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnSegment.Id = 58
        Me.btnSegment.ImageOptions.Image = CType(resources.GetObject("btnSegment.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSegment.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSegment.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSegment.Name = "btnSegment"
        Me.btnSegment.ShortcutKeyDisplayString = "SG"
        'btnSquareLine
        Me.btnSquareLine.Caption = "Square Line"
        Me.btnSquareLine.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnSquareLine.Id = 59
        Me.btnSquareLine.ImageOptions.Image = CType(resources.GetObject("btnSquareLine.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSquareLine.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSquareLine.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSquareLine.Name = "btnSquareLine"
        Me.btnSquareLine.ShortcutKeyDisplayString = "SQ"
        'btnErase
        Me.btnErase.Caption = "Erase Objects"
        Me.btnErase.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnErase.Id = 191
        Me.btnErase.ImageOptions.Image = CType(resources.GetObject("btnErase.ImageOptions.Image"), System.Drawing.Image)
        Me.btnErase.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnErase.ItemAppearance.Normal.Options.UseFont = True
        Me.btnErase.Name = "btnErase"
        Me.btnErase.ShortcutKeyDisplayString = "ER"
        'btnUndo
        Me.btnUndo.Caption = "Undo"
        Me.btnUndo.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnUndo.Id = 22
        Me.btnUndo.ImageOptions.Image = CType(resources.GetObject("btnUndo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUndo.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUndo.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.ShortcutKeyDisplayString = "Ctrl+Z"
        'mnuTransform
        Me.mnuTransform.Caption = "Transform"
        Me.mnuTransform.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.mnuTransform.Id = 255
        Me.mnuTransform.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTransform.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuTransform.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnAlign, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCopy, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCopyRadial, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnFlipH, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnFlipV, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRotate, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRotateAngle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRotateUnits, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnScale, DevExpress.XtraBars.BarItem), True)})
        Me.mnuTransform.Name = "mnuTransform"
        'btnAlign
        Me.btnAlign.Caption = "Align"
        Me.btnAlign.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnAlign.Id = 42
        Me.btnAlign.ImageOptions.Image = CType(resources.GetObject("btnAlign.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAlign.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnAlign.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAlign.Name = "btnAlign"
        Me.btnAlign.ShortcutKeyDisplayString = "AL"
        'btnCopy
        Me.btnCopy.Caption = "Copy Objects"
        Me.btnCopy.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnCopy.Id = 43
        Me.btnCopy.ImageOptions.Image = CType(resources.GetObject("btnCopy.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopy.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopy.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.ShortcutKeyDisplayString = "CO"
        'btnCopyRadial
        Me.btnCopyRadial.Caption = "Copy Radial"
        Me.btnCopyRadial.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnCopyRadial.Id = 44
        Me.btnCopyRadial.ImageOptions.Image = CType(resources.GetObject("btnCopyRadial.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopyRadial.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopyRadial.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopyRadial.Name = "btnCopyRadial"
        Me.btnCopyRadial.ShortcutKeyDisplayString = "RC"
        'btnFlipH
        Me.btnFlipH.Caption = "Flip Horizontal"
        Me.btnFlipH.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnFlipH.Id = 45
        Me.btnFlipH.ImageOptions.Image = CType(resources.GetObject("btnFlipH.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipH.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipH.Name = "btnFlipH"
        Me.btnFlipH.ShortcutKeyDisplayString = "FH"
        'btnFlipV
        Me.btnFlipV.Caption = "Flip Vertical"
        Me.btnFlipV.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnFlipV.Id = 46
        Me.btnFlipV.ImageOptions.Image = CType(resources.GetObject("btnFlipV.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipV.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipV.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipV.Name = "btnFlipV"
        Me.btnFlipV.ShortcutKeyDisplayString = "FV"
        'btnRotate
        Me.btnRotate.Caption = "Rotate"
        Me.btnRotate.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnRotate.Id = 53
        Me.btnRotate.ImageOptions.Image = CType(resources.GetObject("btnRotate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.ShortcutKeyDisplayString = "RO"
        'btnRotateAngle
        Me.btnRotateAngle.Caption = "Rotate by Angle"
        Me.btnRotateAngle.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnRotateAngle.Id = 54
        Me.btnRotateAngle.ImageOptions.Image = CType(resources.GetObject("btnRotateAngle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotateAngle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotateAngle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotateAngle.Name = "btnRotateAngle"
        Me.btnRotateAngle.ShortcutKeyDisplayString = "RA"
        'btnRotateUnits
        Me.btnRotateUnits.Caption = "Rotate by Units"
        Me.btnRotateUnits.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnRotateUnits.Id = 55
        Me.btnRotateUnits.ImageOptions.Image = CType(resources.GetObject("btnRotateUnits.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotateUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotateUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotateUnits.Name = "btnRotateUnits"
        Me.btnRotateUnits.ShortcutKeyDisplayString = "RU"
        'btnScale
        Me.btnScale.Caption = "Scale"
        Me.btnScale.CategoryGuid = New System.Guid("e358cd45-5c7c-4de9-a064-1a4eff5650c0")
        Me.btnScale.Id = 56
        Me.btnScale.ImageOptions.Image = CType(resources.GetObject("btnScale.ImageOptions.Image"), System.Drawing.Image)
        Me.btnScale.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScale.ItemAppearance.Normal.Options.UseFont = True
        Me.btnScale.Name = "btnScale"
        Me.btnScale.ShortcutKeyDisplayString = "SZ"
        'mnuDesign
        Me.mnuDesign.Caption = "&Design"
        Me.mnuDesign.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.mnuDesign.Id = 4
        Me.mnuDesign.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuDesign.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuDesign.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnDartTransfer, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSlashSpread, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSlashPivot, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnTrueDart, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnTruePleat, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMoveDart, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPlaceSymbol, DevExpress.XtraBars.BarItem), True)})
        Me.mnuDesign.Name = "mnuDesign"
        'btnDartTransfer
        Me.btnDartTransfer.Caption = "Dart Transfer"
        Me.btnDartTransfer.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnDartTransfer.Id = 60
        Me.btnDartTransfer.ImageOptions.Image = CType(resources.GetObject("btnDartTransfer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDartTransfer.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDartTransfer.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDartTransfer.Name = "btnDartTransfer"
        Me.btnDartTransfer.ShortcutKeyDisplayString = "DT"
        'btnSlashSpread
        Me.btnSlashSpread.Caption = "Slash/Spread"
        Me.btnSlashSpread.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnSlashSpread.Id = 61
        Me.btnSlashSpread.ImageOptions.Image = CType(resources.GetObject("btnSlashSpread.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSlashSpread.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSlashSpread.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSlashSpread.Name = "btnSlashSpread"
        Me.btnSlashSpread.ShortcutKeyDisplayString = "SS"
        'btnSlashPivot
        Me.btnSlashPivot.Caption = "Slash/Pivot"
        Me.btnSlashPivot.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnSlashPivot.Id = 62
        Me.btnSlashPivot.ImageOptions.Image = CType(resources.GetObject("btnSlashPivot.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSlashPivot.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSlashPivot.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSlashPivot.Name = "btnSlashPivot"
        Me.btnSlashPivot.ShortcutKeyDisplayString = "SV"
        'btnTrueDart
        Me.btnTrueDart.Caption = "True Dart"
        Me.btnTrueDart.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnTrueDart.Id = 63
        Me.btnTrueDart.ImageOptions.Image = CType(resources.GetObject("btnTrueDart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTrueDart.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTrueDart.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTrueDart.Name = "btnTrueDart"
        Me.btnTrueDart.ShortcutKeyDisplayString = "TD"
        'btnTruePleat
        Me.btnTruePleat.Caption = "True Pleat"
        Me.btnTruePleat.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnTruePleat.Id = 64
        Me.btnTruePleat.ImageOptions.Image = CType(resources.GetObject("btnTruePleat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTruePleat.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTruePleat.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTruePleat.Name = "btnTruePleat"
        Me.btnTruePleat.ShortcutKeyDisplayString = "TP"
        'btnMoveDart
        Me.btnMoveDart.Caption = "Move Dart Point"
        Me.btnMoveDart.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnMoveDart.Id = 65
        Me.btnMoveDart.ImageOptions.Image = CType(resources.GetObject("btnMoveDart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMoveDart.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMoveDart.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMoveDart.Name = "btnMoveDart"
        Me.btnMoveDart.ShortcutKeyDisplayString = "MD"
        'btnPlaceSymbol
        Me.btnPlaceSymbol.Caption = "Place Symbol"
        Me.btnPlaceSymbol.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnPlaceSymbol.Id = 66
        Me.btnPlaceSymbol.ImageOptions.Image = CType(resources.GetObject("btnPlaceSymbol.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPlaceSymbol.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPlaceSymbol.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPlaceSymbol.Name = "btnPlaceSymbol"
        Me.btnPlaceSymbol.ShortcutKeyDisplayString = "PS"
        'mnuMeasure
        Me.mnuMeasure.Caption = "&Measure"
        Me.mnuMeasure.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.mnuMeasure.Id = 5
        Me.mnuMeasure.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuMeasure.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuMeasure.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMeasure, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMeasureAngle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnTapeMeasure, DevExpress.XtraBars.BarItem))})
        Me.mnuMeasure.Name = "mnuMeasure"
        'btnMeasure
        Me.btnMeasure.Caption = "Measure Distance"
        Me.btnMeasure.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnMeasure.Id = 70
        Me.btnMeasure.ImageOptions.Image = CType(resources.GetObject("btnMeasure.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMeasure.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMeasure.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMeasure.Name = "btnMeasure"
        Me.btnMeasure.ShortcutKeyDisplayString = "MS"
        'btnMeasureAngle
        Me.btnMeasureAngle.Caption = "Measure Angle"
        Me.btnMeasureAngle.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnMeasureAngle.Id = 71
        Me.btnMeasureAngle.ImageOptions.Image = CType(resources.GetObject("btnMeasureAngle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMeasureAngle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMeasureAngle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMeasureAngle.Name = "btnMeasureAngle"
        Me.btnMeasureAngle.ShortcutKeyDisplayString = "MA"
        'btnTapeMeasure
        Me.btnTapeMeasure.Caption = "Tape Measure"
        Me.btnTapeMeasure.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnTapeMeasure.Id = 72
        Me.btnTapeMeasure.ImageOptions.Image = CType(resources.GetObject("btnTapeMeasure.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTapeMeasure.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTapeMeasure.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTapeMeasure.Name = "btnTapeMeasure"
        Me.btnTapeMeasure.ShortcutKeyDisplayString = "TM"
        'mnuZooms
        Me.mnuZooms.Caption = "&Zooms"
        Me.mnuZooms.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.mnuZooms.Id = 6
        Me.mnuZooms.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuZooms.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuZooms.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomAll, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomWindow, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomIn, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomOut, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomPrevious, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomSelected, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPan, DevExpress.XtraBars.BarItem))})
        Me.mnuZooms.Name = "mnuZooms"
        'btnZoomAll
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomAll.Id = 76
        Me.btnZoomAll.ImageOptions.Image = CType(resources.GetObject("btnZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.ShortcutKeyDisplayString = "ZA"
        'btnZoomWindow
        Me.btnZoomWindow.Caption = "Zoom Window"
        Me.btnZoomWindow.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomWindow.Id = 77
        Me.btnZoomWindow.ImageOptions.Image = CType(resources.GetObject("btnZoomWindow.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomWindow.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomWindow.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomWindow.Name = "btnZoomWindow"
        Me.btnZoomWindow.ShortcutKeyDisplayString = "ZW"
        'btnZoomIn
        Me.btnZoomIn.Caption = "Zoom In"
        Me.btnZoomIn.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomIn.Id = 78
        Me.btnZoomIn.ImageOptions.Image = CType(resources.GetObject("btnZoomIn.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomIn.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomIn.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.ShortcutKeyDisplayString = "ZI"
        'btnZoomOut
        Me.btnZoomOut.Caption = "Zoom Out"
        Me.btnZoomOut.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomOut.Id = 79
        Me.btnZoomOut.ImageOptions.Image = CType(resources.GetObject("btnZoomOut.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomOut.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomOut.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.ShortcutKeyDisplayString = "ZO"
        'btnZoomPrevious
        Me.btnZoomPrevious.Caption = "Zoom Previous"
        Me.btnZoomPrevious.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomPrevious.Id = 80
        Me.btnZoomPrevious.ImageOptions.Image = CType(resources.GetObject("btnZoomPrevious.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomPrevious.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomPrevious.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomPrevious.Name = "btnZoomPrevious"
        Me.btnZoomPrevious.ShortcutKeyDisplayString = "ZP"
        'btnZoomSelected
        Me.btnZoomSelected.Caption = "Zoom Selected"
        Me.btnZoomSelected.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomSelected.Id = 81
        Me.btnZoomSelected.ImageOptions.Image = CType(resources.GetObject("btnZoomSelected.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomSelected.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomSelected.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomSelected.Name = "btnZoomSelected"
        Me.btnZoomSelected.ShortcutKeyDisplayString = "ZS"
        'btnPan
        Me.btnPan.Caption = "Pan Once"
        Me.btnPan.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnPan.Id = 254
        Me.btnPan.ImageOptions.Image = CType(resources.GetObject("btnPan.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPan.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPan.Name = "btnPan"
        Me.btnPan.ShortcutKeyDisplayString = "PA"
        'mnuObjects
        Me.mnuObjects.Caption = "Objects"
        Me.mnuObjects.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.mnuObjects.Id = 237
        Me.mnuObjects.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuObjects.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuObjects.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnObjectSettings, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnChange, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnObjectInfo, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnStyles, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnEraseInvalid, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnGroup, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnUngroup, DevExpress.XtraBars.BarItem))})
        Me.mnuObjects.Name = "mnuObjects"
        'btnObjectSettings
        Me.btnObjectSettings.Caption = "Object Settings"
        Me.btnObjectSettings.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnObjectSettings.Id = 155
        Me.btnObjectSettings.ImageOptions.Image = CType(resources.GetObject("btnObjectSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectSettings.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectSettings.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectSettings.Name = "btnObjectSettings"
        Me.btnObjectSettings.ShortcutKeyDisplayString = "OP"
        'btnChange
        Me.btnChange.Caption = "Change Object Settings"
        Me.btnChange.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnChange.Id = 83
        Me.btnChange.ImageOptions.Image = CType(resources.GetObject("btnChange.ImageOptions.Image"), System.Drawing.Image)
        Me.btnChange.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnChange.ItemAppearance.Normal.Options.UseFont = True
        Me.btnChange.Name = "btnChange"
        Me.btnChange.ShortcutKeyDisplayString = "CH"
        'btnObjectInfo
        Me.btnObjectInfo.Caption = "Object Information"
        Me.btnObjectInfo.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnObjectInfo.Id = 112
        Me.btnObjectInfo.ImageOptions.Image = CType(resources.GetObject("btnObjectInfo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectInfo.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectInfo.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectInfo.Name = "btnObjectInfo"
        Me.btnObjectInfo.ShortcutKeyDisplayString = "OI"
        'btnEraseInvalid
        Me.btnEraseInvalid.Caption = "Delete Invalid Objects"
        Me.btnEraseInvalid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnEraseInvalid.Id = 197
        Me.btnEraseInvalid.ImageOptions.Image = CType(resources.GetObject("btnEraseInvalid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEraseInvalid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEraseInvalid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEraseInvalid.Name = "btnEraseInvalid"
        Me.btnEraseInvalid.ShortcutKeyDisplayString = "DI"
        'btnGroup
        Me.btnGroup.Caption = "Group Objects"
        Me.btnGroup.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnGroup.Id = 91
        Me.btnGroup.ImageOptions.Image = CType(resources.GetObject("btnGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnGroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.ShortcutKeyDisplayString = "Ctrl+G"
        'btnUngroup
        Me.btnUngroup.Caption = "Ungroup Objects"
        Me.btnUngroup.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnUngroup.Id = 92
        Me.btnUngroup.ImageOptions.Image = CType(resources.GetObject("btnUngroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUngroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUngroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUngroup.Name = "btnUngroup"
        Me.btnUngroup.ShortcutKeyDisplayString = "Ctrl+U"
        'btnStyles
        Me.btnStyles.Caption = "Edit User Styles"
        Me.btnStyles.Id = 259
        Me.btnStyles.ImageOptions.Image = CType(resources.GetObject("btnStyles.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStyles.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnStyles.ItemAppearance.Normal.Options.UseFont = True
        Me.btnStyles.Name = "btnStyles"
        'mnuUtilities
        Me.mnuUtilities.Caption = "&Utilities"
        Me.mnuUtilities.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.mnuUtilities.Id = 7
        Me.mnuUtilities.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuUtilities.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuUtilities.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnConstPt, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCalculator, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCalcScale, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnDecimalChart, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSetGrid, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnViewGrid, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnDeleteGrid, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnShowSloper, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.chkTR, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnResetDocker, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnTS, DevExpress.XtraBars.BarItem))})
        Me.mnuUtilities.Name = "mnuUtilities"
        'btnConstPt
        Me.btnConstPt.Caption = "Construction Points"
        Me.btnConstPt.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnConstPt.Id = 82
        Me.btnConstPt.ImageOptions.Image = CType(resources.GetObject("btnConstPt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnConstPt.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnConstPt.ItemAppearance.Normal.Options.UseFont = True
        Me.btnConstPt.Name = "btnConstPt"
        Me.btnConstPt.ShortcutKeyDisplayString = "CP"
        'btnCalculator
        Me.btnCalculator.Caption = "Calculator"
        Me.btnCalculator.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnCalculator.Id = 85
        Me.btnCalculator.ImageOptions.Image = CType(resources.GetObject("btnCalculator.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCalculator.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalculator.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalculator.Name = "btnCalculator"
        Me.btnCalculator.ShortcutKeyDisplayString = "CA"
        'btnCalcScale
        Me.btnCalcScale.Caption = "Calculate and Scale"
        Me.btnCalcScale.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnCalcScale.Id = 198
        Me.btnCalcScale.ImageOptions.Image = CType(resources.GetObject("btnCalcScale.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCalcScale.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalcScale.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalcScale.Name = "btnCalcScale"
        Me.btnCalcScale.ShortcutKeyDisplayString = "CT"
        'btnDecimalChart
        Me.btnDecimalChart.Caption = "Decimal Chart"
        Me.btnDecimalChart.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnDecimalChart.Id = 86
        Me.btnDecimalChart.ImageOptions.Image = CType(resources.GetObject("btnDecimalChart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDecimalChart.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDecimalChart.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDecimalChart.Name = "btnDecimalChart"
        Me.btnDecimalChart.ShortcutKeyDisplayString = "DC"
        'btnSetGrid
        Me.btnSetGrid.Caption = "Grid Settings"
        Me.btnSetGrid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnSetGrid.Id = 182
        Me.btnSetGrid.ImageOptions.Image = CType(resources.GetObject("btnSetGrid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSetGrid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSetGrid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSetGrid.Name = "btnSetGrid"
        Me.btnSetGrid.ShortcutKeyDisplayString = "GR"
        'btnViewGrid
        Me.btnViewGrid.Caption = "Grid View"
        Me.btnViewGrid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnViewGrid.Id = 183
        Me.btnViewGrid.ImageOptions.Image = CType(resources.GetObject("btnViewGrid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnViewGrid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnViewGrid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnViewGrid.Name = "btnViewGrid"
        Me.btnViewGrid.ShortcutKeyDisplayString = "GV"
        'btnDeleteGrid
        Me.btnDeleteGrid.Caption = "Grid Delete"
        Me.btnDeleteGrid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnDeleteGrid.Id = 184
        Me.btnDeleteGrid.ImageOptions.Image = CType(resources.GetObject("btnDeleteGrid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteGrid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDeleteGrid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDeleteGrid.Name = "btnDeleteGrid"
        Me.btnDeleteGrid.ShortcutKeyDisplayString = "GD"
        'btnShowSloper
        Me.btnShowSloper.Caption = "Show Sloper"
        Me.btnShowSloper.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnShowSloper.Id = 251
        Me.btnShowSloper.ImageOptions.Image = CType(resources.GetObject("btnShowSloper.ImageOptions.Image"), System.Drawing.Image)
        Me.btnShowSloper.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowSloper.ItemAppearance.Normal.Options.UseFont = True
        Me.btnShowSloper.Name = "btnShowSloper"
        'chkTR
        Me.chkTR.Caption = "Trace Mode - OFF"
        Me.chkTR.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.chkTR.Id = 250
        Me.chkTR.ImageOptions.Image = CType(resources.GetObject("chkTR.ImageOptions.Image"), System.Drawing.Image)
        Me.chkTR.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.chkTR.ItemAppearance.Normal.Options.UseFont = True
        Me.chkTR.Name = "chkTR"
        Me.chkTR.ShortcutKeyDisplayString = "TR"
        'btnResetDocker
        Me.btnResetDocker.Caption = "Reset Docker Location"
        Me.btnResetDocker.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnResetDocker.Id = 196
        Me.btnResetDocker.ImageOptions.Image = CType(resources.GetObject("btnResetDocker.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResetDocker.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnResetDocker.ItemAppearance.Normal.Options.UseFont = True
        Me.btnResetDocker.Name = "btnResetDocker"
        'btnTS
        Me.btnTS.Caption = "Touch Screen Mode"
        Me.btnTS.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnTS.Hint = "Touch Screen Mode"
        Me.btnTS.Id = 194
        Me.btnTS.ImageOptions.Image = CType(resources.GetObject("btnTS.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTS.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTS.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTS.Name = "btnTS"
        Me.btnTS.ShortcutKeyDisplayString = "TS"
        Me.btnTS.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'sbSpacer1
        Me.sbSpacer1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbSpacer1.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbSpacer1.Id = 120
        Me.sbSpacer1.ItemAppearance.Normal.BackColor = System.Drawing.Color.Transparent
        Me.sbSpacer1.ItemAppearance.Normal.Options.UseBackColor = True
        Me.sbSpacer1.Name = "sbSpacer1"
        'btnHelp
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.btnHelp.Id = 96
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        'BarStaticItem1
        Me.BarStaticItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem1.Caption = "Calculator:"
        Me.BarStaticItem1.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.BarStaticItem1.Id = 141
        Me.BarStaticItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem1.ItemAppearance.Pressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BarStaticItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Pressed.Options.UseForeColor = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        'btnCalcEdit
        Me.btnCalcEdit.Caption = "Calculator"
        Me.btnCalcEdit.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnCalcEdit.Edit = Me.ricboStyles
        Me.btnCalcEdit.Id = 143
        Me.btnCalcEdit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalcEdit.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalcEdit.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalcEdit.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnCalcEdit.Name = "btnCalcEdit"
        'ricboStyles
        Me.ricboStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboStyles.Appearance.Options.UseFont = True
        Me.ricboStyles.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboStyles.AppearanceDropDown.Options.UseFont = True
        Me.ricboStyles.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboStyles.AppearanceFocused.Options.UseFont = True
        Me.ricboStyles.AutoHeight = False
        Me.ricboStyles.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboStyles.Name = "ricboStyles"
        'txtCopyLength
        Me.txtCopyLength.Caption = "Length:"
        Me.txtCopyLength.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.txtCopyLength.Edit = Me.riCopyLength
        Me.txtCopyLength.EditValue = "0"
        Me.txtCopyLength.Id = 242
        Me.txtCopyLength.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtCopyLength.ItemAppearance.Normal.Options.UseFont = True
        Me.txtCopyLength.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtCopyLength.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.txtCopyLength.Name = "txtCopyLength"
        'riCopyLength
        Me.riCopyLength.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.riCopyLength.Appearance.Options.UseFont = True
        Me.riCopyLength.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.riCopyLength.AppearanceFocused.Options.UseFont = True
        Me.riCopyLength.AutoHeight = False
        Me.riCopyLength.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.riCopyLength.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.riCopyLength.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.riCopyLength.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.riCopyLength.MaxLength = 10
        Me.riCopyLength.Name = "riCopyLength"
        'btnCopyLength
        Me.btnCopyLength.Caption = "Copy Length"
        Me.btnCopyLength.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnCopyLength.Id = 244
        Me.btnCopyLength.ImageOptions.Image = CType(resources.GetObject("btnCopyLength.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopyLength.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopyLength.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopyLength.Name = "btnCopyLength"
        'btnUnits
        Me.btnUnits.Caption = "Units: IN"
        Me.btnUnits.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnUnits.Id = 108
        Me.btnUnits.ImageOptions.Image = CType(resources.GetObject("btnUnits.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUnits.Name = "btnUnits"
        'sbSpacer
        Me.sbSpacer.Caption = "     "
        Me.sbSpacer.Id = 233
        Me.sbSpacer.Name = "sbSpacer"
        'barZooms
        Me.barZooms.BarName = "Zooms"
        Me.barZooms.DockCol = 0
        Me.barZooms.DockRow = 0
        Me.barZooms.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.barZooms.FloatLocation = New System.Drawing.Point(1126, 247)
        Me.barZooms.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSelectAll, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSelectCrossing, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnColorSelect, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomAll, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomWindow, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomIn, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomOut, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomPrevious, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnZoomSelected, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPan, DevExpress.XtraBars.BarItem))})
        Me.barZooms.Text = "Zooms"
        'StatusBar
        Me.StatusBar.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.BarAppearance.Normal.Options.UseFont = True
        Me.StatusBar.BarName = "StatusBar"
        Me.StatusBar.CanDockStyle = CType(DevExpress.XtraBars.BarCanDockStyle.Bottom, DevExpress.XtraBars.BarCanDockStyle)
        Me.StatusBar.DockCol = 0
        Me.StatusBar.DockRow = 0
        Me.StatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.StatusBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.BarStaticItem3, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbcboStyles, "", False, True, True, 124), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.sbDrawingName, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.sbSpacer3, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbColorEdit, "", False, True, True, 61), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.BarStaticItem2, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbcboLineType, "", False, True, True, 163), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.BarStaticItem5, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbcboWidth, "", False, True, True, 54), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.sbSpacer1, DevExpress.XtraBars.BarItem))})
        Me.StatusBar.OptionsBar.AllowQuickCustomization = False
        Me.StatusBar.OptionsBar.DrawDragBorder = False
        Me.StatusBar.OptionsBar.UseWholeRow = True
        Me.StatusBar.Text = "Status Bar"
        'BarStaticItem3
        Me.BarStaticItem3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem3.Caption = "Style:"
        Me.BarStaticItem3.Id = 258
        Me.BarStaticItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem3.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarStaticItem3.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem3.Name = "BarStaticItem3"
        'sbcboStyles
        Me.sbcboStyles.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbcboStyles.Caption = "Styles"
        Me.sbcboStyles.Edit = Me.ricboUserStyles
        Me.sbcboStyles.Id = 257
        Me.sbcboStyles.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.sbcboStyles.ItemAppearance.Normal.Options.UseFont = True
        Me.sbcboStyles.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.sbcboStyles.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.sbcboStyles.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.sbcboStyles.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.sbcboStyles.Name = "sbcboStyles"
        'ricboUserStyles
        Me.ricboUserStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboUserStyles.Appearance.Options.UseFont = True
        Me.ricboUserStyles.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboUserStyles.AppearanceDropDown.Options.UseFont = True
        Me.ricboUserStyles.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboUserStyles.AppearanceFocused.Options.UseFont = True
        Me.ricboUserStyles.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboUserStyles.AppearanceItemSelected.Options.UseFont = True
        Me.ricboUserStyles.AutoHeight = False
        Me.ricboUserStyles.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboUserStyles.Name = "ricboUserStyles"
        'sbDrawingName
        Me.sbDrawingName.Caption = "Drawing Name:  Drawing 1"
        Me.sbDrawingName.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbDrawingName.Id = 113
        Me.sbDrawingName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbDrawingName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbDrawingName.Name = "sbDrawingName"
        'sbSpacer3
        Me.sbSpacer3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbSpacer3.Caption = "Color:"
        Me.sbSpacer3.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbSpacer3.Id = 130
        Me.sbSpacer3.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbSpacer3.ItemAppearance.Normal.Options.UseFont = True
        Me.sbSpacer3.Name = "sbSpacer3"
        'sbColorEdit
        Me.sbColorEdit.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbColorEdit.Caption = "Color Edit"
        Me.sbColorEdit.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbColorEdit.Edit = Me.ricboColor
        Me.sbColorEdit.EditWidth = 100
        Me.sbColorEdit.Id = 134
        Me.sbColorEdit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbColorEdit.ItemAppearance.Normal.Options.UseFont = True
        Me.sbColorEdit.Name = "sbColorEdit"
        'ricboColor
        Me.ricboColor.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboColor.Appearance.Options.UseFont = True
        Me.ricboColor.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboColor.AppearanceDropDown.Options.UseFont = True
        Me.ricboColor.AutoHeight = False
        Me.ricboColor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboColor.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ricboColor.Name = "ricboColor"
        Me.ricboColor.NullColor = System.Drawing.Color.Empty
        Me.ricboColor.ShowSystemColors = False
        'BarStaticItem2
        Me.BarStaticItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem2.Caption = "Type:"
        Me.BarStaticItem2.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.BarStaticItem2.Id = 135
        Me.BarStaticItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem2.Name = "BarStaticItem2"
        'sbcboLineType
        Me.sbcboLineType.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbcboLineType.Caption = "Line Type"
        Me.sbcboLineType.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbcboLineType.Edit = Me.ricboType
        Me.sbcboLineType.Id = 136
        Me.sbcboLineType.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboLineType.ItemAppearance.Hovered.Options.UseFont = True
        Me.sbcboLineType.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcboLineType.ItemAppearance.Normal.Options.UseFont = True
        Me.sbcboLineType.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboLineType.ItemAppearance.Pressed.Options.UseFont = True
        Me.sbcboLineType.Name = "sbcboLineType"
        'ricboType
        Me.ricboType.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboType.Appearance.Options.UseFont = True
        Me.ricboType.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboType.AppearanceDropDown.Options.UseFont = True
        Me.ricboType.AutoHeight = False
        Me.ricboType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboType.Name = "ricboType"
        'BarStaticItem5
        Me.BarStaticItem5.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem5.Caption = "Width:"
        Me.BarStaticItem5.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.BarStaticItem5.Id = 137
        Me.BarStaticItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem5.Name = "BarStaticItem5"
        'sbcboWidth
        Me.sbcboWidth.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbcboWidth.Caption = "Object Width"
        Me.sbcboWidth.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbcboWidth.Edit = Me.ricboWidth
        Me.sbcboWidth.Id = 138
        Me.sbcboWidth.ImageOptions.ImageIndex = 0
        Me.sbcboWidth.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboWidth.ItemAppearance.Normal.Options.UseFont = True
        Me.sbcboWidth.Name = "sbcboWidth"
        'ricboWidth
        Me.ricboWidth.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboWidth.Appearance.Options.UseFont = True
        Me.ricboWidth.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboWidth.AppearanceDropDown.Options.UseFont = True
        Me.ricboWidth.AutoHeight = False
        Me.ricboWidth.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboWidth.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ricboWidth.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 3, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 4, 4)})
        Me.ricboWidth.Name = "ricboWidth"
        Me.ricboWidth.SmallImages = Me.imgStatusList
        'barTools
        Me.barTools.BarName = "Tools"
        Me.barTools.DockCol = 2
        Me.barTools.DockRow = 1
        Me.barTools.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barTools.FloatLocation = New System.Drawing.Point(566, 228)
        Me.barTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnAlign, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnScissors, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCopy, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnFlipH, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnFlipV, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnIntersect, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnLocateMid, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnLocatePt, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMirror, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMovePoint, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnOffset, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRotate, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRotateAngle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRotateUnits, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnScale, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSegment, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSquareLine, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPlaceSymbol, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnChange, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnGroup, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnUngroup, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnHelp, DevExpress.XtraBars.BarItem), True)})
        Me.barTools.Offset = 591
        Me.barTools.Text = "Tools"
        'barCreate
        Me.barCreate.BarName = "Create"
        Me.barCreate.DockCol = 1
        Me.barCreate.DockRow = 1
        Me.barCreate.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barCreate.FloatLocation = New System.Drawing.Point(405, 252)
        Me.barCreate.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnLine, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnArc, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCircle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCurve, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnRectangle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPoint, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnText, DevExpress.XtraBars.BarItem))})
        Me.barCreate.Offset = 292
        Me.barCreate.Text = "Create"
        'barDesign
        Me.barDesign.BarName = "Design"
        Me.barDesign.DockCol = 1
        Me.barDesign.DockRow = 0
        Me.barDesign.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.barDesign.FloatLocation = New System.Drawing.Point(-62, 579)
        Me.barDesign.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnDartTransfer, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSlashSpread, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSlashPivot, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnTrueDart, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnTruePleat, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMoveDart, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMeasure, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMeasureAngle, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnTapeMeasure, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnConstPt, DevExpress.XtraBars.BarItem), True), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnCalculator, DevExpress.XtraBars.BarItem))})
        Me.barDesign.Offset = 353
        Me.barDesign.Text = "Design"
        'barNumberPad
        Me.barNumberPad.BarName = "Numbers"
        Me.barNumberPad.DockCol = 1
        Me.barNumberPad.DockRow = 0
        Me.barNumberPad.DockStyle = DevExpress.XtraBars.BarDockStyle.Right
        Me.barNumberPad.FloatLocation = New System.Drawing.Point(1235, 521)
        Me.barNumberPad.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn1, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn2, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn3, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn4, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn5, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn6, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn7, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn8, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn9, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btn0, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnDec, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnComma, DevExpress.XtraBars.BarItem))})
        Me.barNumberPad.Offset = 246
        Me.barNumberPad.Text = "Numbers"
        Me.barNumberPad.Visible = False
        'btn1
        Me.btn1.Caption = "1"
        Me.btn1.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn1.Id = 204
        Me.btn1.ImageOptions.Image = CType(resources.GetObject("btn1.ImageOptions.Image"), System.Drawing.Image)
        Me.btn1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn1.ItemAppearance.Normal.Options.UseFont = True
        Me.btn1.Name = "btn1"
        'btn2
        Me.btn2.Caption = "2"
        Me.btn2.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn2.Id = 205
        Me.btn2.ImageOptions.Image = CType(resources.GetObject("btn2.ImageOptions.Image"), System.Drawing.Image)
        Me.btn2.Name = "btn2"
        'btn3
        Me.btn3.Caption = "3"
        Me.btn3.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn3.Id = 206
        Me.btn3.ImageOptions.Image = CType(resources.GetObject("btn3.ImageOptions.Image"), System.Drawing.Image)
        Me.btn3.Name = "btn3"
        'btn4
        Me.btn4.Caption = "4"
        Me.btn4.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn4.Id = 207
        Me.btn4.ImageOptions.Image = CType(resources.GetObject("btn4.ImageOptions.Image"), System.Drawing.Image)
        Me.btn4.Name = "btn4"
        'btn5
        Me.btn5.Caption = "5"
        Me.btn5.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn5.Id = 208
        Me.btn5.ImageOptions.Image = CType(resources.GetObject("btn5.ImageOptions.Image"), System.Drawing.Image)
        Me.btn5.Name = "btn5"
        'btn6
        Me.btn6.Caption = "6"
        Me.btn6.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn6.Id = 209
        Me.btn6.ImageOptions.Image = CType(resources.GetObject("btn6.ImageOptions.Image"), System.Drawing.Image)
        Me.btn6.Name = "btn6"
        'btn7
        Me.btn7.Caption = "7"
        Me.btn7.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn7.Id = 210
        Me.btn7.ImageOptions.Image = CType(resources.GetObject("btn7.ImageOptions.Image"), System.Drawing.Image)
        Me.btn7.Name = "btn7"
        'btn8
        Me.btn8.Caption = "8"
        Me.btn8.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn8.Id = 211
        Me.btn8.ImageOptions.Image = CType(resources.GetObject("btn8.ImageOptions.Image"), System.Drawing.Image)
        Me.btn8.Name = "btn8"
        'btn9
        Me.btn9.Caption = "9"
        Me.btn9.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn9.Id = 212
        Me.btn9.ImageOptions.Image = CType(resources.GetObject("btn9.ImageOptions.Image"), System.Drawing.Image)
        Me.btn9.Name = "btn9"
        'btn0
        Me.btn0.Caption = "0"
        Me.btn0.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn0.Id = 213
        Me.btn0.ImageOptions.Image = CType(resources.GetObject("btn0.ImageOptions.Image"), System.Drawing.Image)
        Me.btn0.Name = "btn0"
        'btnDec
        Me.btnDec.Caption = "Decimal"
        Me.btnDec.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btnDec.Id = 214
        Me.btnDec.ImageOptions.Image = CType(resources.GetObject("btnDec.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDec.Name = "btnDec"
        'btnComma
        Me.btnComma.Caption = "Comma"
        Me.btnComma.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btnComma.Id = 215
        Me.btnComma.ImageOptions.Image = CType(resources.GetObject("btnComma.ImageOptions.Image"), System.Drawing.Image)
        Me.btnComma.Name = "btnComma"
        'barTouchMode
        Me.barTouchMode.BarName = "TouchMode"
        Me.barTouchMode.DockCol = 0
        Me.barTouchMode.DockRow = 0
        Me.barTouchMode.DockStyle = DevExpress.XtraBars.BarDockStyle.Right
        Me.barTouchMode.FloatLocation = New System.Drawing.Point(1355, 261)
        Me.barTouchMode.FloatSize = New System.Drawing.Size(220, 39)
        Me.barTouchMode.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnEnter, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSpace, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnEscape, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSelectMulti, DevExpress.XtraBars.BarItem))})
        Me.barTouchMode.Offset = 30
        Me.barTouchMode.Text = "TouchMode"
        Me.barTouchMode.Visible = False
        'btnEnter
        Me.btnEnter.Caption = "Enter Key"
        Me.btnEnter.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnEnter.Id = 199
        Me.btnEnter.ImageOptions.Image = CType(resources.GetObject("btnEnter.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEnter.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEnter.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEnter.Name = "btnEnter"
        'btnSpace
        Me.btnSpace.Caption = "Repeat Previous Command"
        Me.btnSpace.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnSpace.Id = 200
        Me.btnSpace.ImageOptions.Image = CType(resources.GetObject("btnSpace.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSpace.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSpace.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSpace.Name = "btnSpace"
        'btnEscape
        Me.btnEscape.Caption = "Escape Key"
        Me.btnEscape.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnEscape.Id = 201
        Me.btnEscape.ImageOptions.Image = CType(resources.GetObject("btnEscape.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEscape.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEscape.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEscape.Name = "btnEscape"
        'btnSelectMulti
        Me.btnSelectMulti.Caption = "Select Multiple Objects"
        Me.btnSelectMulti.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnSelectMulti.Id = 216
        Me.btnSelectMulti.ImageOptions.Image = CType(resources.GetObject("btnSelectMulti.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectMulti.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectMulti.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectMulti.Name = "btnSelectMulti"
        'barFile
        Me.barFile.BarName = "File"
        Me.barFile.DockCol = 0
        Me.barFile.DockRow = 1
        Me.barFile.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnNew, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnOpen, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnMerge, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnSave, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnPrint, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnUndo, DevExpress.XtraBars.BarItem)), New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnErase, DevExpress.XtraBars.BarItem))})
        Me.barFile.Text = "File"
        'barDockControlTop
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1600, 85)
        'barDockControlBottom
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 1010)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1600, 29)
        'barDockControlLeft
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 85)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(44, 925)
        'barDockControlRight
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1557, 85)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(43, 925)
        'mnuHelp
        Me.mnuHelp.Caption = "Help"
        Me.mnuHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.mnuHelp.Id = 8
        Me.mnuHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(Me.btnHelp, DevExpress.XtraBars.BarItem))})
        Me.mnuHelp.Name = "mnuHelp"
        'btnObjectManager
        Me.btnObjectManager.Caption = "Object Manager"
        Me.btnObjectManager.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnObjectManager.Id = 176
        Me.btnObjectManager.ImageOptions.Image = CType(resources.GetObject("btnObjectManager.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectManager.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectManager.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectManager.Name = "btnObjectManager"
        Me.btnObjectManager.ShortcutKeyDisplayString = "OM"
        Me.btnObjectManager.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnUngroupOverride
        Me.btnUngroupOverride.Caption = "Ungroup Objects Override"
        Me.btnUngroupOverride.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnUngroupOverride.Id = 177
        Me.btnUngroupOverride.ImageOptions.Image = CType(resources.GetObject("btnUngroupOverride.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUngroupOverride.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUngroupOverride.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUngroupOverride.Name = "btnUngroupOverride"
        Me.btnUngroupOverride.ShortcutKeyDisplayString = "UX"
        Me.btnUngroupOverride.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'chkPan
        Me.chkPan.Caption = "Pan"
        Me.chkPan.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.chkPan.Id = 217
        Me.chkPan.ImageOptions.Image = CType(resources.GetObject("chkPan.ImageOptions.Image"), System.Drawing.Image)
        Me.chkPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.chkPan.ItemAppearance.Normal.Options.UseFont = True
        Me.chkPan.Name = "chkPan"
        Me.chkPan.ShortcutKeyDisplayString = "ALT"
        'btnHome
        Me.btnHome.Caption = "Show Home Screen"
        Me.btnHome.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnHome.Id = 218
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnMatch
        Me.btnMatch.Caption = "Match Object"
        Me.btnMatch.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnMatch.Id = 235
        Me.btnMatch.ImageOptions.Image = CType(resources.GetObject("btnMatch.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMatch.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMatch.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMatch.Name = "btnMatch"
        Me.btnMatch.ShortcutKeyDisplayString = "MO"
        Me.btnMatch.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnResetObjects
        Me.btnResetObjects.Caption = "Reset Object Defaults"
        Me.btnResetObjects.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnResetObjects.Id = 238
        Me.btnResetObjects.ImageOptions.Image = CType(resources.GetObject("btnResetObjects.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResetObjects.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnResetObjects.ItemAppearance.Normal.Options.UseFont = True
        Me.btnResetObjects.Name = "btnResetObjects"
        Me.btnResetObjects.ShortcutKeyDisplayString = "RF"
        Me.btnResetObjects.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnCHQuick
        Me.btnCHQuick.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnCHQuick.Caption = "Quick Change"
        Me.btnCHQuick.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnCHQuick.Id = 243
        Me.btnCHQuick.ImageOptions.Image = CType(resources.GetObject("btnCHQuick.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCHQuick.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCHQuick.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCHQuick.Name = "btnCHQuick"
        Me.btnCHQuick.ShortcutKeyDisplayString = "QC"
        Me.btnCHQuick.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnHide
        Me.btnHide.Caption = "Hide Toolbars"
        Me.btnHide.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnHide.Id = 252
        Me.btnHide.ImageOptions.Image = CType(resources.GetObject("btnHide.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHide.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHide.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'btnSuperTips
        Me.btnSuperTips.Caption = "Show Super Tooltips - ON"
        Me.btnSuperTips.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnSuperTips.Id = 256
        Me.btnSuperTips.ImageOptions.Image = CType(resources.GetObject("btnSuperTips.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSuperTips.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSuperTips.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSuperTips.Name = "btnSuperTips"
        Me.btnSuperTips.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        'ricboLineType
        Me.ricboLineType.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboLineType.Appearance.Options.UseFont = True
        Me.ricboLineType.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboLineType.AppearanceDropDown.Options.UseFont = True
        Me.ricboLineType.AutoHeight = False
        Me.ricboLineType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboLineType.DropDownRows = 15
        Me.ricboLineType.Name = "ricboLineType"
        'RepositoryItemCalcEdit1
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        'RepositoryItemCheckEdit1
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        'ricboStyle
        Me.ricboStyle.AutoHeight = False
        Me.ricboStyle.Name = "ricboStyle"
        'RepositoryItemTextEdit2
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        'RepositoryItemTextEdit3
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        'RepositoryItemTextEdit4
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        'RepositoryItemTextEdit5
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        'ToolTipController1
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
        'frmPatterns
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1600, 1039)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPatterns.IconOptions.Icon"), System.Drawing.Icon)
        Me.IconOptions.Image = CType(resources.GetObject("frmPatterns.IconOptions.Image"), System.Drawing.Image)
        Me.KeyPreview = True
        Me.Name = "frmPatterns"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pattern Editor"
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riCopyLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboUserStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboLineType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
