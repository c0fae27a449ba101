<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTechSupport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTechSupport))
        Me.btnPaste = New DevExpress.XtraEditors.SimpleButton()
        Me.txtComments = New FocusedTextBox.FocusedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.txtVersion = New FocusedTextBox.FocusedTextBox()
        Me.txtTelephone = New FocusedTextBox.FocusedTextBox()
        Me.txtWindowsVersion = New FocusedTextBox.FocusedTextBox()
        Me.txtErrors = New FocusedTextBox.FocusedTextBox()
        Me.txtLicenseID = New FocusedTextBox.FocusedTextBox()
        Me.txtLastUpdate = New FocusedTextBox.FocusedTextBox()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnLog = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEmail = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnExport = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPaste
        '
        Me.btnPaste.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPaste.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPaste.Appearance.Options.UseBackColor = True
        Me.btnPaste.Appearance.Options.UseFont = True
        Me.btnPaste.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPaste.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPaste.AppearanceHovered.Options.UseFont = True
        Me.btnPaste.AppearanceHovered.Options.UseForeColor = True
        Me.btnPaste.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPaste.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPaste.AppearancePressed.Options.UseFont = True
        Me.btnPaste.AppearancePressed.Options.UseForeColor = True
        Me.btnPaste.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPaste.ImageOptions.Image = CType(resources.GetObject("btnPaste.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPaste.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPaste.Location = New System.Drawing.Point(497, 382)
        Me.btnPaste.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(65, 61)
        Me.btnPaste.TabIndex = 321
        Me.btnPaste.Text = "Paste"
        '
        'txtComments
        '
        Me.txtComments.CharacterOnly = False
        Me.txtComments.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtComments.EnterKey = False
        Me.txtComments.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(51, 532)
        Me.txtComments.Mandatory = False
        Me.txtComments.MandatoryColor = System.Drawing.Color.Empty
        Me.txtComments.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.NumericOnly = False
        Me.txtComments.ReplaceApostrophe = False
        Me.txtComments.ReplaceChar = False
        Me.txtComments.ReplacePeriod = False
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.SelectAllText = False
        Me.txtComments.Size = New System.Drawing.Size(431, 78)
        Me.txtComments.TabIndex = 124
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(49, 507)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Comments:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(122, 313)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(321, 3)
        Me.Label1.TabIndex = 140
        '
        'txtEmail
        '
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(218, 137)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = False
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.ReplacePeriod = False
        Me.txtEmail.SelectAllText = False
        Me.txtEmail.Size = New System.Drawing.Size(299, 27)
        Me.txtEmail.TabIndex = 117
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVersion
        '
        Me.txtVersion.BackColor = System.Drawing.Color.GhostWhite
        Me.txtVersion.CharacterOnly = False
        Me.txtVersion.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtVersion.EnterKey = False
        Me.txtVersion.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVersion.Location = New System.Drawing.Point(218, 199)
        Me.txtVersion.Mandatory = False
        Me.txtVersion.MandatoryColor = System.Drawing.Color.Empty
        Me.txtVersion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.NumericOnly = False
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.ReplaceApostrophe = False
        Me.txtVersion.ReplaceChar = False
        Me.txtVersion.ReplacePeriod = False
        Me.txtVersion.SelectAllText = False
        Me.txtVersion.Size = New System.Drawing.Size(299, 27)
        Me.txtVersion.TabIndex = 120
        Me.txtVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTelephone
        '
        Me.txtTelephone.CharacterOnly = False
        Me.txtTelephone.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTelephone.EnterKey = False
        Me.txtTelephone.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelephone.Location = New System.Drawing.Point(218, 108)
        Me.txtTelephone.Mandatory = False
        Me.txtTelephone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTelephone.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.NumericOnly = False
        Me.txtTelephone.ReplaceApostrophe = False
        Me.txtTelephone.ReplaceChar = False
        Me.txtTelephone.ReplacePeriod = False
        Me.txtTelephone.SelectAllText = False
        Me.txtTelephone.Size = New System.Drawing.Size(299, 27)
        Me.txtTelephone.TabIndex = 116
        Me.txtTelephone.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWindowsVersion
        '
        Me.txtWindowsVersion.BackColor = System.Drawing.Color.GhostWhite
        Me.txtWindowsVersion.CharacterOnly = False
        Me.txtWindowsVersion.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWindowsVersion.EnterKey = False
        Me.txtWindowsVersion.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWindowsVersion.Location = New System.Drawing.Point(218, 257)
        Me.txtWindowsVersion.Mandatory = False
        Me.txtWindowsVersion.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWindowsVersion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtWindowsVersion.Name = "txtWindowsVersion"
        Me.txtWindowsVersion.NumericOnly = False
        Me.txtWindowsVersion.ReadOnly = True
        Me.txtWindowsVersion.ReplaceApostrophe = False
        Me.txtWindowsVersion.ReplaceChar = False
        Me.txtWindowsVersion.ReplacePeriod = False
        Me.txtWindowsVersion.SelectAllText = False
        Me.txtWindowsVersion.Size = New System.Drawing.Size(299, 27)
        Me.txtWindowsVersion.TabIndex = 119
        Me.txtWindowsVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtErrors
        '
        Me.txtErrors.CharacterOnly = False
        Me.txtErrors.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtErrors.EnterKey = False
        Me.txtErrors.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrors.Location = New System.Drawing.Point(49, 363)
        Me.txtErrors.Mandatory = False
        Me.txtErrors.MandatoryColor = System.Drawing.Color.Empty
        Me.txtErrors.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtErrors.Multiline = True
        Me.txtErrors.Name = "txtErrors"
        Me.txtErrors.NumericOnly = False
        Me.txtErrors.ReplaceApostrophe = False
        Me.txtErrors.ReplaceChar = False
        Me.txtErrors.ReplacePeriod = False
        Me.txtErrors.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrors.SelectAllText = False
        Me.txtErrors.Size = New System.Drawing.Size(433, 99)
        Me.txtErrors.TabIndex = 123
        '
        'txtLicenseID
        '
        Me.txtLicenseID.BackColor = System.Drawing.Color.GhostWhite
        Me.txtLicenseID.CharacterOnly = False
        Me.txtLicenseID.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtLicenseID.EnterKey = False
        Me.txtLicenseID.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseID.Location = New System.Drawing.Point(218, 168)
        Me.txtLicenseID.Mandatory = False
        Me.txtLicenseID.MandatoryColor = System.Drawing.Color.Empty
        Me.txtLicenseID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLicenseID.Name = "txtLicenseID"
        Me.txtLicenseID.NumericOnly = False
        Me.txtLicenseID.ReadOnly = True
        Me.txtLicenseID.ReplaceApostrophe = False
        Me.txtLicenseID.ReplaceChar = False
        Me.txtLicenseID.ReplacePeriod = False
        Me.txtLicenseID.SelectAllText = False
        Me.txtLicenseID.Size = New System.Drawing.Size(299, 27)
        Me.txtLicenseID.TabIndex = 118
        Me.txtLicenseID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastUpdate
        '
        Me.txtLastUpdate.BackColor = System.Drawing.Color.GhostWhite
        Me.txtLastUpdate.CharacterOnly = False
        Me.txtLastUpdate.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtLastUpdate.EnterKey = False
        Me.txtLastUpdate.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastUpdate.Location = New System.Drawing.Point(218, 228)
        Me.txtLastUpdate.Mandatory = False
        Me.txtLastUpdate.MandatoryColor = System.Drawing.Color.Empty
        Me.txtLastUpdate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLastUpdate.Name = "txtLastUpdate"
        Me.txtLastUpdate.NumericOnly = False
        Me.txtLastUpdate.ReadOnly = True
        Me.txtLastUpdate.ReplaceApostrophe = False
        Me.txtLastUpdate.ReplaceChar = True
        Me.txtLastUpdate.ReplacePeriod = False
        Me.txtLastUpdate.SelectAllText = False
        Me.txtLastUpdate.Size = New System.Drawing.Size(299, 27)
        Me.txtLastUpdate.TabIndex = 121
        Me.txtLastUpdate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.GhostWhite
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(218, 79)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReadOnly = True
        Me.txtName.ReplaceApostrophe = False
        Me.txtName.ReplaceChar = False
        Me.txtName.ReplacePeriod = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(299, 27)
        Me.txtName.TabIndex = 115
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(46, 230)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 18)
        Me.Label13.TabIndex = 139
        Me.Label13.Text = "Last Update:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(46, 202)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 18)
        Me.Label12.TabIndex = 138
        Me.Label12.Text = "Program:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(46, 261)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(155, 18)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "Windows Version:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(46, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 18)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Email:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(46, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 18)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "Telephone:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(46, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 18)
        Me.Label2.TabIndex = 131
        Me.Label2.Text = "Registered User:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(49, 332)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 18)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "Error Messages:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(46, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 18)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Product Key:"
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnExport, Me.btnEmail, Me.btnDone, Me.btnLog, Me.btnHelp, Me.lblScreen})
        Me.barTools.MaxItemId = 19
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnLog, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnEmail, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Tech Support"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnLog
        '
        Me.btnLog.Caption = "Log"
        Me.btnLog.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnLog.Id = 10
        Me.btnLog.ImageOptions.Image = CType(resources.GetObject("btnLog.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLog.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLog.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Tag = ""
        '
        'btnEmail
        '
        Me.btnEmail.Caption = "Email"
        Me.btnEmail.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnEmail.Id = 8
        Me.btnEmail.ImageOptions.Image = CType(resources.GetObject("btnEmail.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEmail.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnEmail.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 9
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(596, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 658)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(596, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 609)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(596, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 609)
        '
        'btnExport
        '
        Me.btnExport.Caption = "Export"
        Me.btnExport.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnExport.Id = 7
        Me.btnExport.ImageOptions.Image = CType(resources.GetObject("btnExport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ItemAppearance.Normal.Options.UseFont = True
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Tag = ""
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'frmTechSupport
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 658)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPaste)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.txtWindowsVersion)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtErrors)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLicenseID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtLastUpdate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmTechSupport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Technical Support Report"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtComments As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtVersion As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTelephone As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtWindowsVersion As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtErrors As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtLicenseID As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtLastUpdate As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnLog As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEmail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
End Class
