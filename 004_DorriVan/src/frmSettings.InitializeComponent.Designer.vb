Partial Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.optMarks0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optMarks1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl39 = New DevExpress.XtraEditors.GroupControl()
        Me.optUnits0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnits1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.optLineWidth1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPrintText = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkSquare = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.chkOptionalData = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTouchMode = New DevExpress.XtraEditors.CheckEdit()
        Me.chkFitDefaults = New DevExpress.XtraEditors.CheckEdit()
        Me.fraTEChange = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.cboHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.cboFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.cmbSkin = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkSuppressPrint = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAllToBlack = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.chkRotate = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.chkSuperTips = New DevExpress.XtraEditors.CheckEdit()
        Me.chkUngroup = New DevExpress.XtraEditors.CheckEdit()
        Me.tabUpdates = New DevExpress.XtraTab.XtraTabPage()
        Me.btnSavePK1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblProgram = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPK2 = New FocusedTextBox.FocusedTextBox()
        Me.lblPK1 = New FocusedTextBox.FocusedTextBox()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLastUpdate = New DevExpress.XtraEditors.LabelControl()
        Me.lnkUpdate = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblUpdates = New DevExpress.XtraEditors.LabelControl()
        Me.tabAlerts = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.chkMeasurements = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAddNotes = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSeams = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPrintPDF = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSaveFiles = New DevExpress.XtraEditors.CheckEdit()
        Me.chkUpdate = New DevExpress.XtraEditors.CheckEdit()
        Me.chkGuideSheet = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPrintMarks = New DevExpress.XtraEditors.CheckEdit()
        Me.chkReviewSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSetFitDefaults = New DevExpress.XtraEditors.CheckEdit()
        Me.tabReminders = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.btnDelete5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd4 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkOn4 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnDelete3 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkOn3 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnAdd3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete2 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkOn1 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtReminder1 = New FocusedTextBox.FocusedTextBox()
        Me.chkOn5 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnAdd2 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkOn2 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtReminder2 = New FocusedTextBox.FocusedTextBox()
        Me.btnDelete1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbReminder1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtReminder3 = New FocusedTextBox.FocusedTextBox()
        Me.btnAdd1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbReminder2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtReminder4 = New FocusedTextBox.FocusedTextBox()
        Me.cmbReminder3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtReminder5 = New FocusedTextBox.FocusedTextBox()
        Me.cmbReminder4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbReminder5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tabActivation = New DevExpress.XtraTab.XtraTabPage()
        Me.btnFolderBackUp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSavePK2 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.lblReturn = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.txtReturn = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.optLock1 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDeactivate2 = New FocusedTextBox.FocusedTextBox()
        Me.optLock2 = New DevExpress.XtraEditors.CheckEdit()
        Me.lblDeactivate1 = New FocusedTextBox.FocusedTextBox()
        Me.tabUpgrade = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.btnUpgrade = New DevExpress.XtraEditors.SimpleButton()
        Me.treeImage = New System.Windows.Forms.ImageList(Me.components)
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDownload = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLock = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.optMarks0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMarks1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl39.SuspendLayout()
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        Me.XtraScrollableControl9.SuspendLayout()
        CType(Me.chkSquare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOptionalData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTouchMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFitDefaults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraTEChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTEChange.SuspendLayout()
        CType(Me.cboHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.cmbSkin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.chkRotate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.chkSuperTips.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUngroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUpdates.SuspendLayout()
        Me.tabAlerts.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkMeasurements.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAddNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintPDF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaveFiles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGuideSheet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintMarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReviewSummary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSetFitDefaults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReminders.SuspendLayout()
        CType(Me.chkOn4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOn3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOn1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOn5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOn2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReminder1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReminder2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReminder3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReminder4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReminder5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabActivation.SuspendLayout()
        CType(Me.optLock1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLock2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUpgrade.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.Appearance.BackColor = System.Drawing.Color.White
        Me.tabAll.Appearance.Options.UseBackColor = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(13, 67)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabSettings
        Me.tabAll.Size = New System.Drawing.Size(960, 638)
        Me.tabAll.TabIndex = 184
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSettings, Me.tabUpdates, Me.tabAlerts, Me.tabReminders, Me.tabActivation, Me.tabUpgrade})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.True
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSettings.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.GroupControl4)
        Me.tabSettings.Controls.Add(Me.GroupControl39)
        Me.tabSettings.Controls.Add(Me.GroupControl6)
        Me.tabSettings.Controls.Add(Me.chkPrintText)
        Me.tabSettings.Controls.Add(Me.GroupControl9)
        Me.tabSettings.Controls.Add(Me.fraTEChange)
        Me.tabSettings.Controls.Add(Me.GroupControl5)
        Me.tabSettings.Controls.Add(Me.GroupControl1)
        Me.tabSettings.Controls.Add(Me.GroupControl3)
        Me.tabSettings.Controls.Add(Me.GroupControl2)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(958, 594)
        Me.tabSettings.Text = "Settings"
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.optMarks0)
        Me.GroupControl4.Controls.Add(Me.optMarks1)
        Me.GroupControl4.Location = New System.Drawing.Point(192, 313)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(120, 110)
        Me.GroupControl4.TabIndex = 179
        Me.GroupControl4.Text = "Print Marks"
        '
        'optMarks0
        '
        Me.optMarks0.EditValue = True
        Me.optMarks0.Location = New System.Drawing.Point(16, 37)
        Me.optMarks0.Name = "optMarks0"
        Me.optMarks0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optMarks0.Properties.Appearance.Options.UseFont = True
        Me.optMarks0.Properties.Caption = "Pie-shape"
        Me.optMarks0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMarks0.Properties.RadioGroupIndex = 1
        Me.optMarks0.Size = New System.Drawing.Size(95, 20)
        Me.optMarks0.TabIndex = 12
        Me.optMarks0.Tag = "0"
        '
        'optMarks1
        '
        Me.optMarks1.Location = New System.Drawing.Point(16, 74)
        Me.optMarks1.Name = "optMarks1"
        Me.optMarks1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optMarks1.Properties.Appearance.Options.UseFont = True
        Me.optMarks1.Properties.Caption = "L-shape"
        Me.optMarks1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMarks1.Properties.RadioGroupIndex = 1
        Me.optMarks1.Size = New System.Drawing.Size(95, 20)
        Me.optMarks1.TabIndex = 13
        Me.optMarks1.TabStop = False
        Me.optMarks1.Tag = "1"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.optUnits0)
        Me.GroupControl39.Controls.Add(Me.optUnits1)
        Me.GroupControl39.Location = New System.Drawing.Point(28, 28)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(284, 75)
        Me.GroupControl39.TabIndex = 174
        Me.GroupControl39.Text = "Display Units"
        '
        'optUnits0
        '
        Me.optUnits0.EditValue = True
        Me.optUnits0.Location = New System.Drawing.Point(33, 38)
        Me.optUnits0.Name = "optUnits0"
        Me.optUnits0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits0.Properties.Appearance.Options.UseFont = True
        Me.optUnits0.Properties.Caption = "Inches"
        Me.optUnits0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnits0.Properties.RadioGroupIndex = 1
        Me.optUnits0.Size = New System.Drawing.Size(80, 20)
        Me.optUnits0.TabIndex = 11
        Me.optUnits0.Tag = "0"
        '
        'optUnits1
        '
        Me.optUnits1.Location = New System.Drawing.Point(138, 38)
        Me.optUnits1.Name = "optUnits1"
        Me.optUnits1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optUnits1.Properties.Appearance.Options.UseFont = True
        Me.optUnits1.Properties.Caption = "Centimeters"
        Me.optUnits1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnits1.Properties.RadioGroupIndex = 1
        Me.optUnits1.Size = New System.Drawing.Size(111, 20)
        Me.optUnits1.TabIndex = 0
        Me.optUnits1.TabStop = False
        Me.optUnits1.Tag = "1"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.optLineWidth1)
        Me.GroupControl6.Controls.Add(Me.optLineWidth2)
        Me.GroupControl6.Controls.Add(Me.optLineWidth3)
        Me.GroupControl6.Location = New System.Drawing.Point(30, 313)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(123, 110)
        Me.GroupControl6.TabIndex = 180
        Me.GroupControl6.Text = "Line Width"
        '
        'optLineWidth1
        '
        Me.optLineWidth1.EditValue = True
        Me.optLineWidth1.Location = New System.Drawing.Point(11, 26)
        Me.optLineWidth1.Name = "optLineWidth1"
        Me.optLineWidth1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optLineWidth1.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth1.Properties.Caption = "Normal"
        Me.optLineWidth1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLineWidth1.Properties.RadioGroupIndex = 1
        Me.optLineWidth1.Size = New System.Drawing.Size(74, 20)
        Me.optLineWidth1.TabIndex = 9
        Me.optLineWidth1.Tag = "0"
        '
        'optLineWidth2
        '
        Me.optLineWidth2.Location = New System.Drawing.Point(11, 52)
        Me.optLineWidth2.Name = "optLineWidth2"
        Me.optLineWidth2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optLineWidth2.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth2.Properties.Caption = "Medium"
        Me.optLineWidth2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLineWidth2.Properties.RadioGroupIndex = 1
        Me.optLineWidth2.Size = New System.Drawing.Size(84, 20)
        Me.optLineWidth2.TabIndex = 10
        Me.optLineWidth2.TabStop = False
        Me.optLineWidth2.Tag = "1"
        '
        'optLineWidth3
        '
        Me.optLineWidth3.Location = New System.Drawing.Point(11, 78)
        Me.optLineWidth3.Name = "optLineWidth3"
        Me.optLineWidth3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optLineWidth3.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth3.Properties.Caption = "Bold"
        Me.optLineWidth3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLineWidth3.Properties.RadioGroupIndex = 1
        Me.optLineWidth3.Size = New System.Drawing.Size(71, 20)
        Me.optLineWidth3.TabIndex = 11
        Me.optLineWidth3.TabStop = False
        Me.optLineWidth3.Tag = "2"
        '
        'chkPrintText
        '
        Me.chkPrintText.EditValue = True
        Me.chkPrintText.Location = New System.Drawing.Point(714, 501)
        Me.chkPrintText.Name = "chkPrintText"
        Me.chkPrintText.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintText.Properties.Appearance.Options.UseFont = True
        Me.chkPrintText.Properties.Caption = "Print text on patterns"
        Me.chkPrintText.Size = New System.Drawing.Size(200, 20)
        Me.chkPrintText.TabIndex = 140
        Me.chkPrintText.Visible = False
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl9)
        Me.GroupControl9.Location = New System.Drawing.Point(352, 28)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(356, 186)
        Me.GroupControl9.TabIndex = 180
        Me.GroupControl9.Text = "Style Editor"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.chkSquare)
        Me.XtraScrollableControl9.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl9.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl9.Controls.Add(Me.chkOptionalData)
        Me.XtraScrollableControl9.Controls.Add(Me.chkTouchMode)
        Me.XtraScrollableControl9.Controls.Add(Me.chkFitDefaults)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(352, 161)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'chkSquare
        '
        Me.chkSquare.Location = New System.Drawing.Point(14, 124)
        Me.chkSquare.Name = "chkSquare"
        Me.chkSquare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkSquare.Properties.Appearance.Options.UseFont = True
        Me.chkSquare.Properties.Caption = "   Always add print calibration square"
        Me.chkSquare.Size = New System.Drawing.Size(304, 20)
        Me.chkSquare.TabIndex = 298
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(46, 49)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(262, 34)
        Me.LabelControl13.TabIndex = 297
        Me.LabelControl13.Text = "Always include optional data on charts and summaries"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(45, 1)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(273, 41)
        Me.LabelControl12.TabIndex = 296
        Me.LabelControl12.Text = "Always set current fit garment settings as defaults on Defaults screen"
        '
        'chkOptionalData
        '
        Me.chkOptionalData.Location = New System.Drawing.Point(14, 50)
        Me.chkOptionalData.Name = "chkOptionalData"
        Me.chkOptionalData.Properties.Caption = ""
        Me.chkOptionalData.Size = New System.Drawing.Size(24, 19)
        Me.chkOptionalData.TabIndex = 176
        '
        'chkTouchMode
        '
        Me.chkTouchMode.Location = New System.Drawing.Point(14, 90)
        Me.chkTouchMode.Name = "chkTouchMode"
        Me.chkTouchMode.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkTouchMode.Properties.Appearance.Options.UseFont = True
        Me.chkTouchMode.Properties.Caption = "  Always run in touch screen mode"
        Me.chkTouchMode.Size = New System.Drawing.Size(304, 20)
        Me.chkTouchMode.TabIndex = 174
        '
        'chkFitDefaults
        '
        Me.chkFitDefaults.Location = New System.Drawing.Point(14, 12)
        Me.chkFitDefaults.Name = "chkFitDefaults"
        Me.chkFitDefaults.Properties.Caption = ""
        Me.chkFitDefaults.Size = New System.Drawing.Size(24, 19)
        Me.chkFitDefaults.TabIndex = 171
        '
        'fraTEChange
        '
        Me.fraTEChange.Appearance.BackColor = System.Drawing.Color.White
        Me.fraTEChange.Appearance.Options.UseBackColor = True
        Me.fraTEChange.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraTEChange.AppearanceCaption.Options.UseFont = True
        Me.fraTEChange.Controls.Add(Me.LabelControl11)
        Me.fraTEChange.Controls.Add(Me.cboHeight)
        Me.fraTEChange.Controls.Add(Me.LabelControl10)
        Me.fraTEChange.Controls.Add(Me.cboFont)
        Me.fraTEChange.Location = New System.Drawing.Point(30, 432)
        Me.fraTEChange.Name = "fraTEChange"
        Me.fraTEChange.Size = New System.Drawing.Size(282, 141)
        Me.fraTEChange.TabIndex = 179
        Me.fraTEChange.Text = "Text Settings"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(28, 95)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl11.TabIndex = 121
        Me.LabelControl11.Text = "Font Size:"
        '
        'cboHeight
        '
        Me.cboHeight.Location = New System.Drawing.Point(169, 92)
        Me.cboHeight.Name = "cboHeight"
        Me.cboHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHeight.Properties.Appearance.Options.UseFont = True
        Me.cboHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboHeight.Size = New System.Drawing.Size(63, 22)
        Me.cboHeight.TabIndex = 117
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(28, 36)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(36, 16)
        Me.LabelControl10.TabIndex = 120
        Me.LabelControl10.Text = "Font:"
        '
        'cboFont
        '
        Me.cboFont.Location = New System.Drawing.Point(28, 58)
        Me.cboFont.Name = "cboFont"
        Me.cboFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFont.Properties.Appearance.Options.UseFont = True
        Me.cboFont.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFont.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFont.Size = New System.Drawing.Size(204, 22)
        Me.cboFont.TabIndex = 116
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.cmbSkin)
        Me.GroupControl5.Location = New System.Drawing.Point(30, 113)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(282, 82)
        Me.GroupControl5.TabIndex = 178
        Me.GroupControl5.Text = "Program Skin"
        '
        'cmbSkin
        '
        Me.cmbSkin.Location = New System.Drawing.Point(29, 37)
        Me.cmbSkin.Name = "cmbSkin"
        Me.cmbSkin.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkin.Properties.Appearance.Options.UseFont = True
        Me.cmbSkin.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkin.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkin.Properties.DropDownRows = 15
        Me.cmbSkin.Size = New System.Drawing.Size(229, 22)
        Me.cmbSkin.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl1.Location = New System.Drawing.Point(30, 208)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(282, 97)
        Me.GroupControl1.TabIndex = 175
        Me.GroupControl1.Text = "Print Settings"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.chkSuppressPrint)
        Me.XtraScrollableControl2.Controls.Add(Me.chkAllToBlack)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(278, 72)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'chkSuppressPrint
        '
        Me.chkSuppressPrint.Location = New System.Drawing.Point(18, 35)
        Me.chkSuppressPrint.Name = "chkSuppressPrint"
        Me.chkSuppressPrint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkSuppressPrint.Properties.Appearance.Options.UseFont = True
        Me.chkSuppressPrint.Properties.Caption = "Print marks and page numbering"
        Me.chkSuppressPrint.Size = New System.Drawing.Size(240, 20)
        Me.chkSuppressPrint.TabIndex = 140
        '
        'chkAllToBlack
        '
        Me.chkAllToBlack.Location = New System.Drawing.Point(18, 7)
        Me.chkAllToBlack.Name = "chkAllToBlack"
        Me.chkAllToBlack.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkAllToBlack.Properties.Appearance.Options.UseFont = True
        Me.chkAllToBlack.Properties.Caption = "Print All to Black"
        Me.chkAllToBlack.Size = New System.Drawing.Size(162, 20)
        Me.chkAllToBlack.TabIndex = 139
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.chkRotate)
        Me.GroupControl3.Location = New System.Drawing.Point(350, 335)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(358, 66)
        Me.GroupControl3.TabIndex = 177
        Me.GroupControl3.Text = "Yardage Calculator"
        '
        'chkRotate
        '
        Me.chkRotate.Location = New System.Drawing.Point(15, 27)
        Me.chkRotate.Name = "chkRotate"
        Me.chkRotate.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkRotate.Properties.Appearance.Options.UseFont = True
        Me.chkRotate.Properties.Caption = "  Always rotate patterns 90 degrees on Open"
        Me.chkRotate.Size = New System.Drawing.Size(338, 20)
        Me.chkRotate.TabIndex = 139
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.chkSuperTips)
        Me.GroupControl2.Controls.Add(Me.chkUngroup)
        Me.GroupControl2.Location = New System.Drawing.Point(350, 220)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(358, 101)
        Me.GroupControl2.TabIndex = 176
        Me.GroupControl2.Text = "Pattern Editor"
        '
        'chkSuperTips
        '
        Me.chkSuperTips.Location = New System.Drawing.Point(18, 65)
        Me.chkSuperTips.Name = "chkSuperTips"
        Me.chkSuperTips.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkSuperTips.Properties.Appearance.Options.UseFont = True
        Me.chkSuperTips.Properties.Caption = "  Show Super Tooltips"
        Me.chkSuperTips.Size = New System.Drawing.Size(194, 20)
        Me.chkSuperTips.TabIndex = 140
        '
        'chkUngroup
        '
        Me.chkUngroup.Location = New System.Drawing.Point(18, 33)
        Me.chkUngroup.Name = "chkUngroup"
        Me.chkUngroup.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkUngroup.Properties.Appearance.Options.UseFont = True
        Me.chkUngroup.Properties.Caption = "  Always ungroup patterns on Open"
        Me.chkUngroup.Size = New System.Drawing.Size(304, 20)
        Me.chkUngroup.TabIndex = 139
        '
        'tabUpdates
        '
        Me.tabUpdates.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabUpdates.Appearance.Header.Options.UseFont = True
        Me.tabUpdates.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabUpdates.Appearance.HeaderActive.Options.UseFont = True
        Me.tabUpdates.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabUpdates.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabUpdates.Controls.Add(Me.btnSavePK1)
        Me.tabUpdates.Controls.Add(Me.Label2)
        Me.tabUpdates.Controls.Add(Me.lblProgram)
        Me.tabUpdates.Controls.Add(Me.LabelControl17)
        Me.tabUpdates.Controls.Add(Me.LabelControl16)
        Me.tabUpdates.Controls.Add(Me.Label1)
        Me.tabUpdates.Controls.Add(Me.lblPK2)
        Me.tabUpdates.Controls.Add(Me.lblPK1)
        Me.tabUpdates.Controls.Add(Me.LabelControl23)
        Me.tabUpdates.Controls.Add(Me.lblLastUpdate)
        Me.tabUpdates.Controls.Add(Me.lnkUpdate)
        Me.tabUpdates.Controls.Add(Me.lblUpdates)
        Me.tabUpdates.ImageOptions.Image = CType(resources.GetObject("tabUpdates.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpdates.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabUpdates.Name = "tabUpdates"
        Me.tabUpdates.Size = New System.Drawing.Size(958, 594)
        Me.tabUpdates.Text = "Updates"
        '
        'btnSavePK1
        '
        Me.btnSavePK1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePK1.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSavePK1.Appearance.Options.UseBackColor = True
        Me.btnSavePK1.Appearance.Options.UseFont = True
        Me.btnSavePK1.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnSavePK1.AppearanceDisabled.Options.UseForeColor = True
        Me.btnSavePK1.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnSavePK1.AppearanceHovered.Options.UseForeColor = True
        Me.btnSavePK1.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnSavePK1.AppearancePressed.Options.UseForeColor = True
        Me.btnSavePK1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSavePK1.ImageOptions.Image = CType(resources.GetObject("btnSavePK1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSavePK1.Location = New System.Drawing.Point(530, 83)
        Me.btnSavePK1.Name = "btnSavePK1"
        Me.btnSavePK1.Size = New System.Drawing.Size(159, 37)
        Me.btnSavePK1.TabIndex = 378
        Me.btnSavePK1.TabStop = False
        Me.btnSavePK1.Tag = "1"
        Me.btnSavePK1.Text = "Save to File"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Location = New System.Drawing.Point(76, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(584, 2)
        Me.Label2.TabIndex = 377
        '
        'lblProgram
        '
        Me.lblProgram.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblProgram.Appearance.Options.UseFont = True
        Me.lblProgram.Appearance.Options.UseTextOptions = True
        Me.lblProgram.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblProgram.Location = New System.Drawing.Point(143, 46)
        Me.lblProgram.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(129, 18)
        Me.lblProgram.TabIndex = 376
        Me.lblProgram.Text = "PatternMaster v8"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(49, 46)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(77, 18)
        Me.LabelControl17.TabIndex = 375
        Me.LabelControl17.Text = "Program:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl16.Location = New System.Drawing.Point(109, 91)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(97, 18)
        Me.LabelControl16.TabIndex = 374
        Me.LabelControl16.Text = "Product Key:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(330, 90)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 17)
        Me.Label1.TabIndex = 373
        Me.Label1.Text = "-"
        '
        'lblPK2
        '
        Me.lblPK2.BackColor = System.Drawing.Color.White
        Me.lblPK2.CharacterOnly = False
        Me.lblPK2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblPK2.EnterKey = False
        Me.lblPK2.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblPK2.Location = New System.Drawing.Point(348, 87)
        Me.lblPK2.Mandatory = False
        Me.lblPK2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblPK2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblPK2.Name = "lblPK2"
        Me.lblPK2.NumericOnly = False
        Me.lblPK2.ReadOnly = True
        Me.lblPK2.ReplaceApostrophe = False
        Me.lblPK2.ReplaceChar = True
        Me.lblPK2.ReplacePeriod = False
        Me.lblPK2.SelectAllText = False
        Me.lblPK2.Size = New System.Drawing.Size(162, 25)
        Me.lblPK2.TabIndex = 372
        Me.lblPK2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPK1
        '
        Me.lblPK1.BackColor = System.Drawing.Color.White
        Me.lblPK1.CharacterOnly = False
        Me.lblPK1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblPK1.EnterKey = False
        Me.lblPK1.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblPK1.Location = New System.Drawing.Point(225, 87)
        Me.lblPK1.Mandatory = False
        Me.lblPK1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblPK1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblPK1.Name = "lblPK1"
        Me.lblPK1.NumericOnly = False
        Me.lblPK1.ReadOnly = True
        Me.lblPK1.ReplaceApostrophe = False
        Me.lblPK1.ReplaceChar = True
        Me.lblPK1.ReplacePeriod = False
        Me.lblPK1.SelectAllText = False
        Me.lblPK1.Size = New System.Drawing.Size(97, 25)
        Me.lblPK1.TabIndex = 371
        Me.lblPK1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(49, 174)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(144, 18)
        Me.LabelControl23.TabIndex = 184
        Me.LabelControl23.Text = "Program Updates"
        '
        'lblLastUpdate
        '
        Me.lblLastUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblLastUpdate.Appearance.Options.UseFont = True
        Me.lblLastUpdate.Appearance.Options.UseTextOptions = True
        Me.lblLastUpdate.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLastUpdate.Location = New System.Drawing.Point(91, 217)
        Me.lblLastUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblLastUpdate.Name = "lblLastUpdate"
        Me.lblLastUpdate.Size = New System.Drawing.Size(260, 18)
        Me.lblLastUpdate.TabIndex = 182
        Me.lblLastUpdate.Text = "This program was last updated on:"
        '
        'lnkUpdate
        '
        Me.lnkUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUpdate.Appearance.Options.UseFont = True
        Me.lnkUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkUpdate.Location = New System.Drawing.Point(91, 343)
        Me.lnkUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lnkUpdate.Name = "lnkUpdate"
        Me.lnkUpdate.Size = New System.Drawing.Size(162, 18)
        Me.lnkUpdate.TabIndex = 181
        Me.lnkUpdate.Text = "View Release Notes"
        '
        'lblUpdates
        '
        Me.lblUpdates.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblUpdates.Appearance.Options.UseFont = True
        Me.lblUpdates.Appearance.Options.UseTextOptions = True
        Me.lblUpdates.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblUpdates.Location = New System.Drawing.Point(91, 254)
        Me.lblUpdates.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblUpdates.Name = "lblUpdates"
        Me.lblUpdates.Size = New System.Drawing.Size(330, 18)
        Me.lblUpdates.TabIndex = 180
        Me.lblUpdates.Text = "There is an update available for this progam. "
        '
        'tabAlerts
        '
        Me.tabAlerts.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabAlerts.Appearance.Header.Options.UseFont = True
        Me.tabAlerts.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAlerts.Appearance.HeaderActive.Options.UseFont = True
        Me.tabAlerts.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabAlerts.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabAlerts.Controls.Add(Me.XtraScrollableControl1)
        Me.tabAlerts.ImageOptions.Image = CType(resources.GetObject("tabAlerts.ImageOptions.Image"), System.Drawing.Image)
        Me.tabAlerts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAlerts.Name = "tabAlerts"
        Me.tabAlerts.Size = New System.Drawing.Size(958, 594)
        Me.tabAlerts.Text = "Alerts"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl1.Controls.Add(Me.chkMeasurements)
        Me.XtraScrollableControl1.Controls.Add(Me.chkAddNotes)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSeams)
        Me.XtraScrollableControl1.Controls.Add(Me.chkPrintPDF)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSaveFiles)
        Me.XtraScrollableControl1.Controls.Add(Me.chkUpdate)
        Me.XtraScrollableControl1.Controls.Add(Me.chkGuideSheet)
        Me.XtraScrollableControl1.Controls.Add(Me.chkPrintMarks)
        Me.XtraScrollableControl1.Controls.Add(Me.chkReviewSummary)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSetFitDefaults)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(958, 594)
        Me.XtraScrollableControl1.TabIndex = 331
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl1.Location = New System.Drawing.Point(36, 28)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(51, 18)
        Me.LabelControl1.TabIndex = 298
        Me.LabelControl1.Text = "On/Off"
        '
        'chkMeasurements
        '
        Me.chkMeasurements.Location = New System.Drawing.Point(60, 104)
        Me.chkMeasurements.Name = "chkMeasurements"
        Me.chkMeasurements.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkMeasurements.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkMeasurements.Properties.Appearance.Options.UseFont = True
        Me.chkMeasurements.Properties.Appearance.Options.UseForeColor = True
        Me.chkMeasurements.Properties.Caption = "Remind to take optional measurements"
        Me.chkMeasurements.Size = New System.Drawing.Size(555, 22)
        Me.chkMeasurements.TabIndex = 192
        '
        'chkAddNotes
        '
        Me.chkAddNotes.Location = New System.Drawing.Point(60, 137)
        Me.chkAddNotes.Name = "chkAddNotes"
        Me.chkAddNotes.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkAddNotes.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkAddNotes.Properties.Appearance.Options.UseFont = True
        Me.chkAddNotes.Properties.Appearance.Options.UseForeColor = True
        Me.chkAddNotes.Properties.Caption = "Remind to add notes to measurement chart"
        Me.chkAddNotes.Size = New System.Drawing.Size(555, 22)
        Me.chkAddNotes.TabIndex = 191
        '
        'chkSeams
        '
        Me.chkSeams.Location = New System.Drawing.Point(60, 211)
        Me.chkSeams.Name = "chkSeams"
        Me.chkSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSeams.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkSeams.Properties.Appearance.Options.UseFont = True
        Me.chkSeams.Properties.Appearance.Options.UseForeColor = True
        Me.chkSeams.Properties.Caption = "Remind when seam allowances are set to zero"
        Me.chkSeams.Size = New System.Drawing.Size(555, 22)
        Me.chkSeams.TabIndex = 186
        '
        'chkPrintPDF
        '
        Me.chkPrintPDF.Location = New System.Drawing.Point(60, 383)
        Me.chkPrintPDF.Name = "chkPrintPDF"
        Me.chkPrintPDF.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPrintPDF.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrintPDF.Properties.Appearance.Options.UseFont = True
        Me.chkPrintPDF.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrintPDF.Properties.Caption = "Remind to print to PDF"
        Me.chkPrintPDF.Size = New System.Drawing.Size(555, 22)
        Me.chkPrintPDF.TabIndex = 196
        '
        'chkSaveFiles
        '
        Me.chkSaveFiles.Location = New System.Drawing.Point(60, 242)
        Me.chkSaveFiles.Name = "chkSaveFiles"
        Me.chkSaveFiles.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSaveFiles.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkSaveFiles.Properties.Appearance.Options.UseFont = True
        Me.chkSaveFiles.Properties.Appearance.Options.UseForeColor = True
        Me.chkSaveFiles.Properties.Caption = "Remind to save style"
        Me.chkSaveFiles.Size = New System.Drawing.Size(555, 22)
        Me.chkSaveFiles.TabIndex = 187
        '
        'chkUpdate
        '
        Me.chkUpdate.Location = New System.Drawing.Point(60, 63)
        Me.chkUpdate.Name = "chkUpdate"
        Me.chkUpdate.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkUpdate.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkUpdate.Properties.Appearance.Options.UseFont = True
        Me.chkUpdate.Properties.Appearance.Options.UseForeColor = True
        Me.chkUpdate.Properties.Caption = "Remind to check for updates"
        Me.chkUpdate.Size = New System.Drawing.Size(555, 22)
        Me.chkUpdate.TabIndex = 195
        '
        'chkGuideSheet
        '
        Me.chkGuideSheet.Location = New System.Drawing.Point(60, 321)
        Me.chkGuideSheet.Name = "chkGuideSheet"
        Me.chkGuideSheet.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkGuideSheet.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkGuideSheet.Properties.Appearance.Options.UseFont = True
        Me.chkGuideSheet.Properties.Appearance.Options.UseForeColor = True
        Me.chkGuideSheet.Properties.Caption = "Remind to review Guide Sheet before saving or printing"
        Me.chkGuideSheet.Size = New System.Drawing.Size(555, 22)
        Me.chkGuideSheet.TabIndex = 189
        '
        'chkPrintMarks
        '
        Me.chkPrintMarks.Location = New System.Drawing.Point(60, 352)
        Me.chkPrintMarks.Name = "chkPrintMarks"
        Me.chkPrintMarks.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPrintMarks.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrintMarks.Properties.Appearance.Options.UseFont = True
        Me.chkPrintMarks.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrintMarks.Properties.Caption = "Remind when print marks and numbering are turned off"
        Me.chkPrintMarks.Size = New System.Drawing.Size(555, 22)
        Me.chkPrintMarks.TabIndex = 194
        '
        'chkReviewSummary
        '
        Me.chkReviewSummary.Location = New System.Drawing.Point(60, 290)
        Me.chkReviewSummary.Name = "chkReviewSummary"
        Me.chkReviewSummary.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkReviewSummary.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkReviewSummary.Properties.Appearance.Options.UseFont = True
        Me.chkReviewSummary.Properties.Appearance.Options.UseForeColor = True
        Me.chkReviewSummary.Properties.Caption = "Remind to review Style Summary before saving or printing"
        Me.chkReviewSummary.Size = New System.Drawing.Size(555, 22)
        Me.chkReviewSummary.TabIndex = 188
        '
        'chkSetFitDefaults
        '
        Me.chkSetFitDefaults.Location = New System.Drawing.Point(60, 180)
        Me.chkSetFitDefaults.Name = "chkSetFitDefaults"
        Me.chkSetFitDefaults.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSetFitDefaults.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkSetFitDefaults.Properties.Appearance.Options.UseFont = True
        Me.chkSetFitDefaults.Properties.Appearance.Options.UseForeColor = True
        Me.chkSetFitDefaults.Properties.Caption = "Remind to set fitting and design defaults"
        Me.chkSetFitDefaults.Size = New System.Drawing.Size(555, 22)
        Me.chkSetFitDefaults.TabIndex = 190
        '
        'tabReminders
        '
        Me.tabReminders.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabReminders.Appearance.Header.Options.UseFont = True
        Me.tabReminders.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabReminders.Appearance.HeaderActive.Options.UseFont = True
        Me.tabReminders.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabReminders.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabReminders.Controls.Add(Me.LabelControl15)
        Me.tabReminders.Controls.Add(Me.LabelControl14)
        Me.tabReminders.Controls.Add(Me.LabelControl9)
        Me.tabReminders.Controls.Add(Me.LabelControl6)
        Me.tabReminders.Controls.Add(Me.LabelControl5)
        Me.tabReminders.Controls.Add(Me.LabelControl4)
        Me.tabReminders.Controls.Add(Me.LabelControl3)
        Me.tabReminders.Controls.Add(Me.LabelControl2)
        Me.tabReminders.Controls.Add(Me.btnDelete5)
        Me.tabReminders.Controls.Add(Me.btnAdd5)
        Me.tabReminders.Controls.Add(Me.btnDelete4)
        Me.tabReminders.Controls.Add(Me.btnAdd4)
        Me.tabReminders.Controls.Add(Me.chkOn4)
        Me.tabReminders.Controls.Add(Me.btnDelete3)
        Me.tabReminders.Controls.Add(Me.chkOn3)
        Me.tabReminders.Controls.Add(Me.btnAdd3)
        Me.tabReminders.Controls.Add(Me.btnDelete2)
        Me.tabReminders.Controls.Add(Me.chkOn1)
        Me.tabReminders.Controls.Add(Me.txtReminder1)
        Me.tabReminders.Controls.Add(Me.chkOn5)
        Me.tabReminders.Controls.Add(Me.btnAdd2)
        Me.tabReminders.Controls.Add(Me.chkOn2)
        Me.tabReminders.Controls.Add(Me.txtReminder2)
        Me.tabReminders.Controls.Add(Me.btnDelete1)
        Me.tabReminders.Controls.Add(Me.cmbReminder1)
        Me.tabReminders.Controls.Add(Me.txtReminder3)
        Me.tabReminders.Controls.Add(Me.btnAdd1)
        Me.tabReminders.Controls.Add(Me.cmbReminder2)
        Me.tabReminders.Controls.Add(Me.txtReminder4)
        Me.tabReminders.Controls.Add(Me.cmbReminder3)
        Me.tabReminders.Controls.Add(Me.txtReminder5)
        Me.tabReminders.Controls.Add(Me.cmbReminder4)
        Me.tabReminders.Controls.Add(Me.cmbReminder5)
        Me.tabReminders.ImageOptions.Image = CType(resources.GetObject("tabReminders.ImageOptions.Image"), System.Drawing.Image)
        Me.tabReminders.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabReminders.Name = "tabReminders"
        Me.tabReminders.Size = New System.Drawing.Size(958, 594)
        Me.tabReminders.Text = "Reminders"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl15.Location = New System.Drawing.Point(64, 286)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(92, 18)
        Me.LabelControl15.TabIndex = 302
        Me.LabelControl15.Text = "Reminder 5:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl14.Location = New System.Drawing.Point(64, 232)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(92, 18)
        Me.LabelControl14.TabIndex = 302
        Me.LabelControl14.Text = "Reminder 4:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl9.Location = New System.Drawing.Point(64, 176)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(92, 18)
        Me.LabelControl9.TabIndex = 302
        Me.LabelControl9.Text = "Reminder 3:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl6.Location = New System.Drawing.Point(64, 123)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(92, 18)
        Me.LabelControl6.TabIndex = 302
        Me.LabelControl6.Text = "Reminder 2:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl5.Location = New System.Drawing.Point(64, 73)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(92, 18)
        Me.LabelControl5.TabIndex = 302
        Me.LabelControl5.Text = "Reminder 1:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl4.Location = New System.Drawing.Point(416, 28)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(137, 18)
        Me.LabelControl4.TabIndex = 301
        Me.LabelControl4.Text = "Remind me when?"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl3.Location = New System.Drawing.Point(189, 28)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(115, 18)
        Me.LabelControl3.TabIndex = 300
        Me.LabelControl3.Text = "Reminder Text:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl2.Location = New System.Drawing.Point(28, 28)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(51, 18)
        Me.LabelControl2.TabIndex = 299
        Me.LabelControl2.Text = "On/Off"
        '
        'btnDelete5
        '
        Me.btnDelete5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete5.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete5.Appearance.Options.UseBackColor = True
        Me.btnDelete5.Appearance.Options.UseFont = True
        Me.btnDelete5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDelete5.Enabled = False
        Me.btnDelete5.ImageOptions.Image = CType(resources.GetObject("btnDelete5.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete5.Location = New System.Drawing.Point(708, 279)
        Me.btnDelete5.Name = "btnDelete5"
        Me.btnDelete5.Size = New System.Drawing.Size(35, 35)
        Me.btnDelete5.TabIndex = 190
        Me.btnDelete5.TabStop = False
        Me.btnDelete5.Tag = "5"
        '
        'btnAdd5
        '
        Me.btnAdd5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd5.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd5.Appearance.Options.UseBackColor = True
        Me.btnAdd5.Appearance.Options.UseFont = True
        Me.btnAdd5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAdd5.ImageOptions.Image = CType(resources.GetObject("btnAdd5.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd5.Location = New System.Drawing.Point(649, 278)
        Me.btnAdd5.Name = "btnAdd5"
        Me.btnAdd5.Size = New System.Drawing.Size(35, 35)
        Me.btnAdd5.TabIndex = 188
        Me.btnAdd5.TabStop = False
        Me.btnAdd5.Tag = "5"
        '
        'btnDelete4
        '
        Me.btnDelete4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete4.Appearance.Options.UseBackColor = True
        Me.btnDelete4.Appearance.Options.UseFont = True
        Me.btnDelete4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDelete4.Enabled = False
        Me.btnDelete4.ImageOptions.Image = CType(resources.GetObject("btnDelete4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete4.Location = New System.Drawing.Point(708, 223)
        Me.btnDelete4.Name = "btnDelete4"
        Me.btnDelete4.Size = New System.Drawing.Size(35, 35)
        Me.btnDelete4.TabIndex = 189
        Me.btnDelete4.TabStop = False
        Me.btnDelete4.Tag = "4"
        '
        'btnAdd4
        '
        Me.btnAdd4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd4.Appearance.Options.UseBackColor = True
        Me.btnAdd4.Appearance.Options.UseFont = True
        Me.btnAdd4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAdd4.ImageOptions.Image = CType(resources.GetObject("btnAdd4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd4.Location = New System.Drawing.Point(649, 222)
        Me.btnAdd4.Name = "btnAdd4"
        Me.btnAdd4.Size = New System.Drawing.Size(35, 35)
        Me.btnAdd4.TabIndex = 191
        Me.btnAdd4.TabStop = False
        Me.btnAdd4.Tag = "4"
        '
        'chkOn4
        '
        Me.chkOn4.Location = New System.Drawing.Point(38, 232)
        Me.chkOn4.Name = "chkOn4"
        Me.chkOn4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOn4.Properties.Appearance.Options.UseFont = True
        Me.chkOn4.Properties.Caption = ""
        Me.chkOn4.Size = New System.Drawing.Size(25, 19)
        Me.chkOn4.TabIndex = 204
        Me.chkOn4.Tag = "4"
        '
        'btnDelete3
        '
        Me.btnDelete3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete3.Appearance.Options.UseBackColor = True
        Me.btnDelete3.Appearance.Options.UseFont = True
        Me.btnDelete3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDelete3.Enabled = False
        Me.btnDelete3.ImageOptions.Image = CType(resources.GetObject("btnDelete3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete3.Location = New System.Drawing.Point(708, 169)
        Me.btnDelete3.Name = "btnDelete3"
        Me.btnDelete3.Size = New System.Drawing.Size(35, 35)
        Me.btnDelete3.TabIndex = 184
        Me.btnDelete3.TabStop = False
        Me.btnDelete3.Tag = "3"
        '
        'chkOn3
        '
        Me.chkOn3.Location = New System.Drawing.Point(38, 176)
        Me.chkOn3.Name = "chkOn3"
        Me.chkOn3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOn3.Properties.Appearance.Options.UseFont = True
        Me.chkOn3.Properties.Caption = ""
        Me.chkOn3.Size = New System.Drawing.Size(25, 19)
        Me.chkOn3.TabIndex = 203
        Me.chkOn3.Tag = "3"
        '
        'btnAdd3
        '
        Me.btnAdd3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd3.Appearance.Options.UseBackColor = True
        Me.btnAdd3.Appearance.Options.UseFont = True
        Me.btnAdd3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAdd3.ImageOptions.Image = CType(resources.GetObject("btnAdd3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd3.Location = New System.Drawing.Point(649, 168)
        Me.btnAdd3.Name = "btnAdd3"
        Me.btnAdd3.Size = New System.Drawing.Size(35, 35)
        Me.btnAdd3.TabIndex = 182
        Me.btnAdd3.TabStop = False
        Me.btnAdd3.Tag = "3"
        '
        'btnDelete2
        '
        Me.btnDelete2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete2.Appearance.Options.UseBackColor = True
        Me.btnDelete2.Appearance.Options.UseFont = True
        Me.btnDelete2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDelete2.Enabled = False
        Me.btnDelete2.ImageOptions.Image = CType(resources.GetObject("btnDelete2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete2.Location = New System.Drawing.Point(708, 115)
        Me.btnDelete2.Name = "btnDelete2"
        Me.btnDelete2.Size = New System.Drawing.Size(35, 35)
        Me.btnDelete2.TabIndex = 187
        Me.btnDelete2.TabStop = False
        Me.btnDelete2.Tag = "2"
        '
        'chkOn1
        '
        Me.chkOn1.Location = New System.Drawing.Point(38, 73)
        Me.chkOn1.Name = "chkOn1"
        Me.chkOn1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOn1.Properties.Appearance.Options.UseFont = True
        Me.chkOn1.Properties.Caption = ""
        Me.chkOn1.Size = New System.Drawing.Size(25, 19)
        Me.chkOn1.TabIndex = 205
        Me.chkOn1.Tag = "1"
        '
        'txtReminder1
        '
        Me.txtReminder1.CharacterOnly = False
        Me.txtReminder1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtReminder1.EnterKey = True
        Me.txtReminder1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReminder1.ForeColor = System.Drawing.Color.Black
        Me.txtReminder1.Location = New System.Drawing.Point(189, 67)
        Me.txtReminder1.Mandatory = False
        Me.txtReminder1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtReminder1.MaxLength = 100
        Me.txtReminder1.Multiline = True
        Me.txtReminder1.Name = "txtReminder1"
        Me.txtReminder1.NumericOnly = False
        Me.txtReminder1.ReplaceApostrophe = False
        Me.txtReminder1.ReplaceChar = False
        Me.txtReminder1.ReplacePeriod = False
        Me.txtReminder1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder1.SelectAllText = False
        Me.txtReminder1.Size = New System.Drawing.Size(211, 35)
        Me.txtReminder1.TabIndex = 196
        Me.txtReminder1.Tag = "1"
        '
        'chkOn5
        '
        Me.chkOn5.Location = New System.Drawing.Point(38, 286)
        Me.chkOn5.Name = "chkOn5"
        Me.chkOn5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOn5.Properties.Appearance.Options.UseFont = True
        Me.chkOn5.Properties.Caption = ""
        Me.chkOn5.Size = New System.Drawing.Size(25, 19)
        Me.chkOn5.TabIndex = 202
        Me.chkOn5.Tag = "5"
        '
        'btnAdd2
        '
        Me.btnAdd2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd2.Appearance.Options.UseBackColor = True
        Me.btnAdd2.Appearance.Options.UseFont = True
        Me.btnAdd2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAdd2.ImageOptions.Image = CType(resources.GetObject("btnAdd2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd2.Location = New System.Drawing.Point(649, 114)
        Me.btnAdd2.Name = "btnAdd2"
        Me.btnAdd2.Size = New System.Drawing.Size(35, 35)
        Me.btnAdd2.TabIndex = 185
        Me.btnAdd2.TabStop = False
        Me.btnAdd2.Tag = "2"
        '
        'chkOn2
        '
        Me.chkOn2.Location = New System.Drawing.Point(38, 123)
        Me.chkOn2.Name = "chkOn2"
        Me.chkOn2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOn2.Properties.Appearance.Options.UseFont = True
        Me.chkOn2.Properties.Caption = ""
        Me.chkOn2.Size = New System.Drawing.Size(25, 19)
        Me.chkOn2.TabIndex = 206
        Me.chkOn2.Tag = "2"
        '
        'txtReminder2
        '
        Me.txtReminder2.CharacterOnly = False
        Me.txtReminder2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtReminder2.EnterKey = True
        Me.txtReminder2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReminder2.ForeColor = System.Drawing.Color.Black
        Me.txtReminder2.Location = New System.Drawing.Point(189, 115)
        Me.txtReminder2.Mandatory = False
        Me.txtReminder2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtReminder2.MaxLength = 100
        Me.txtReminder2.Multiline = True
        Me.txtReminder2.Name = "txtReminder2"
        Me.txtReminder2.NumericOnly = False
        Me.txtReminder2.ReplaceApostrophe = False
        Me.txtReminder2.ReplaceChar = False
        Me.txtReminder2.ReplacePeriod = False
        Me.txtReminder2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder2.SelectAllText = False
        Me.txtReminder2.Size = New System.Drawing.Size(211, 35)
        Me.txtReminder2.TabIndex = 193
        Me.txtReminder2.Tag = "2"
        '
        'btnDelete1
        '
        Me.btnDelete1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete1.Appearance.Options.UseBackColor = True
        Me.btnDelete1.Appearance.Options.UseFont = True
        Me.btnDelete1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDelete1.Enabled = False
        Me.btnDelete1.ImageOptions.Image = CType(resources.GetObject("btnDelete1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete1.Location = New System.Drawing.Point(708, 67)
        Me.btnDelete1.Name = "btnDelete1"
        Me.btnDelete1.Size = New System.Drawing.Size(35, 35)
        Me.btnDelete1.TabIndex = 186
        Me.btnDelete1.TabStop = False
        Me.btnDelete1.Tag = "1"
        '
        'cmbReminder1
        '
        Me.cmbReminder1.EditValue = ""
        Me.cmbReminder1.Location = New System.Drawing.Point(416, 75)
        Me.cmbReminder1.Name = "cmbReminder1"
        Me.cmbReminder1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReminder1.Properties.Appearance.Options.UseFont = True
        Me.cmbReminder1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReminder1.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbReminder1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbReminder1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbReminder1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbReminder1.Size = New System.Drawing.Size(220, 22)
        Me.cmbReminder1.TabIndex = 209
        Me.cmbReminder1.Tag = "1"
        '
        'txtReminder3
        '
        Me.txtReminder3.CharacterOnly = False
        Me.txtReminder3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtReminder3.EnterKey = True
        Me.txtReminder3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReminder3.ForeColor = System.Drawing.Color.Black
        Me.txtReminder3.Location = New System.Drawing.Point(189, 170)
        Me.txtReminder3.Mandatory = False
        Me.txtReminder3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtReminder3.MaxLength = 100
        Me.txtReminder3.Multiline = True
        Me.txtReminder3.Name = "txtReminder3"
        Me.txtReminder3.NumericOnly = False
        Me.txtReminder3.ReplaceApostrophe = False
        Me.txtReminder3.ReplaceChar = False
        Me.txtReminder3.ReplacePeriod = False
        Me.txtReminder3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder3.SelectAllText = False
        Me.txtReminder3.Size = New System.Drawing.Size(211, 35)
        Me.txtReminder3.TabIndex = 195
        Me.txtReminder3.Tag = "3"
        '
        'btnAdd1
        '
        Me.btnAdd1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd1.Appearance.Options.UseBackColor = True
        Me.btnAdd1.Appearance.Options.UseFont = True
        Me.btnAdd1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAdd1.ImageOptions.Image = CType(resources.GetObject("btnAdd1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd1.Location = New System.Drawing.Point(649, 66)
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.Size = New System.Drawing.Size(35, 35)
        Me.btnAdd1.TabIndex = 183
        Me.btnAdd1.TabStop = False
        Me.btnAdd1.Tag = "1"
        '
        'cmbReminder2
        '
        Me.cmbReminder2.EditValue = ""
        Me.cmbReminder2.Location = New System.Drawing.Point(416, 123)
        Me.cmbReminder2.Name = "cmbReminder2"
        Me.cmbReminder2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReminder2.Properties.Appearance.Options.UseFont = True
        Me.cmbReminder2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbReminder2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbReminder2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbReminder2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbReminder2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbReminder2.Size = New System.Drawing.Size(220, 22)
        Me.cmbReminder2.TabIndex = 210
        Me.cmbReminder2.Tag = "2"
        '
        'txtReminder4
        '
        Me.txtReminder4.CharacterOnly = False
        Me.txtReminder4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtReminder4.EnterKey = True
        Me.txtReminder4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReminder4.ForeColor = System.Drawing.Color.Black
        Me.txtReminder4.Location = New System.Drawing.Point(189, 223)
        Me.txtReminder4.Mandatory = False
        Me.txtReminder4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtReminder4.MaxLength = 100
        Me.txtReminder4.Multiline = True
        Me.txtReminder4.Name = "txtReminder4"
        Me.txtReminder4.NumericOnly = False
        Me.txtReminder4.ReplaceApostrophe = False
        Me.txtReminder4.ReplaceChar = False
        Me.txtReminder4.ReplacePeriod = False
        Me.txtReminder4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder4.SelectAllText = False
        Me.txtReminder4.Size = New System.Drawing.Size(211, 35)
        Me.txtReminder4.TabIndex = 192
        Me.txtReminder4.Tag = "4"
        '
        'cmbReminder3
        '
        Me.cmbReminder3.EditValue = ""
        Me.cmbReminder3.Location = New System.Drawing.Point(416, 178)
        Me.cmbReminder3.Name = "cmbReminder3"
        Me.cmbReminder3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReminder3.Properties.Appearance.Options.UseFont = True
        Me.cmbReminder3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbReminder3.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbReminder3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbReminder3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbReminder3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbReminder3.Size = New System.Drawing.Size(220, 22)
        Me.cmbReminder3.TabIndex = 211
        Me.cmbReminder3.Tag = "3"
        '
        'txtReminder5
        '
        Me.txtReminder5.CharacterOnly = False
        Me.txtReminder5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtReminder5.EnterKey = True
        Me.txtReminder5.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReminder5.ForeColor = System.Drawing.Color.Black
        Me.txtReminder5.Location = New System.Drawing.Point(189, 279)
        Me.txtReminder5.Mandatory = False
        Me.txtReminder5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtReminder5.MaxLength = 100
        Me.txtReminder5.Multiline = True
        Me.txtReminder5.Name = "txtReminder5"
        Me.txtReminder5.NumericOnly = False
        Me.txtReminder5.ReplaceApostrophe = False
        Me.txtReminder5.ReplaceChar = False
        Me.txtReminder5.ReplacePeriod = False
        Me.txtReminder5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder5.SelectAllText = False
        Me.txtReminder5.Size = New System.Drawing.Size(211, 35)
        Me.txtReminder5.TabIndex = 194
        Me.txtReminder5.Tag = "5"
        '
        'cmbReminder4
        '
        Me.cmbReminder4.EditValue = ""
        Me.cmbReminder4.Location = New System.Drawing.Point(416, 231)
        Me.cmbReminder4.Name = "cmbReminder4"
        Me.cmbReminder4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReminder4.Properties.Appearance.Options.UseFont = True
        Me.cmbReminder4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbReminder4.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbReminder4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbReminder4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbReminder4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbReminder4.Size = New System.Drawing.Size(220, 22)
        Me.cmbReminder4.TabIndex = 208
        Me.cmbReminder4.Tag = "4"
        '
        'cmbReminder5
        '
        Me.cmbReminder5.EditValue = ""
        Me.cmbReminder5.Location = New System.Drawing.Point(416, 287)
        Me.cmbReminder5.Name = "cmbReminder5"
        Me.cmbReminder5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReminder5.Properties.Appearance.Options.UseFont = True
        Me.cmbReminder5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbReminder5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbReminder5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbReminder5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbReminder5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbReminder5.Size = New System.Drawing.Size(220, 22)
        Me.cmbReminder5.TabIndex = 207
        Me.cmbReminder5.Tag = "5"
        '
        'tabActivation
        '
        Me.tabActivation.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabActivation.Appearance.Header.Options.UseFont = True
        Me.tabActivation.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabActivation.Appearance.HeaderActive.Options.UseFont = True
        Me.tabActivation.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabActivation.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabActivation.Controls.Add(Me.btnFolderBackUp)
        Me.tabActivation.Controls.Add(Me.btnSavePK2)
        Me.tabActivation.Controls.Add(Me.LabelControl20)
        Me.tabActivation.Controls.Add(Me.LabelControl19)
        Me.tabActivation.Controls.Add(Me.LabelControl18)
        Me.tabActivation.Controls.Add(Me.lblReturn)
        Me.tabActivation.Controls.Add(Me.txtEmail)
        Me.tabActivation.Controls.Add(Me.txtReturn)
        Me.tabActivation.Controls.Add(Me.Label12)
        Me.tabActivation.Controls.Add(Me.optLock1)
        Me.tabActivation.Controls.Add(Me.txtName)
        Me.tabActivation.Controls.Add(Me.Label13)
        Me.tabActivation.Controls.Add(Me.Label11)
        Me.tabActivation.Controls.Add(Me.Label9)
        Me.tabActivation.Controls.Add(Me.Label10)
        Me.tabActivation.Controls.Add(Me.lblDeactivate2)
        Me.tabActivation.Controls.Add(Me.optLock2)
        Me.tabActivation.Controls.Add(Me.lblDeactivate1)
        Me.tabActivation.ImageOptions.Image = CType(resources.GetObject("tabActivation.ImageOptions.Image"), System.Drawing.Image)
        Me.tabActivation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabActivation.Name = "tabActivation"
        Me.tabActivation.Size = New System.Drawing.Size(958, 594)
        Me.tabActivation.Text = "Activation"
        '
        'btnFolderBackUp
        '
        Me.btnFolderBackUp.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFolderBackUp.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnFolderBackUp.Appearance.Options.UseBackColor = True
        Me.btnFolderBackUp.Appearance.Options.UseFont = True
        Me.btnFolderBackUp.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnFolderBackUp.AppearanceDisabled.Options.UseForeColor = True
        Me.btnFolderBackUp.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnFolderBackUp.AppearanceHovered.Options.UseForeColor = True
        Me.btnFolderBackUp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFolderBackUp.ImageOptions.Image = CType(resources.GetObject("btnFolderBackUp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFolderBackUp.Location = New System.Drawing.Point(617, 258)
        Me.btnFolderBackUp.Name = "btnFolderBackUp"
        Me.btnFolderBackUp.Size = New System.Drawing.Size(188, 37)
        Me.btnFolderBackUp.TabIndex = 380
        Me.btnFolderBackUp.TabStop = False
        Me.btnFolderBackUp.Tag = "1"
        Me.btnFolderBackUp.Text = "Back Up Folder"
        '
        'btnSavePK2
        '
        Me.btnSavePK2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePK2.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSavePK2.Appearance.Options.UseBackColor = True
        Me.btnSavePK2.Appearance.Options.UseFont = True
        Me.btnSavePK2.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnSavePK2.AppearanceDisabled.Options.UseForeColor = True
        Me.btnSavePK2.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnSavePK2.AppearanceHovered.Options.UseForeColor = True
        Me.btnSavePK2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSavePK2.ImageOptions.Image = CType(resources.GetObject("btnSavePK2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSavePK2.Location = New System.Drawing.Point(617, 216)
        Me.btnSavePK2.Name = "btnSavePK2"
        Me.btnSavePK2.Size = New System.Drawing.Size(159, 37)
        Me.btnSavePK2.TabIndex = 379
        Me.btnSavePK2.TabStop = False
        Me.btnSavePK2.Tag = "1"
        Me.btnSavePK2.Text = "Save to File"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl20.Location = New System.Drawing.Point(120, 289)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(97, 18)
        Me.LabelControl20.TabIndex = 370
        Me.LabelControl20.Text = "Product Key:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl19.Location = New System.Drawing.Point(166, 240)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(46, 18)
        Me.LabelControl19.TabIndex = 369
        Me.LabelControl19.Text = "Email:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl18.Location = New System.Drawing.Point(166, 204)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(51, 18)
        Me.LabelControl18.TabIndex = 368
        Me.LabelControl18.Text = "Name:"
        '
        'lblReturn
        '
        Me.lblReturn.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblReturn.Appearance.Options.UseFont = True
        Me.lblReturn.Appearance.Options.UseTextOptions = True
        Me.lblReturn.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblReturn.Location = New System.Drawing.Point(104, 422)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(138, 18)
        Me.lblReturn.TabIndex = 367
        Me.lblReturn.Text = "Reason for return:"
        Me.lblReturn.Visible = False
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.Enabled = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(236, 236)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEmail.MaxLength = 55
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = False
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.ReplacePeriod = False
        Me.txtEmail.SelectAllText = False
        Me.txtEmail.Size = New System.Drawing.Size(339, 25)
        Me.txtEmail.TabIndex = 352
        '
        'txtReturn
        '
        Me.txtReturn.CharacterOnly = False
        Me.txtReturn.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtReturn.EnterKey = False
        Me.txtReturn.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.txtReturn.ForeColor = System.Drawing.Color.Black
        Me.txtReturn.Location = New System.Drawing.Point(101, 455)
        Me.txtReturn.Mandatory = False
        Me.txtReturn.MandatoryColor = System.Drawing.Color.Empty
        Me.txtReturn.Multiline = True
        Me.txtReturn.Name = "txtReturn"
        Me.txtReturn.NumericOnly = False
        Me.txtReturn.ReplaceApostrophe = False
        Me.txtReturn.ReplaceChar = False
        Me.txtReturn.ReplacePeriod = False
        Me.txtReturn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReturn.SelectAllText = False
        Me.txtReturn.Size = New System.Drawing.Size(565, 73)
        Me.txtReturn.TabIndex = 366
        Me.txtReturn.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label12.Location = New System.Drawing.Point(33, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(677, 54)
        Me.Label12.TabIndex = 353
        Me.Label12.Text = "To de-activate this program to move the program to a new computer, click Move to N" &
    "ew Computer and then press the Lock button."
        '
        'optLock1
        '
        Me.optLock1.EditValue = True
        Me.optLock1.Location = New System.Drawing.Point(124, 378)
        Me.optLock1.Name = "optLock1"
        Me.optLock1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.optLock1.Properties.Appearance.Options.UseFont = True
        Me.optLock1.Properties.Caption = "Move to New Computer"
        Me.optLock1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLock1.Properties.RadioGroupIndex = 1
        Me.optLock1.Size = New System.Drawing.Size(224, 22)
        Me.optLock1.TabIndex = 362
        Me.optLock1.Tag = "1"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.CharacterOnly = False
        Me.txtName.Enabled = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtName.Location = New System.Drawing.Point(236, 199)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = False
        Me.txtName.ReplaceChar = False
        Me.txtName.ReplacePeriod = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(339, 25)
        Me.txtName.TabIndex = 351
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gainsboro
        Me.Label13.Location = New System.Drawing.Point(78, 359)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(584, 2)
        Me.Label13.TabIndex = 360
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label11.Location = New System.Drawing.Point(33, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(677, 44)
        Me.Label11.TabIndex = 354
        Me.Label11.Text = "If you are within the product guarantee time period and wish to return this softwa" &
    "re for a refund, click Return for Refund and then press the Lock button."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(341, 288)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 17)
        Me.Label9.TabIndex = 365
        Me.Label9.Text = "-"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label10.Location = New System.Drawing.Point(33, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(653, 44)
        Me.Label10.TabIndex = 355
        Me.Label10.Text = "PLEASE NOTE:  Once you have locked the software on this computer, you will not be " &
    "able to reactivate it without re-installing."
        '
        'lblDeactivate2
        '
        Me.lblDeactivate2.BackColor = System.Drawing.Color.White
        Me.lblDeactivate2.CharacterOnly = False
        Me.lblDeactivate2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate2.EnterKey = False
        Me.lblDeactivate2.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate2.Location = New System.Drawing.Point(359, 285)
        Me.lblDeactivate2.Mandatory = False
        Me.lblDeactivate2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate2.Name = "lblDeactivate2"
        Me.lblDeactivate2.NumericOnly = False
        Me.lblDeactivate2.ReplaceApostrophe = False
        Me.lblDeactivate2.ReplaceChar = True
        Me.lblDeactivate2.ReplacePeriod = False
        Me.lblDeactivate2.SelectAllText = False
        Me.lblDeactivate2.Size = New System.Drawing.Size(162, 25)
        Me.lblDeactivate2.TabIndex = 364
        Me.lblDeactivate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'optLock2
        '
        Me.optLock2.Location = New System.Drawing.Point(430, 378)
        Me.optLock2.Name = "optLock2"
        Me.optLock2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.optLock2.Properties.Appearance.Options.UseFont = True
        Me.optLock2.Properties.Caption = "Return for Refund"
        Me.optLock2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLock2.Properties.RadioGroupIndex = 1
        Me.optLock2.Size = New System.Drawing.Size(180, 22)
        Me.optLock2.TabIndex = 361
        Me.optLock2.TabStop = False
        Me.optLock2.Tag = "2"
        '
        'lblDeactivate1
        '
        Me.lblDeactivate1.BackColor = System.Drawing.Color.White
        Me.lblDeactivate1.CharacterOnly = False
        Me.lblDeactivate1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate1.EnterKey = False
        Me.lblDeactivate1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate1.Location = New System.Drawing.Point(236, 285)
        Me.lblDeactivate1.Mandatory = False
        Me.lblDeactivate1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate1.Name = "lblDeactivate1"
        Me.lblDeactivate1.NumericOnly = False
        Me.lblDeactivate1.ReplaceApostrophe = False
        Me.lblDeactivate1.ReplaceChar = True
        Me.lblDeactivate1.ReplacePeriod = False
        Me.lblDeactivate1.SelectAllText = False
        Me.lblDeactivate1.Size = New System.Drawing.Size(97, 25)
        Me.lblDeactivate1.TabIndex = 363
        Me.lblDeactivate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tabUpgrade
        '
        Me.tabUpgrade.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabUpgrade.Appearance.Header.Options.UseFont = True
        Me.tabUpgrade.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabUpgrade.Appearance.HeaderActive.Options.UseFont = True
        Me.tabUpgrade.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabUpgrade.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabUpgrade.Controls.Add(Me.LabelControl22)
        Me.tabUpgrade.Controls.Add(Me.LabelControl7)
        Me.tabUpgrade.Controls.Add(Me.btnUpgrade)
        Me.tabUpgrade.ImageOptions.Image = CType(resources.GetObject("tabUpgrade.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpgrade.Name = "tabUpgrade"
        Me.tabUpgrade.Size = New System.Drawing.Size(958, 594)
        Me.tabUpgrade.Text = "Upgrade Wizard"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl22.Location = New System.Drawing.Point(50, 213)
        Me.LabelControl22.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(641, 18)
        Me.LabelControl22.TabIndex = 184
        Me.LabelControl22.Text = "The PatternMaster Upgrade Wizard ONLY imports data from PatternMaster v6 and v7."
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl7.Location = New System.Drawing.Point(50, 171)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(622, 18)
        Me.LabelControl7.TabIndex = 184
        Me.LabelControl7.Text = "If you do not own PatternMaster v6 or v7, DO NOT run the Upgrade Wizard."
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Appearance.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.btnUpgrade.Appearance.Options.UseFont = True
        Me.btnUpgrade.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnUpgrade.ImageOptions.Image = CType(resources.GetObject("btnUpgrade.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUpgrade.Location = New System.Drawing.Point(50, 53)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(345, 85)
        Me.btnUpgrade.TabIndex = 0
        Me.btnUpgrade.Text = "Launch Upgrade Wizard"
        '
        'treeImage
        '
        Me.treeImage.ImageStream = CType(resources.GetObject("treeImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.treeImage.TransparentColor = System.Drawing.Color.Transparent
        Me.treeImage.Images.SetKeyName(0, "DesktopIcon.png")
        Me.treeImage.Images.SetKeyName(1, "ComputerIcon.png")
        Me.treeImage.Images.SetKeyName(2, "DocumentsIcon.png")
        Me.treeImage.Images.SetKeyName(3, "DiskDriveIcon.png")
        Me.treeImage.Images.SetKeyName(4, "")
        Me.treeImage.Images.SetKeyName(5, "Folder16.png")
        Me.treeImage.Images.SetKeyName(6, "Open_16x16.png")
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDownload, Me.btnLock, Me.btnSave, Me.btnHelp, Me.BarStaticItem1, Me.btnDone, Me.btnAbout})
        Me.barTools.MaxItemId = 26
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDownload, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnLock, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAbout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 11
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
        Me.btnSave.Tag = "btnSave"
        '
        'btnDownload
        '
        Me.btnDownload.Caption = "Download"
        Me.btnDownload.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDownload.Id = 7
        Me.btnDownload.ImageOptions.Image = CType(resources.GetObject("btnDownload.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDownload.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnDownload.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnDownload.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDownload.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDownload.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnDownload.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnDownload.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDownload.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDownload.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Tag = "btnDownload"
        '
        'btnLock
        '
        Me.btnLock.Caption = "Lock"
        Me.btnLock.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnLock.Id = 9
        Me.btnLock.ImageOptions.Image = CType(resources.GetObject("btnLock.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLock.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnLock.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnLock.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLock.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnLock.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnLock.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnLock.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnLock.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLock.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Tag = "btnLock"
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
        Me.btnHelp.Tag = "tbHelp"
        '
        'btnAbout
        '
        Me.btnAbout.Caption = "About"
        Me.btnAbout.Id = 25
        Me.btnAbout.ImageOptions.Image = CType(resources.GetObject("btnAbout.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAbout.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnAbout.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnAbout.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAbout.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnAbout.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnAbout.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnAbout.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnAbout.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnAbout.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnAbout.Name = "btnAbout"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 24
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnDone.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(1001, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 707)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1001, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 658)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1001, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 658)
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "System Tools"
        Me.BarStaticItem1.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.BarStaticItem1.Id = 23
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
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
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(0, 49)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1001, 2)
        Me.lblSepHorz.TabIndex = 189
        '
        'frmSettings
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1001, 707)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSepHorz)
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Tools"
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.optMarks0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMarks1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl39.ResumeLayout(False)
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        CType(Me.chkSquare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOptionalData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTouchMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFitDefaults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTEChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTEChange.ResumeLayout(False)
        Me.fraTEChange.PerformLayout()
        CType(Me.cboHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.cmbSkin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.chkRotate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.chkSuperTips.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUngroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUpdates.ResumeLayout(False)
        Me.tabUpdates.PerformLayout()
        Me.tabAlerts.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.chkMeasurements.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAddNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintPDF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaveFiles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGuideSheet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintMarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReviewSummary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSetFitDefaults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReminders.ResumeLayout(False)
        Me.tabReminders.PerformLayout()
        CType(Me.chkOn4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOn3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOn1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOn5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOn2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReminder1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReminder2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReminder3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReminder4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReminder5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabActivation.ResumeLayout(False)
        Me.tabActivation.PerformLayout()
        CType(Me.optLock1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLock2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUpgrade.ResumeLayout(False)
        Me.tabUpgrade.PerformLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
