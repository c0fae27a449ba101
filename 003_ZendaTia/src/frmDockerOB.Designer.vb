Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDockerOB))
        Me.fraCH = New DevExpress.XtraEditors.GroupControl()
        Me.btnCHApply = New DevExpress.XtraEditors.SimpleButton()
        Me.cboCHColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.chbtnCHWidth0 = New DevExpress.XtraEditors.CheckButton()
        Me.cboCHStyle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.chbtnCHWidth1 = New DevExpress.XtraEditors.CheckButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.chbtnCHWidth2 = New DevExpress.XtraEditors.CheckButton()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.chkCHWidth = New DevExpress.XtraEditors.CheckEdit()
        Me.chbtnCHWidth3 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnCHWidth4 = New DevExpress.XtraEditors.CheckButton()
        Me.chkCHStyle = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCHColor = New DevExpress.XtraEditors.CheckEdit()
        Me.fraSF = New DevExpress.XtraEditors.GroupControl()
        Me.cmdSFReset = New DevExpress.XtraEditors.SimpleButton()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmdSFApply = New DevExpress.XtraEditors.SimpleButton()
        Me._Label3_3 = New System.Windows.Forms.Label()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.cboSFStyle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chbtnSFWidth0 = New DevExpress.XtraEditors.CheckButton()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cboSFObject = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.chbtnSFWidth1 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnSFWidth2 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnSFWidth4 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnSFWidth3 = New DevExpress.XtraEditors.CheckButton()
        Me.fraPS = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtYPOffset = New FocusedTextBox.FocusedTextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboPSColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmdYPApply = New DevExpress.XtraEditors.SimpleButton()
        Me.txtYP1 = New FocusedTextBox.FocusedTextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.optYPScale2 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtYP0 = New FocusedTextBox.FocusedTextBox()
        Me.txtYPCopies = New FocusedTextBox.FocusedTextBox()
        Me.optYPScale1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYPDirection0 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtYPDiam = New FocusedTextBox.FocusedTextBox()
        Me.cmdYPScale = New DevExpress.XtraEditors.SimpleButton()
        Me.optYPDirection1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cmdYPRotate = New DevExpress.XtraEditors.SimpleButton()
        Me.chkYP = New DevExpress.XtraEditors.CheckEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmdYPFlip1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPUp0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cboYP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmdYPFlip0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me._Label16_4 = New System.Windows.Forms.Label()
        Me.cmdYPAlign = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPDown0 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me._Label16_3 = New System.Windows.Forms.Label()
        Me.cmdYPTilt1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPUp1 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtYPLength = New FocusedTextBox.FocusedTextBox()
        Me._Label16_2 = New System.Windows.Forms.Label()
        Me.cmdYPTilt0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPDown1 = New DevExpress.XtraEditors.SimpleButton()
        Me._Label16_5 = New System.Windows.Forms.Label()
        Me.fraOP = New DevExpress.XtraEditors.GroupControl()
        Me.btnOPReset = New DevExpress.XtraEditors.SimpleButton()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.btnOPApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnWidth0 = New DevExpress.XtraEditors.CheckButton()
        Me.chkOPDefaults = New DevExpress.XtraEditors.CheckEdit()
        Me.cboStyle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnWidth1 = New DevExpress.XtraEditors.CheckButton()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.btnWidth2 = New DevExpress.XtraEditors.CheckButton()
        Me.cboColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.btnWidth3 = New DevExpress.XtraEditors.CheckButton()
        Me.btnWidth4 = New DevExpress.XtraEditors.CheckButton()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.lstSymbolFiles = New System.Windows.Forms.ListBox()
        Me.fraSE = New DevExpress.XtraEditors.GroupControl()
        Me.cmdSEApply = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSE3 = New DevExpress.XtraEditors.CheckButton()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.cmdSE0 = New DevExpress.XtraEditors.CheckButton()
        Me.cmdSE2 = New DevExpress.XtraEditors.CheckButton()
        Me.cmdSE1 = New DevExpress.XtraEditors.CheckButton()
        Me.fraBF = New DevExpress.XtraEditors.GroupControl()
        Me.btnBFReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBFApply = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.chkBF0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF5 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF1 = New DevExpress.XtraEditors.CheckEdit()
        Me.fraStyleTool = New DevExpress.XtraEditors.GroupControl()
        Me.cboSTStyles = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtSTName = New FocusedTextBox.FocusedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSTDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSTApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSTWidth0 = New DevExpress.XtraEditors.CheckButton()
        Me.cboStyleLineType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSTWidth1 = New DevExpress.XtraEditors.CheckButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSTWidth2 = New DevExpress.XtraEditors.CheckButton()
        Me.cboStyleColor = New DevExpress.XtraEditors.ColorEdit()
        Me.btnSTWidth3 = New DevExpress.XtraEditors.CheckButton()
        Me.btnSTWidth4 = New DevExpress.XtraEditors.CheckButton()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.fraCH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCH.SuspendLayout()
        CType(Me.cboCHColorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCHStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCHWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCHStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCHColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSF.SuspendLayout()
        CType(Me.cboSFStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSFObject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPS.SuspendLayout()
        CType(Me.cboPSColorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPScale2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPScale1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPDirection0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPDirection1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkYP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboYP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOP.SuspendLayout()
        CType(Me.chkOPDefaults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSE.SuspendLayout()
        CType(Me.fraBF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBF.SuspendLayout()
        CType(Me.chkBF0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBF5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBF4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBF3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBF2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBF1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraStyleTool, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraStyleTool.SuspendLayout()
        CType(Me.cboSTStyles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStyleLineType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStyleColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraCH
        '
        Me.fraCH.Appearance.BackColor = System.Drawing.Color.White
        Me.fraCH.Appearance.Options.UseBackColor = True
        Me.fraCH.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraCH.AppearanceCaption.Options.UseFont = True
        Me.fraCH.Controls.Add(Me.btnCHApply)
        Me.fraCH.Controls.Add(Me.cboCHColorEdit)
        Me.fraCH.Controls.Add(Me.chbtnCHWidth0)
        Me.fraCH.Controls.Add(Me.cboCHStyle)
        Me.fraCH.Controls.Add(Me.Label54)
        Me.fraCH.Controls.Add(Me.chbtnCHWidth1)
        Me.fraCH.Controls.Add(Me.Label61)
        Me.fraCH.Controls.Add(Me.chbtnCHWidth2)
        Me.fraCH.Controls.Add(Me.Label52)
        Me.fraCH.Controls.Add(Me.LabelControl34)
        Me.fraCH.Controls.Add(Me.chkCHWidth)
        Me.fraCH.Controls.Add(Me.chbtnCHWidth3)
        Me.fraCH.Controls.Add(Me.chbtnCHWidth4)
        Me.fraCH.Controls.Add(Me.chkCHStyle)
        Me.fraCH.Controls.Add(Me.chkCHColor)
        Me.fraCH.Location = New System.Drawing.Point(747, 14)
        Me.fraCH.Name = "fraCH"
        Me.fraCH.Size = New System.Drawing.Size(367, 345)
        Me.fraCH.TabIndex = 175
        Me.fraCH.Text = "Change Object Properties"
        Me.fraCH.Visible = False
        '
        'btnCHApply
        '
        Me.btnCHApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCHApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCHApply.Appearance.Options.UseBackColor = True
        Me.btnCHApply.Appearance.Options.UseFont = True
        Me.btnCHApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCHApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCHApply.AppearanceHovered.Options.UseFont = True
        Me.btnCHApply.AppearanceHovered.Options.UseForeColor = True
        Me.btnCHApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCHApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCHApply.AppearancePressed.Options.UseFont = True
        Me.btnCHApply.AppearancePressed.Options.UseForeColor = True
        Me.btnCHApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnCHApply.ImageOptions.Image = CType(resources.GetObject("btnCHApply.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCHApply.Location = New System.Drawing.Point(137, 287)
        Me.btnCHApply.Name = "btnCHApply"
        Me.btnCHApply.Size = New System.Drawing.Size(100, 40)
        Me.btnCHApply.TabIndex = 397
        Me.btnCHApply.Text = "Apply"
        '
        'cboCHColorEdit
        '
        Me.cboCHColorEdit.EditValue = System.Drawing.Color.Empty
        Me.cboCHColorEdit.Enabled = False
        Me.cboCHColorEdit.Location = New System.Drawing.Point(18, 77)
        Me.cboCHColorEdit.Name = "cboCHColorEdit"
        Me.cboCHColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCHColorEdit.Properties.Appearance.Options.UseFont = True
        Me.cboCHColorEdit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboCHColorEdit.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCHColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCHColorEdit.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboCHColorEdit.Properties.ShowSystemColors = False
        Me.cboCHColorEdit.Size = New System.Drawing.Size(186, 22)
        Me.cboCHColorEdit.TabIndex = 291
        '
        'chbtnCHWidth0
        '
        Me.chbtnCHWidth0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth0.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth0.Appearance.Options.UseFont = True
        Me.chbtnCHWidth0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnCHWidth0.Enabled = False
        Me.chbtnCHWidth0.GroupIndex = 6
        Me.chbtnCHWidth0.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth0.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth0.Location = New System.Drawing.Point(23, 216)
        Me.chbtnCHWidth0.Name = "chbtnCHWidth0"
        Me.chbtnCHWidth0.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth0.TabIndex = 116
        Me.chbtnCHWidth0.TabStop = False
        Me.chbtnCHWidth0.Tag = "0"
        '
        'cboCHStyle
        '
        Me.cboCHStyle.Enabled = False
        Me.cboCHStyle.Location = New System.Drawing.Point(18, 148)
        Me.cboCHStyle.Name = "cboCHStyle"
        Me.cboCHStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboCHStyle.Properties.Appearance.Options.UseFont = True
        Me.cboCHStyle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboCHStyle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCHStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCHStyle.Properties.DropDownRows = 15
        Me.cboCHStyle.Size = New System.Drawing.Size(187, 22)
        Me.cboCHStyle.TabIndex = 310
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(18, 187)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(100, 16)
        Me.Label54.TabIndex = 271
        Me.Label54.Text = "Object Width:"
        '
        'chbtnCHWidth1
        '
        Me.chbtnCHWidth1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth1.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth1.Appearance.Options.UseFont = True
        Me.chbtnCHWidth1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnCHWidth1.Enabled = False
        Me.chbtnCHWidth1.GroupIndex = 6
        Me.chbtnCHWidth1.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth1.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth1.Location = New System.Drawing.Point(62, 216)
        Me.chbtnCHWidth1.Name = "chbtnCHWidth1"
        Me.chbtnCHWidth1.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth1.TabIndex = 117
        Me.chbtnCHWidth1.TabStop = False
        Me.chbtnCHWidth1.Tag = "1"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(18, 118)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(96, 16)
        Me.Label61.TabIndex = 270
        Me.Label61.Text = "Object Style:"
        '
        'chbtnCHWidth2
        '
        Me.chbtnCHWidth2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth2.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth2.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth2.Appearance.Options.UseFont = True
        Me.chbtnCHWidth2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnCHWidth2.Enabled = False
        Me.chbtnCHWidth2.GroupIndex = 6
        Me.chbtnCHWidth2.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth2.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth2.Location = New System.Drawing.Point(100, 216)
        Me.chbtnCHWidth2.Name = "chbtnCHWidth2"
        Me.chbtnCHWidth2.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth2.TabIndex = 118
        Me.chbtnCHWidth2.TabStop = False
        Me.chbtnCHWidth2.Tag = "2"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(18, 44)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(95, 16)
        Me.Label52.TabIndex = 289
        Me.Label52.Text = "Object Color:"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl34.Appearance.Options.UseBackColor = True
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl34.Location = New System.Drawing.Point(39, 268)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(275, 2)
        Me.LabelControl34.TabIndex = 269
        '
        'chkCHWidth
        '
        Me.chkCHWidth.Location = New System.Drawing.Point(223, 215)
        Me.chkCHWidth.Name = "chkCHWidth"
        Me.chkCHWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHWidth.Properties.Appearance.Options.UseFont = True
        Me.chkCHWidth.Properties.Caption = "Change Width"
        Me.chkCHWidth.Size = New System.Drawing.Size(129, 20)
        Me.chkCHWidth.TabIndex = 284
        '
        'chbtnCHWidth3
        '
        Me.chbtnCHWidth3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth3.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth3.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth3.Appearance.Options.UseFont = True
        Me.chbtnCHWidth3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnCHWidth3.Enabled = False
        Me.chbtnCHWidth3.GroupIndex = 6
        Me.chbtnCHWidth3.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth3.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth3.Location = New System.Drawing.Point(139, 216)
        Me.chbtnCHWidth3.Name = "chbtnCHWidth3"
        Me.chbtnCHWidth3.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth3.TabIndex = 119
        Me.chbtnCHWidth3.TabStop = False
        Me.chbtnCHWidth3.Tag = "3"
        '
        'chbtnCHWidth4
        '
        Me.chbtnCHWidth4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth4.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth4.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth4.Appearance.Options.UseFont = True
        Me.chbtnCHWidth4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnCHWidth4.Enabled = False
        Me.chbtnCHWidth4.GroupIndex = 6
        Me.chbtnCHWidth4.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth4.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth4.Location = New System.Drawing.Point(177, 216)
        Me.chbtnCHWidth4.Name = "chbtnCHWidth4"
        Me.chbtnCHWidth4.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth4.TabIndex = 120
        Me.chbtnCHWidth4.TabStop = False
        Me.chbtnCHWidth4.Tag = "4"
        '
        'chkCHStyle
        '
        Me.chkCHStyle.Location = New System.Drawing.Point(223, 147)
        Me.chkCHStyle.Name = "chkCHStyle"
        Me.chkCHStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHStyle.Properties.Appearance.Options.UseFont = True
        Me.chkCHStyle.Properties.Caption = "Change Style"
        Me.chkCHStyle.Size = New System.Drawing.Size(129, 20)
        Me.chkCHStyle.TabIndex = 283
        '
        'chkCHColor
        '
        Me.chkCHColor.Location = New System.Drawing.Point(223, 78)
        Me.chkCHColor.Name = "chkCHColor"
        Me.chkCHColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHColor.Properties.Appearance.Options.UseFont = True
        Me.chkCHColor.Properties.Caption = "Change Color"
        Me.chkCHColor.Size = New System.Drawing.Size(129, 20)
        Me.chkCHColor.TabIndex = 282
        '
        'fraSF
        '
        Me.fraSF.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSF.Appearance.Options.UseBackColor = True
        Me.fraSF.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraSF.AppearanceCaption.Options.UseFont = True
        Me.fraSF.Controls.Add(Me.cmdSFReset)
        Me.fraSF.Controls.Add(Me.Label65)
        Me.fraSF.Controls.Add(Me.cmdSFApply)
        Me.fraSF.Controls.Add(Me._Label3_3)
        Me.fraSF.Controls.Add(Me.LabelControl22)
        Me.fraSF.Controls.Add(Me.cboSFStyle)
        Me.fraSF.Controls.Add(Me.chbtnSFWidth0)
        Me.fraSF.Controls.Add(Me.Label63)
        Me.fraSF.Controls.Add(Me.cboSFObject)
        Me.fraSF.Controls.Add(Me.chbtnSFWidth1)
        Me.fraSF.Controls.Add(Me.chbtnSFWidth2)
        Me.fraSF.Controls.Add(Me.chbtnSFWidth4)
        Me.fraSF.Controls.Add(Me.chbtnSFWidth3)
        Me.fraSF.Location = New System.Drawing.Point(244, 448)
        Me.fraSF.Name = "fraSF"
        Me.fraSF.Size = New System.Drawing.Size(233, 323)
        Me.fraSF.TabIndex = 230
        Me.fraSF.Text = "Selection Filter"
        Me.fraSF.Visible = False
        '
        'cmdSFReset
        '
        Me.cmdSFReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSFReset.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSFReset.Appearance.Options.UseBackColor = True
        Me.cmdSFReset.Appearance.Options.UseFont = True
        Me.cmdSFReset.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFReset.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFReset.AppearanceHovered.Options.UseFont = True
        Me.cmdSFReset.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSFReset.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFReset.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFReset.AppearancePressed.Options.UseFont = True
        Me.cmdSFReset.AppearancePressed.Options.UseForeColor = True
        Me.cmdSFReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdSFReset.ImageOptions.Image = CType(resources.GetObject("cmdSFReset.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSFReset.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cmdSFReset.Location = New System.Drawing.Point(120, 263)
        Me.cmdSFReset.Name = "cmdSFReset"
        Me.cmdSFReset.Size = New System.Drawing.Size(100, 40)
        Me.cmdSFReset.TabIndex = 397
        Me.cmdSFReset.Text = "Reset"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(15, 105)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(96, 16)
        Me.Label65.TabIndex = 244
        Me.Label65.Text = "Object Style:"
        '
        'cmdSFApply
        '
        Me.cmdSFApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSFApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSFApply.Appearance.Options.UseBackColor = True
        Me.cmdSFApply.Appearance.Options.UseFont = True
        Me.cmdSFApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFApply.AppearanceHovered.Options.UseFont = True
        Me.cmdSFApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSFApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFApply.AppearancePressed.Options.UseFont = True
        Me.cmdSFApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdSFApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdSFApply.ImageOptions.Image = CType(resources.GetObject("cmdSFApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSFApply.Location = New System.Drawing.Point(14, 263)
        Me.cmdSFApply.Name = "cmdSFApply"
        Me.cmdSFApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdSFApply.TabIndex = 396
        Me.cmdSFApply.Text = "Apply"
        '
        '_Label3_3
        '
        Me._Label3_3.AutoSize = True
        Me._Label3_3.BackColor = System.Drawing.Color.Transparent
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label3_3.Location = New System.Drawing.Point(14, 170)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(100, 16)
        Me._Label3_3.TabIndex = 245
        Me._Label3_3.Text = "Object Width:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl22.Appearance.Options.UseBackColor = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.Location = New System.Drawing.Point(32, 244)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl22.TabIndex = 110
        '
        'cboSFStyle
        '
        Me.cboSFStyle.Location = New System.Drawing.Point(17, 133)
        Me.cboSFStyle.Name = "cboSFStyle"
        Me.cboSFStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSFStyle.Properties.Appearance.Options.UseFont = True
        Me.cboSFStyle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSFStyle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSFStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSFStyle.Properties.DropDownRows = 15
        Me.cboSFStyle.Size = New System.Drawing.Size(185, 22)
        Me.cboSFStyle.TabIndex = 310
        '
        'chbtnSFWidth0
        '
        Me.chbtnSFWidth0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth0.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnSFWidth0.GroupIndex = 5
        Me.chbtnSFWidth0.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth0.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth0.Location = New System.Drawing.Point(23, 199)
        Me.chbtnSFWidth0.Name = "chbtnSFWidth0"
        Me.chbtnSFWidth0.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth0.TabIndex = 254
        Me.chbtnSFWidth0.TabStop = False
        Me.chbtnSFWidth0.Tag = "0"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(16, 41)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(57, 16)
        Me.Label63.TabIndex = 242
        Me.Label63.Text = "Object:"
        '
        'cboSFObject
        '
        Me.cboSFObject.Location = New System.Drawing.Point(16, 65)
        Me.cboSFObject.Name = "cboSFObject"
        Me.cboSFObject.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSFObject.Properties.Appearance.Options.UseFont = True
        Me.cboSFObject.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSFObject.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSFObject.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSFObject.Properties.DropDownRows = 15
        Me.cboSFObject.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("All Objects", 8, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Line", 0, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Arc", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Circle", 2, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Curve", 4, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Point", 5, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Symbol", 6, 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Text", 7, 7)})
        Me.cboSFObject.Size = New System.Drawing.Size(185, 22)
        Me.cboSFObject.TabIndex = 265
        '
        'chbtnSFWidth1
        '
        Me.chbtnSFWidth1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth1.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnSFWidth1.GroupIndex = 5
        Me.chbtnSFWidth1.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth1.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth1.Location = New System.Drawing.Point(61, 199)
        Me.chbtnSFWidth1.Name = "chbtnSFWidth1"
        Me.chbtnSFWidth1.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth1.TabIndex = 255
        Me.chbtnSFWidth1.TabStop = False
        Me.chbtnSFWidth1.Tag = "1"
        '
        'chbtnSFWidth2
        '
        Me.chbtnSFWidth2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth2.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnSFWidth2.GroupIndex = 5
        Me.chbtnSFWidth2.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth2.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth2.Location = New System.Drawing.Point(99, 199)
        Me.chbtnSFWidth2.Name = "chbtnSFWidth2"
        Me.chbtnSFWidth2.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth2.TabIndex = 256
        Me.chbtnSFWidth2.TabStop = False
        Me.chbtnSFWidth2.Tag = "2"
        '
        'chbtnSFWidth4
        '
        Me.chbtnSFWidth4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth4.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnSFWidth4.GroupIndex = 5
        Me.chbtnSFWidth4.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth4.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth4.Location = New System.Drawing.Point(175, 199)
        Me.chbtnSFWidth4.Name = "chbtnSFWidth4"
        Me.chbtnSFWidth4.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth4.TabIndex = 258
        Me.chbtnSFWidth4.TabStop = False
        Me.chbtnSFWidth4.Tag = "4"
        '
        'chbtnSFWidth3
        '
        Me.chbtnSFWidth3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth3.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chbtnSFWidth3.GroupIndex = 5
        Me.chbtnSFWidth3.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth3.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth3.Location = New System.Drawing.Point(137, 199)
        Me.chbtnSFWidth3.Name = "chbtnSFWidth3"
        Me.chbtnSFWidth3.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth3.TabIndex = 257
        Me.chbtnSFWidth3.TabStop = False
        Me.chbtnSFWidth3.Tag = "3"
        '
        'fraPS
        '
        Me.fraPS.Appearance.BackColor = System.Drawing.Color.White
        Me.fraPS.Appearance.Options.UseBackColor = True
        Me.fraPS.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPS.AppearanceCaption.Options.UseFont = True
        Me.fraPS.Controls.Add(Me.LabelControl26)
        Me.fraPS.Controls.Add(Me.txtYPOffset)
        Me.fraPS.Controls.Add(Me.Label38)
        Me.fraPS.Controls.Add(Me.cboPSColorEdit)
        Me.fraPS.Controls.Add(Me.Label37)
        Me.fraPS.Controls.Add(Me.Label39)
        Me.fraPS.Controls.Add(Me.cmdYPApply)
        Me.fraPS.Controls.Add(Me.txtYP1)
        Me.fraPS.Controls.Add(Me.Label40)
        Me.fraPS.Controls.Add(Me.optYPScale2)
        Me.fraPS.Controls.Add(Me.txtYP0)
        Me.fraPS.Controls.Add(Me.txtYPCopies)
        Me.fraPS.Controls.Add(Me.optYPScale1)
        Me.fraPS.Controls.Add(Me.optYPDirection0)
        Me.fraPS.Controls.Add(Me.txtYPDiam)
        Me.fraPS.Controls.Add(Me.cmdYPScale)
        Me.fraPS.Controls.Add(Me.optYPDirection1)
        Me.fraPS.Controls.Add(Me.Label67)
        Me.fraPS.Controls.Add(Me.cmdYPRotate)
        Me.fraPS.Controls.Add(Me.chkYP)
        Me.fraPS.Controls.Add(Me.Label35)
        Me.fraPS.Controls.Add(Me.cmdYPFlip1)
        Me.fraPS.Controls.Add(Me.cmdYPUp0)
        Me.fraPS.Controls.Add(Me.cboYP)
        Me.fraPS.Controls.Add(Me.Label36)
        Me.fraPS.Controls.Add(Me.cmdYPFlip0)
        Me.fraPS.Controls.Add(Me.cmdYPDelete)
        Me.fraPS.Controls.Add(Me.LabelControl20)
        Me.fraPS.Controls.Add(Me._Label16_4)
        Me.fraPS.Controls.Add(Me.cmdYPAlign)
        Me.fraPS.Controls.Add(Me.cmdYPDown0)
        Me.fraPS.Controls.Add(Me.LabelControl21)
        Me.fraPS.Controls.Add(Me._Label16_3)
        Me.fraPS.Controls.Add(Me.cmdYPTilt1)
        Me.fraPS.Controls.Add(Me.cmdYPUp1)
        Me.fraPS.Controls.Add(Me.txtYPLength)
        Me.fraPS.Controls.Add(Me._Label16_2)
        Me.fraPS.Controls.Add(Me.cmdYPTilt0)
        Me.fraPS.Controls.Add(Me.cmdYPDown1)
        Me.fraPS.Controls.Add(Me._Label16_5)
        Me.fraPS.Location = New System.Drawing.Point(7, 15)
        Me.fraPS.Name = "fraPS"
        Me.fraPS.Size = New System.Drawing.Size(463, 417)
        Me.fraPS.TabIndex = 239
        Me.fraPS.Text = "Place Symbols"
        Me.fraPS.Visible = False
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl26.Appearance.Options.UseBackColor = True
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.Location = New System.Drawing.Point(29, 332)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(193, 2)
        Me.LabelControl26.TabIndex = 402
        '
        'txtYPOffset
        '
        Me.txtYPOffset.CharacterOnly = False
        Me.txtYPOffset.Enabled = False
        Me.txtYPOffset.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPOffset.EnterKey = False
        Me.txtYPOffset.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPOffset.Location = New System.Drawing.Point(139, 173)
        Me.txtYPOffset.Mandatory = False
        Me.txtYPOffset.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPOffset.Name = "txtYPOffset"
        Me.txtYPOffset.NumericOnly = True
        Me.txtYPOffset.ReplaceApostrophe = False
        Me.txtYPOffset.ReplaceChar = False
        Me.txtYPOffset.ReplacePeriod = False
        Me.txtYPOffset.SelectAllText = True
        Me.txtYPOffset.Size = New System.Drawing.Size(61, 23)
        Me.txtYPOffset.TabIndex = 255
        Me.txtYPOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(324, 222)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 16)
        Me.Label38.TabIndex = 264
        Me.Label38.Text = "%"
        '
        'cboPSColorEdit
        '
        Me.cboPSColorEdit.EditValue = System.Drawing.Color.Empty
        Me.cboPSColorEdit.Location = New System.Drawing.Point(38, 229)
        Me.cboPSColorEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPSColorEdit.Name = "cboPSColorEdit"
        Me.cboPSColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPSColorEdit.Properties.Appearance.Options.UseFont = True
        Me.cboPSColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPSColorEdit.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboPSColorEdit.Properties.ShowCustomColors = False
        Me.cboPSColorEdit.Properties.ShowSystemColors = False
        Me.cboPSColorEdit.Size = New System.Drawing.Size(160, 22)
        Me.cboPSColorEdit.TabIndex = 401
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(324, 161)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 16)
        Me.Label37.TabIndex = 265
        Me.Label37.Text = "%"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(259, 131)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 16)
        Me.Label39.TabIndex = 262
        Me.Label39.Text = "Horizontal"
        '
        'cmdYPApply
        '
        Me.cmdYPApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPApply.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPApply.Appearance.Options.UseBackColor = True
        Me.cmdYPApply.Appearance.Options.UseFont = True
        Me.cmdYPApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPApply.AppearanceHovered.Options.UseFont = True
        Me.cmdYPApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdYPApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPApply.AppearancePressed.Options.UseFont = True
        Me.cmdYPApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdYPApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPApply.ImageOptions.Image = CType(resources.GetObject("cmdYPApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cmdYPApply.Location = New System.Drawing.Point(32, 340)
        Me.cmdYPApply.Name = "cmdYPApply"
        Me.cmdYPApply.Size = New System.Drawing.Size(85, 42)
        Me.cmdYPApply.TabIndex = 396
        Me.cmdYPApply.Text = "Place"
        '
        'txtYP1
        '
        Me.txtYP1.CharacterOnly = False
        Me.txtYP1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYP1.EnterKey = False
        Me.txtYP1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYP1.Location = New System.Drawing.Point(289, 220)
        Me.txtYP1.Mandatory = False
        Me.txtYP1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYP1.Name = "txtYP1"
        Me.txtYP1.NumericOnly = True
        Me.txtYP1.ReplaceApostrophe = False
        Me.txtYP1.ReplaceChar = False
        Me.txtYP1.ReplacePeriod = False
        Me.txtYP1.SelectAllText = False
        Me.txtYP1.Size = New System.Drawing.Size(32, 23)
        Me.txtYP1.TabIndex = 266
        Me.txtYP1.Text = "0"
        Me.txtYP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(260, 192)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(56, 16)
        Me.Label40.TabIndex = 263
        Me.Label40.Text = "Vertical"
        '
        'optYPScale2
        '
        Me.optYPScale2.Location = New System.Drawing.Point(357, 48)
        Me.optYPScale2.Name = "optYPScale2"
        Me.optYPScale2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPScale2.Properties.Appearance.Options.UseFont = True
        Me.optYPScale2.Properties.Caption = "Grow"
        Me.optYPScale2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPScale2.Properties.RadioGroupIndex = 1
        Me.optYPScale2.Size = New System.Drawing.Size(66, 20)
        Me.optYPScale2.TabIndex = 284
        Me.optYPScale2.TabStop = False
        Me.optYPScale2.Tag = "2"
        '
        'txtYP0
        '
        Me.txtYP0.CharacterOnly = False
        Me.txtYP0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYP0.EnterKey = False
        Me.txtYP0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYP0.Location = New System.Drawing.Point(287, 157)
        Me.txtYP0.Mandatory = False
        Me.txtYP0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYP0.Name = "txtYP0"
        Me.txtYP0.NumericOnly = True
        Me.txtYP0.ReplaceApostrophe = False
        Me.txtYP0.ReplaceChar = False
        Me.txtYP0.ReplacePeriod = False
        Me.txtYP0.SelectAllText = False
        Me.txtYP0.Size = New System.Drawing.Size(32, 23)
        Me.txtYP0.TabIndex = 267
        Me.txtYP0.Text = "0"
        Me.txtYP0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYPCopies
        '
        Me.txtYPCopies.CharacterOnly = False
        Me.txtYPCopies.Enabled = False
        Me.txtYPCopies.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPCopies.EnterKey = False
        Me.txtYPCopies.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPCopies.Location = New System.Drawing.Point(139, 147)
        Me.txtYPCopies.Mandatory = False
        Me.txtYPCopies.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPCopies.Name = "txtYPCopies"
        Me.txtYPCopies.NumericOnly = True
        Me.txtYPCopies.ReplaceApostrophe = False
        Me.txtYPCopies.ReplaceChar = False
        Me.txtYPCopies.ReplacePeriod = False
        Me.txtYPCopies.SelectAllText = True
        Me.txtYPCopies.Size = New System.Drawing.Size(61, 23)
        Me.txtYPCopies.TabIndex = 254
        Me.txtYPCopies.Text = "1"
        Me.txtYPCopies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optYPScale1
        '
        Me.optYPScale1.Location = New System.Drawing.Point(261, 48)
        Me.optYPScale1.Name = "optYPScale1"
        Me.optYPScale1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPScale1.Properties.Appearance.Options.UseFont = True
        Me.optYPScale1.Properties.Caption = "Shrink"
        Me.optYPScale1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPScale1.Properties.RadioGroupIndex = 1
        Me.optYPScale1.Size = New System.Drawing.Size(76, 20)
        Me.optYPScale1.TabIndex = 283
        Me.optYPScale1.TabStop = False
        Me.optYPScale1.Tag = "1"
        '
        'optYPDirection0
        '
        Me.optYPDirection0.Location = New System.Drawing.Point(22, 299)
        Me.optYPDirection0.Name = "optYPDirection0"
        Me.optYPDirection0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPDirection0.Properties.Appearance.Options.UseFont = True
        Me.optYPDirection0.Properties.Caption = "Vertical"
        Me.optYPDirection0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPDirection0.Properties.RadioGroupIndex = 2
        Me.optYPDirection0.Size = New System.Drawing.Size(83, 20)
        Me.optYPDirection0.TabIndex = 269
        Me.optYPDirection0.TabStop = False
        Me.optYPDirection0.Tag = "0"
        '
        'txtYPDiam
        '
        Me.txtYPDiam.CharacterOnly = False
        Me.txtYPDiam.Enabled = False
        Me.txtYPDiam.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPDiam.EnterKey = False
        Me.txtYPDiam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPDiam.Location = New System.Drawing.Point(139, 121)
        Me.txtYPDiam.Mandatory = False
        Me.txtYPDiam.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPDiam.Name = "txtYPDiam"
        Me.txtYPDiam.NumericOnly = True
        Me.txtYPDiam.ReplaceApostrophe = False
        Me.txtYPDiam.ReplaceChar = False
        Me.txtYPDiam.ReplacePeriod = False
        Me.txtYPDiam.SelectAllText = True
        Me.txtYPDiam.Size = New System.Drawing.Size(61, 23)
        Me.txtYPDiam.TabIndex = 253
        Me.txtYPDiam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdYPScale
        '
        Me.cmdYPScale.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPScale.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPScale.Appearance.Options.UseBackColor = True
        Me.cmdYPScale.Appearance.Options.UseFont = True
        Me.cmdYPScale.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPScale.ImageOptions.Image = CType(resources.GetObject("cmdYPScale.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPScale.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPScale.Location = New System.Drawing.Point(392, 77)
        Me.cmdYPScale.Name = "cmdYPScale"
        Me.cmdYPScale.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPScale.TabIndex = 282
        Me.cmdYPScale.ToolTip = "Scale Symbol"
        '
        'optYPDirection1
        '
        Me.optYPDirection1.Location = New System.Drawing.Point(116, 299)
        Me.optYPDirection1.Name = "optYPDirection1"
        Me.optYPDirection1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPDirection1.Properties.Appearance.Options.UseFont = True
        Me.optYPDirection1.Properties.Caption = "Horizontal"
        Me.optYPDirection1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPDirection1.Properties.RadioGroupIndex = 2
        Me.optYPDirection1.Size = New System.Drawing.Size(102, 20)
        Me.optYPDirection1.TabIndex = 270
        Me.optYPDirection1.TabStop = False
        Me.optYPDirection1.Tag = "1"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.White
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(16, 204)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(46, 16)
        Me.Label67.TabIndex = 261
        Me.Label67.Text = "Color:"
        '
        'cmdYPRotate
        '
        Me.cmdYPRotate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPRotate.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPRotate.Appearance.Options.UseBackColor = True
        Me.cmdYPRotate.Appearance.Options.UseFont = True
        Me.cmdYPRotate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPRotate.ImageOptions.Image = CType(resources.GetObject("cmdYPRotate.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPRotate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPRotate.Location = New System.Drawing.Point(381, 340)
        Me.cmdYPRotate.Name = "cmdYPRotate"
        Me.cmdYPRotate.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPRotate.TabIndex = 281
        Me.cmdYPRotate.ToolTip = "Rotate"
        '
        'chkYP
        '
        Me.chkYP.Location = New System.Drawing.Point(276, 84)
        Me.chkYP.Name = "chkYP"
        Me.chkYP.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYP.Properties.Appearance.Options.UseFont = True
        Me.chkYP.Properties.Caption = "Proportional"
        Me.chkYP.Size = New System.Drawing.Size(111, 20)
        Me.chkYP.TabIndex = 271
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(20, 270)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(71, 16)
        Me.Label35.TabIndex = 261
        Me.Label35.Text = "Direction:"
        '
        'cmdYPFlip1
        '
        Me.cmdYPFlip1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPFlip1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPFlip1.Appearance.Options.UseBackColor = True
        Me.cmdYPFlip1.Appearance.Options.UseFont = True
        Me.cmdYPFlip1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPFlip1.ImageOptions.Image = CType(resources.GetObject("cmdYPFlip1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPFlip1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPFlip1.Location = New System.Drawing.Point(330, 340)
        Me.cmdYPFlip1.Name = "cmdYPFlip1"
        Me.cmdYPFlip1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPFlip1.TabIndex = 280
        Me.cmdYPFlip1.ToolTip = "Flip Vertical"
        '
        'cmdYPUp0
        '
        Me.cmdYPUp0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPUp0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPUp0.Appearance.Options.UseBackColor = True
        Me.cmdYPUp0.Appearance.Options.UseFont = True
        Me.cmdYPUp0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPUp0.ImageOptions.Image = CType(resources.GetObject("cmdYPUp0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPUp0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPUp0.Location = New System.Drawing.Point(360, 145)
        Me.cmdYPUp0.Name = "cmdYPUp0"
        Me.cmdYPUp0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPUp0.TabIndex = 272
        '
        'cboYP
        '
        Me.cboYP.Location = New System.Drawing.Point(19, 61)
        Me.cboYP.Name = "cboYP"
        Me.cboYP.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboYP.Properties.Appearance.Options.UseFont = True
        Me.cboYP.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboYP.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboYP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYP.Properties.DropDownRows = 15
        Me.cboYP.Size = New System.Drawing.Size(181, 22)
        Me.cboYP.TabIndex = 268
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.White
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(18, 34)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(107, 16)
        Me.Label36.TabIndex = 260
        Me.Label36.Text = "Select Symbol:"
        '
        'cmdYPFlip0
        '
        Me.cmdYPFlip0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPFlip0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPFlip0.Appearance.Options.UseBackColor = True
        Me.cmdYPFlip0.Appearance.Options.UseFont = True
        Me.cmdYPFlip0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPFlip0.ImageOptions.Image = CType(resources.GetObject("cmdYPFlip0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPFlip0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPFlip0.Location = New System.Drawing.Point(278, 340)
        Me.cmdYPFlip0.Name = "cmdYPFlip0"
        Me.cmdYPFlip0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPFlip0.TabIndex = 279
        Me.cmdYPFlip0.ToolTip = "Flip Horizontal"
        '
        'cmdYPDelete
        '
        Me.cmdYPDelete.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPDelete.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPDelete.Appearance.Options.UseBackColor = True
        Me.cmdYPDelete.Appearance.Options.UseFont = True
        Me.cmdYPDelete.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPDelete.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPDelete.AppearanceHovered.Options.UseFont = True
        Me.cmdYPDelete.AppearanceHovered.Options.UseForeColor = True
        Me.cmdYPDelete.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPDelete.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPDelete.AppearancePressed.Options.UseFont = True
        Me.cmdYPDelete.AppearancePressed.Options.UseForeColor = True
        Me.cmdYPDelete.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPDelete.ImageOptions.Image = CType(resources.GetObject("cmdYPDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPDelete.Location = New System.Drawing.Point(122, 340)
        Me.cmdYPDelete.Name = "cmdYPDelete"
        Me.cmdYPDelete.Size = New System.Drawing.Size(99, 42)
        Me.cmdYPDelete.TabIndex = 272
        Me.cmdYPDelete.Text = "Delete"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseBackColor = True
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.Location = New System.Drawing.Point(270, 264)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(165, 2)
        Me.LabelControl20.TabIndex = 110
        '
        '_Label16_4
        '
        Me._Label16_4.AutoSize = True
        Me._Label16_4.BackColor = System.Drawing.Color.White
        Me._Label16_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_4.Location = New System.Drawing.Point(13, 149)
        Me._Label16_4.Name = "_Label16_4"
        Me._Label16_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_4.Size = New System.Drawing.Size(56, 16)
        Me._Label16_4.TabIndex = 259
        Me._Label16_4.Text = "Copies:"
        '
        'cmdYPAlign
        '
        Me.cmdYPAlign.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPAlign.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPAlign.Appearance.Options.UseBackColor = True
        Me.cmdYPAlign.Appearance.Options.UseFont = True
        Me.cmdYPAlign.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPAlign.ImageOptions.Image = CType(resources.GetObject("cmdYPAlign.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPAlign.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPAlign.Location = New System.Drawing.Point(381, 288)
        Me.cmdYPAlign.Name = "cmdYPAlign"
        Me.cmdYPAlign.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPAlign.TabIndex = 278
        Me.cmdYPAlign.ToolTip = "Align"
        '
        'cmdYPDown0
        '
        Me.cmdYPDown0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPDown0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPDown0.Appearance.Options.UseBackColor = True
        Me.cmdYPDown0.Appearance.Options.UseFont = True
        Me.cmdYPDown0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPDown0.ImageOptions.Image = CType(resources.GetObject("cmdYPDown0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPDown0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPDown0.Location = New System.Drawing.Point(408, 147)
        Me.cmdYPDown0.Name = "cmdYPDown0"
        Me.cmdYPDown0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPDown0.TabIndex = 273
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseBackColor = True
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(240, 44)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(2, 325)
        Me.LabelControl21.TabIndex = 110
        '
        '_Label16_3
        '
        Me._Label16_3.AutoSize = True
        Me._Label16_3.BackColor = System.Drawing.Color.White
        Me._Label16_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_3.Location = New System.Drawing.Point(14, 176)
        Me._Label16_3.Name = "_Label16_3"
        Me._Label16_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_3.Size = New System.Drawing.Size(84, 16)
        Me._Label16_3.TabIndex = 258
        Me._Label16_3.Text = "Offset Dist:"
        '
        'cmdYPTilt1
        '
        Me.cmdYPTilt1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPTilt1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPTilt1.Appearance.Options.UseBackColor = True
        Me.cmdYPTilt1.Appearance.Options.UseFont = True
        Me.cmdYPTilt1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPTilt1.ImageOptions.Image = CType(resources.GetObject("cmdYPTilt1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPTilt1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPTilt1.Location = New System.Drawing.Point(330, 288)
        Me.cmdYPTilt1.Name = "cmdYPTilt1"
        Me.cmdYPTilt1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPTilt1.TabIndex = 277
        Me.cmdYPTilt1.ToolTip = "Tilt Plus"
        '
        'cmdYPUp1
        '
        Me.cmdYPUp1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPUp1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPUp1.Appearance.Options.UseBackColor = True
        Me.cmdYPUp1.Appearance.Options.UseFont = True
        Me.cmdYPUp1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPUp1.ImageOptions.Image = CType(resources.GetObject("cmdYPUp1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPUp1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPUp1.Location = New System.Drawing.Point(360, 207)
        Me.cmdYPUp1.Name = "cmdYPUp1"
        Me.cmdYPUp1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPUp1.TabIndex = 274
        '
        'txtYPLength
        '
        Me.txtYPLength.CharacterOnly = False
        Me.txtYPLength.Enabled = False
        Me.txtYPLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPLength.EnterKey = False
        Me.txtYPLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPLength.Location = New System.Drawing.Point(139, 96)
        Me.txtYPLength.Mandatory = False
        Me.txtYPLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPLength.Name = "txtYPLength"
        Me.txtYPLength.NumericOnly = True
        Me.txtYPLength.ReplaceApostrophe = False
        Me.txtYPLength.ReplaceChar = False
        Me.txtYPLength.ReplacePeriod = False
        Me.txtYPLength.SelectAllText = True
        Me.txtYPLength.Size = New System.Drawing.Size(61, 23)
        Me.txtYPLength.TabIndex = 252
        Me.txtYPLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label16_2
        '
        Me._Label16_2.AutoSize = True
        Me._Label16_2.BackColor = System.Drawing.Color.White
        Me._Label16_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_2.Location = New System.Drawing.Point(14, 124)
        Me._Label16_2.Name = "_Label16_2"
        Me._Label16_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_2.Size = New System.Drawing.Size(71, 16)
        Me._Label16_2.TabIndex = 257
        Me._Label16_2.Text = "Diameter:"
        '
        'cmdYPTilt0
        '
        Me.cmdYPTilt0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPTilt0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPTilt0.Appearance.Options.UseBackColor = True
        Me.cmdYPTilt0.Appearance.Options.UseFont = True
        Me.cmdYPTilt0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPTilt0.ImageOptions.Image = CType(resources.GetObject("cmdYPTilt0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPTilt0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPTilt0.Location = New System.Drawing.Point(278, 288)
        Me.cmdYPTilt0.Name = "cmdYPTilt0"
        Me.cmdYPTilt0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPTilt0.TabIndex = 276
        Me.cmdYPTilt0.ToolTip = "Tilt Minus"
        '
        'cmdYPDown1
        '
        Me.cmdYPDown1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPDown1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPDown1.Appearance.Options.UseBackColor = True
        Me.cmdYPDown1.Appearance.Options.UseFont = True
        Me.cmdYPDown1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdYPDown1.ImageOptions.Image = CType(resources.GetObject("cmdYPDown1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPDown1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdYPDown1.Location = New System.Drawing.Point(408, 213)
        Me.cmdYPDown1.Name = "cmdYPDown1"
        Me.cmdYPDown1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPDown1.TabIndex = 275
        '
        '_Label16_5
        '
        Me._Label16_5.AutoSize = True
        Me._Label16_5.BackColor = System.Drawing.Color.White
        Me._Label16_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_5.Location = New System.Drawing.Point(14, 99)
        Me._Label16_5.Name = "_Label16_5"
        Me._Label16_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_5.Size = New System.Drawing.Size(58, 16)
        Me._Label16_5.TabIndex = 256
        Me._Label16_5.Text = "Length:"
        '
        'fraOP
        '
        Me.fraOP.Appearance.BackColor = System.Drawing.Color.White
        Me.fraOP.Appearance.Options.UseBackColor = True
        Me.fraOP.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraOP.AppearanceCaption.Options.UseFont = True
        Me.fraOP.Controls.Add(Me.btnOPReset)
        Me.fraOP.Controls.Add(Me.Label72)
        Me.fraOP.Controls.Add(Me.btnOPApply)
        Me.fraOP.Controls.Add(Me.btnWidth0)
        Me.fraOP.Controls.Add(Me.chkOPDefaults)
        Me.fraOP.Controls.Add(Me.cboStyle)
        Me.fraOP.Controls.Add(Me.btnWidth1)
        Me.fraOP.Controls.Add(Me.LabelControl43)
        Me.fraOP.Controls.Add(Me.Label68)
        Me.fraOP.Controls.Add(Me.btnWidth2)
        Me.fraOP.Controls.Add(Me.cboColorEdit)
        Me.fraOP.Controls.Add(Me.btnWidth3)
        Me.fraOP.Controls.Add(Me.btnWidth4)
        Me.fraOP.Controls.Add(Me.Label71)
        Me.fraOP.Location = New System.Drawing.Point(478, 15)
        Me.fraOP.Name = "fraOP"
        Me.fraOP.Size = New System.Drawing.Size(260, 396)
        Me.fraOP.TabIndex = 240
        Me.fraOP.Text = "Object Settings"
        Me.fraOP.Visible = False
        '
        'btnOPReset
        '
        Me.btnOPReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOPReset.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOPReset.Appearance.Options.UseBackColor = True
        Me.btnOPReset.Appearance.Options.UseFont = True
        Me.btnOPReset.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOPReset.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOPReset.AppearanceHovered.Options.UseFont = True
        Me.btnOPReset.AppearanceHovered.Options.UseForeColor = True
        Me.btnOPReset.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOPReset.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOPReset.AppearancePressed.Options.UseFont = True
        Me.btnOPReset.AppearancePressed.Options.UseForeColor = True
        Me.btnOPReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOPReset.ImageOptions.Image = CType(resources.GetObject("btnOPReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOPReset.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnOPReset.Location = New System.Drawing.Point(132, 281)
        Me.btnOPReset.Name = "btnOPReset"
        Me.btnOPReset.Size = New System.Drawing.Size(100, 40)
        Me.btnOPReset.TabIndex = 399
        Me.btnOPReset.Text = "Reset"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(25, 173)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(100, 16)
        Me.Label72.TabIndex = 297
        Me.Label72.Text = "Object Width:"
        '
        'btnOPApply
        '
        Me.btnOPApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOPApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOPApply.Appearance.Options.UseBackColor = True
        Me.btnOPApply.Appearance.Options.UseFont = True
        Me.btnOPApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOPApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOPApply.AppearanceHovered.Options.UseFont = True
        Me.btnOPApply.AppearanceHovered.Options.UseForeColor = True
        Me.btnOPApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOPApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOPApply.AppearancePressed.Options.UseFont = True
        Me.btnOPApply.AppearancePressed.Options.UseForeColor = True
        Me.btnOPApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOPApply.ImageOptions.Image = CType(resources.GetObject("btnOPApply.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOPApply.Location = New System.Drawing.Point(26, 281)
        Me.btnOPApply.Name = "btnOPApply"
        Me.btnOPApply.Size = New System.Drawing.Size(100, 40)
        Me.btnOPApply.TabIndex = 398
        Me.btnOPApply.Text = "Apply"
        '
        'btnWidth0
        '
        Me.btnWidth0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWidth0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnWidth0.Appearance.Options.UseBackColor = True
        Me.btnWidth0.Appearance.Options.UseFont = True
        Me.btnWidth0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnWidth0.GroupIndex = 1
        Me.btnWidth0.ImageOptions.Image = CType(resources.GetObject("btnWidth0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWidth0.Location = New System.Drawing.Point(42, 206)
        Me.btnWidth0.Name = "btnWidth0"
        Me.btnWidth0.Size = New System.Drawing.Size(32, 32)
        Me.btnWidth0.TabIndex = 298
        Me.btnWidth0.TabStop = False
        Me.btnWidth0.Tag = "0"
        '
        'chkOPDefaults
        '
        Me.chkOPDefaults.Location = New System.Drawing.Point(24, 345)
        Me.chkOPDefaults.Name = "chkOPDefaults"
        Me.chkOPDefaults.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkOPDefaults.Properties.Appearance.Options.UseFont = True
        Me.chkOPDefaults.Properties.Caption = "Set as default"
        Me.chkOPDefaults.Size = New System.Drawing.Size(164, 22)
        Me.chkOPDefaults.TabIndex = 296
        '
        'cboStyle
        '
        Me.cboStyle.Location = New System.Drawing.Point(40, 137)
        Me.cboStyle.Name = "cboStyle"
        Me.cboStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboStyle.Properties.Appearance.Options.UseFont = True
        Me.cboStyle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboStyle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStyle.Properties.DropDownRows = 15
        Me.cboStyle.Size = New System.Drawing.Size(187, 22)
        Me.cboStyle.TabIndex = 309
        '
        'btnWidth1
        '
        Me.btnWidth1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWidth1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnWidth1.Appearance.Options.UseBackColor = True
        Me.btnWidth1.Appearance.Options.UseFont = True
        Me.btnWidth1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnWidth1.GroupIndex = 1
        Me.btnWidth1.ImageOptions.Image = CType(resources.GetObject("btnWidth1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWidth1.Location = New System.Drawing.Point(80, 206)
        Me.btnWidth1.Name = "btnWidth1"
        Me.btnWidth1.Size = New System.Drawing.Size(32, 32)
        Me.btnWidth1.TabIndex = 299
        Me.btnWidth1.TabStop = False
        Me.btnWidth1.Tag = "1"
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl43.Appearance.Options.UseBackColor = True
        Me.LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl43.Location = New System.Drawing.Point(42, 258)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl43.TabIndex = 295
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(25, 39)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(95, 16)
        Me.Label68.TabIndex = 307
        Me.Label68.Text = "Object Color:"
        '
        'btnWidth2
        '
        Me.btnWidth2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWidth2.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnWidth2.Appearance.Options.UseBackColor = True
        Me.btnWidth2.Appearance.Options.UseFont = True
        Me.btnWidth2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnWidth2.GroupIndex = 1
        Me.btnWidth2.ImageOptions.Image = CType(resources.GetObject("btnWidth2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWidth2.Location = New System.Drawing.Point(118, 206)
        Me.btnWidth2.Name = "btnWidth2"
        Me.btnWidth2.Size = New System.Drawing.Size(32, 32)
        Me.btnWidth2.TabIndex = 300
        Me.btnWidth2.TabStop = False
        Me.btnWidth2.Tag = "2"
        '
        'cboColorEdit
        '
        Me.cboColorEdit.EditValue = System.Drawing.Color.Empty
        Me.cboColorEdit.Location = New System.Drawing.Point(40, 68)
        Me.cboColorEdit.Name = "cboColorEdit"
        Me.cboColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboColorEdit.Properties.Appearance.Options.UseFont = True
        Me.cboColorEdit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboColorEdit.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboColorEdit.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboColorEdit.Properties.AppearanceFocused.Options.UseFont = True
        Me.cboColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColorEdit.Properties.ColorDialogType = DevExpress.XtraEditors.Popup.ColorDialogType.Wheel
        Me.cboColorEdit.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboColorEdit.Properties.ShowSystemColors = False
        Me.cboColorEdit.Size = New System.Drawing.Size(187, 22)
        Me.cboColorEdit.TabIndex = 305
        '
        'btnWidth3
        '
        Me.btnWidth3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWidth3.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnWidth3.Appearance.Options.UseBackColor = True
        Me.btnWidth3.Appearance.Options.UseFont = True
        Me.btnWidth3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnWidth3.GroupIndex = 1
        Me.btnWidth3.ImageOptions.Image = CType(resources.GetObject("btnWidth3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWidth3.Location = New System.Drawing.Point(156, 206)
        Me.btnWidth3.Name = "btnWidth3"
        Me.btnWidth3.Size = New System.Drawing.Size(32, 32)
        Me.btnWidth3.TabIndex = 301
        Me.btnWidth3.TabStop = False
        Me.btnWidth3.Tag = "3"
        '
        'btnWidth4
        '
        Me.btnWidth4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWidth4.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnWidth4.Appearance.Options.UseBackColor = True
        Me.btnWidth4.Appearance.Options.UseFont = True
        Me.btnWidth4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnWidth4.GroupIndex = 1
        Me.btnWidth4.ImageOptions.Image = CType(resources.GetObject("btnWidth4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWidth4.Location = New System.Drawing.Point(194, 206)
        Me.btnWidth4.Name = "btnWidth4"
        Me.btnWidth4.Size = New System.Drawing.Size(32, 32)
        Me.btnWidth4.TabIndex = 302
        Me.btnWidth4.TabStop = False
        Me.btnWidth4.Tag = "4"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(25, 107)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(96, 16)
        Me.Label71.TabIndex = 303
        Me.Label71.Text = "Object Style:"
        '
        'lstSymbolFiles
        '
        Me.lstSymbolFiles.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSymbolFiles.FormattingEnabled = True
        Me.lstSymbolFiles.ItemHeight = 16
        Me.lstSymbolFiles.Location = New System.Drawing.Point(42, 669)
        Me.lstSymbolFiles.Name = "lstSymbolFiles"
        Me.lstSymbolFiles.Size = New System.Drawing.Size(147, 52)
        Me.lstSymbolFiles.TabIndex = 243
        '
        'fraSE
        '
        Me.fraSE.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSE.Appearance.Options.UseBackColor = True
        Me.fraSE.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSE.AppearanceCaption.Options.UseFont = True
        Me.fraSE.Controls.Add(Me.cmdSEApply)
        Me.fraSE.Controls.Add(Me.cmdSE3)
        Me.fraSE.Controls.Add(Me.LabelControl42)
        Me.fraSE.Controls.Add(Me.cmdSE0)
        Me.fraSE.Controls.Add(Me.cmdSE2)
        Me.fraSE.Controls.Add(Me.cmdSE1)
        Me.fraSE.Location = New System.Drawing.Point(7, 448)
        Me.fraSE.Name = "fraSE"
        Me.fraSE.Size = New System.Drawing.Size(224, 184)
        Me.fraSE.TabIndex = 248
        Me.fraSE.Text = "Selection"
        Me.fraSE.Visible = False
        '
        'cmdSEApply
        '
        Me.cmdSEApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSEApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSEApply.Appearance.Options.UseBackColor = True
        Me.cmdSEApply.Appearance.Options.UseFont = True
        Me.cmdSEApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSEApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSEApply.AppearanceHovered.Options.UseFont = True
        Me.cmdSEApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSEApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSEApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSEApply.AppearancePressed.Options.UseFont = True
        Me.cmdSEApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdSEApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdSEApply.ImageOptions.Image = CType(resources.GetObject("cmdSEApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSEApply.Location = New System.Drawing.Point(57, 119)
        Me.cmdSEApply.Name = "cmdSEApply"
        Me.cmdSEApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdSEApply.TabIndex = 396
        Me.cmdSEApply.Text = "Apply"
        '
        'cmdSE3
        '
        Me.cmdSE3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE3.Appearance.Options.UseBackColor = True
        Me.cmdSE3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdSE3.GroupIndex = 5
        Me.cmdSE3.ImageOptions.Image = CType(resources.GetObject("cmdSE3.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE3.Location = New System.Drawing.Point(163, 36)
        Me.cmdSE3.Name = "cmdSE3"
        Me.cmdSE3.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE3.TabIndex = 261
        Me.cmdSE3.TabStop = False
        Me.cmdSE3.Tag = "3"
        Me.cmdSE3.ToolTip = "Select Adjoining"
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl42.Appearance.Options.UseBackColor = True
        Me.LabelControl42.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl42.Location = New System.Drawing.Point(41, 103)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl42.TabIndex = 110
        '
        'cmdSE0
        '
        Me.cmdSE0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE0.Appearance.Options.UseBackColor = True
        Me.cmdSE0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdSE0.GroupIndex = 5
        Me.cmdSE0.ImageOptions.Image = CType(resources.GetObject("cmdSE0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE0.Location = New System.Drawing.Point(19, 36)
        Me.cmdSE0.Name = "cmdSE0"
        Me.cmdSE0.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE0.TabIndex = 258
        Me.cmdSE0.TabStop = False
        Me.cmdSE0.Tag = "0"
        Me.cmdSE0.ToolTip = "Select All"
        '
        'cmdSE2
        '
        Me.cmdSE2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE2.Appearance.Options.UseBackColor = True
        Me.cmdSE2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdSE2.GroupIndex = 5
        Me.cmdSE2.ImageOptions.Image = CType(resources.GetObject("cmdSE2.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE2.Location = New System.Drawing.Point(115, 36)
        Me.cmdSE2.Name = "cmdSE2"
        Me.cmdSE2.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE2.TabIndex = 260
        Me.cmdSE2.TabStop = False
        Me.cmdSE2.Tag = "2"
        Me.cmdSE2.ToolTip = "Select Window"
        '
        'cmdSE1
        '
        Me.cmdSE1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE1.Appearance.Options.UseBackColor = True
        Me.cmdSE1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cmdSE1.GroupIndex = 5
        Me.cmdSE1.ImageOptions.Image = CType(resources.GetObject("cmdSE1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE1.Location = New System.Drawing.Point(67, 36)
        Me.cmdSE1.Name = "cmdSE1"
        Me.cmdSE1.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE1.TabIndex = 259
        Me.cmdSE1.TabStop = False
        Me.cmdSE1.Tag = "1"
        Me.cmdSE1.ToolTip = "Select Crossing"
        '
        'fraBF
        '
        Me.fraBF.Appearance.BackColor = System.Drawing.Color.White
        Me.fraBF.Appearance.Options.UseBackColor = True
        Me.fraBF.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraBF.AppearanceCaption.Options.UseFont = True
        Me.fraBF.Controls.Add(Me.btnBFReset)
        Me.fraBF.Controls.Add(Me.btnBFApply)
        Me.fraBF.Controls.Add(Me.LabelControl1)
        Me.fraBF.Controls.Add(Me.chkBF0)
        Me.fraBF.Controls.Add(Me.chkBF5)
        Me.fraBF.Controls.Add(Me.chkBF4)
        Me.fraBF.Controls.Add(Me.chkBF3)
        Me.fraBF.Controls.Add(Me.chkBF2)
        Me.fraBF.Controls.Add(Me.chkBF1)
        Me.fraBF.Location = New System.Drawing.Point(506, 448)
        Me.fraBF.Name = "fraBF"
        Me.fraBF.Size = New System.Drawing.Size(254, 319)
        Me.fraBF.TabIndex = 249
        Me.fraBF.Text = "Select Objects"
        Me.fraBF.Visible = False
        '
        'btnBFReset
        '
        Me.btnBFReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBFReset.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBFReset.Appearance.Options.UseBackColor = True
        Me.btnBFReset.Appearance.Options.UseFont = True
        Me.btnBFReset.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBFReset.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBFReset.AppearanceHovered.Options.UseFont = True
        Me.btnBFReset.AppearanceHovered.Options.UseForeColor = True
        Me.btnBFReset.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBFReset.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBFReset.AppearancePressed.Options.UseFont = True
        Me.btnBFReset.AppearancePressed.Options.UseForeColor = True
        Me.btnBFReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnBFReset.ImageOptions.Image = CType(resources.GetObject("btnBFReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBFReset.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnBFReset.Location = New System.Drawing.Point(131, 261)
        Me.btnBFReset.Name = "btnBFReset"
        Me.btnBFReset.Size = New System.Drawing.Size(100, 40)
        Me.btnBFReset.TabIndex = 401
        Me.btnBFReset.Text = "Reset"
        '
        'btnBFApply
        '
        Me.btnBFApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBFApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBFApply.Appearance.Options.UseBackColor = True
        Me.btnBFApply.Appearance.Options.UseFont = True
        Me.btnBFApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBFApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBFApply.AppearanceHovered.Options.UseFont = True
        Me.btnBFApply.AppearanceHovered.Options.UseForeColor = True
        Me.btnBFApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBFApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBFApply.AppearancePressed.Options.UseFont = True
        Me.btnBFApply.AppearancePressed.Options.UseForeColor = True
        Me.btnBFApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnBFApply.ImageOptions.Image = CType(resources.GetObject("btnBFApply.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBFApply.Location = New System.Drawing.Point(21, 261)
        Me.btnBFApply.Name = "btnBFApply"
        Me.btnBFApply.Size = New System.Drawing.Size(100, 40)
        Me.btnBFApply.TabIndex = 400
        Me.btnBFApply.Text = "Apply"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(29, 243)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(185, 2)
        Me.LabelControl1.TabIndex = 399
        '
        'chkBF0
        '
        Me.chkBF0.Location = New System.Drawing.Point(29, 41)
        Me.chkBF0.Name = "chkBF0"
        Me.chkBF0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBF0.Properties.Appearance.Options.UseFont = True
        Me.chkBF0.Properties.Caption = "Lines"
        Me.chkBF0.Size = New System.Drawing.Size(120, 20)
        Me.chkBF0.TabIndex = 285
        Me.chkBF0.TabStop = False
        Me.chkBF0.Tag = "0"
        '
        'chkBF5
        '
        Me.chkBF5.Location = New System.Drawing.Point(29, 200)
        Me.chkBF5.Name = "chkBF5"
        Me.chkBF5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBF5.Properties.Appearance.Options.UseFont = True
        Me.chkBF5.Properties.Caption = "Points"
        Me.chkBF5.Size = New System.Drawing.Size(120, 20)
        Me.chkBF5.TabIndex = 297
        Me.chkBF5.TabStop = False
        Me.chkBF5.Tag = "5"
        '
        'chkBF4
        '
        Me.chkBF4.Location = New System.Drawing.Point(29, 168)
        Me.chkBF4.Name = "chkBF4"
        Me.chkBF4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBF4.Properties.Appearance.Options.UseFont = True
        Me.chkBF4.Properties.Caption = "Text"
        Me.chkBF4.Size = New System.Drawing.Size(120, 20)
        Me.chkBF4.TabIndex = 290
        Me.chkBF4.TabStop = False
        Me.chkBF4.Tag = "4"
        '
        'chkBF3
        '
        Me.chkBF3.Location = New System.Drawing.Point(29, 135)
        Me.chkBF3.Name = "chkBF3"
        Me.chkBF3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBF3.Properties.Appearance.Options.UseFont = True
        Me.chkBF3.Properties.Caption = "Curves"
        Me.chkBF3.Size = New System.Drawing.Size(120, 20)
        Me.chkBF3.TabIndex = 288
        Me.chkBF3.TabStop = False
        Me.chkBF3.Tag = "3"
        '
        'chkBF2
        '
        Me.chkBF2.Location = New System.Drawing.Point(29, 102)
        Me.chkBF2.Name = "chkBF2"
        Me.chkBF2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBF2.Properties.Appearance.Options.UseFont = True
        Me.chkBF2.Properties.Caption = "Circles"
        Me.chkBF2.Size = New System.Drawing.Size(120, 20)
        Me.chkBF2.TabIndex = 287
        Me.chkBF2.TabStop = False
        Me.chkBF2.Tag = "2"
        '
        'chkBF1
        '
        Me.chkBF1.Location = New System.Drawing.Point(29, 71)
        Me.chkBF1.Name = "chkBF1"
        Me.chkBF1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBF1.Properties.Appearance.Options.UseFont = True
        Me.chkBF1.Properties.Caption = "Arcs"
        Me.chkBF1.Size = New System.Drawing.Size(120, 20)
        Me.chkBF1.TabIndex = 286
        Me.chkBF1.TabStop = False
        Me.chkBF1.Tag = "1"
        '
        'fraStyleTool
        '
        Me.fraStyleTool.Appearance.BackColor = System.Drawing.Color.White
        Me.fraStyleTool.Appearance.Options.UseBackColor = True
        Me.fraStyleTool.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraStyleTool.AppearanceCaption.Options.UseFont = True
        Me.fraStyleTool.Controls.Add(Me.cboSTStyles)
        Me.fraStyleTool.Controls.Add(Me.txtSTName)
        Me.fraStyleTool.Controls.Add(Me.Label5)
        Me.fraStyleTool.Controls.Add(Me.btnSTDelete)
        Me.fraStyleTool.Controls.Add(Me.Label4)
        Me.fraStyleTool.Controls.Add(Me.Label1)
        Me.fraStyleTool.Controls.Add(Me.btnSTApply)
        Me.fraStyleTool.Controls.Add(Me.btnSTWidth0)
        Me.fraStyleTool.Controls.Add(Me.cboStyleLineType)
        Me.fraStyleTool.Controls.Add(Me.btnSTWidth1)
        Me.fraStyleTool.Controls.Add(Me.LabelControl2)
        Me.fraStyleTool.Controls.Add(Me.Label2)
        Me.fraStyleTool.Controls.Add(Me.btnSTWidth2)
        Me.fraStyleTool.Controls.Add(Me.cboStyleColor)
        Me.fraStyleTool.Controls.Add(Me.btnSTWidth3)
        Me.fraStyleTool.Controls.Add(Me.btnSTWidth4)
        Me.fraStyleTool.Controls.Add(Me.Label3)
        Me.fraStyleTool.Location = New System.Drawing.Point(786, 380)
        Me.fraStyleTool.Name = "fraStyleTool"
        Me.fraStyleTool.Size = New System.Drawing.Size(260, 466)
        Me.fraStyleTool.TabIndex = 250
        Me.fraStyleTool.Text = "User Styles"
        Me.fraStyleTool.Visible = False
        '
        'cboSTStyles
        '
        Me.cboSTStyles.Location = New System.Drawing.Point(33, 65)
        Me.cboSTStyles.Name = "cboSTStyles"
        Me.cboSTStyles.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSTStyles.Properties.Appearance.Options.UseFont = True
        Me.cboSTStyles.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSTStyles.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSTStyles.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSTStyles.Properties.DropDownRows = 15
        Me.cboSTStyles.Size = New System.Drawing.Size(187, 22)
        Me.cboSTStyles.TabIndex = 405
        '
        'txtSTName
        '
        Me.txtSTName.CharacterOnly = False
        Me.txtSTName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSTName.EnterKey = False
        Me.txtSTName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTName.Location = New System.Drawing.Point(34, 132)
        Me.txtSTName.Mandatory = False
        Me.txtSTName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSTName.Name = "txtSTName"
        Me.txtSTName.NumericOnly = False
        Me.txtSTName.ReplaceApostrophe = True
        Me.txtSTName.ReplaceChar = True
        Me.txtSTName.ReplacePeriod = True
        Me.txtSTName.SelectAllText = True
        Me.txtSTName.Size = New System.Drawing.Size(187, 23)
        Me.txtSTName.TabIndex = 403
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(20, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 404
        Me.Label5.Text = "Style Name:"
        '
        'btnSTDelete
        '
        Me.btnSTDelete.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSTDelete.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSTDelete.Appearance.Options.UseBackColor = True
        Me.btnSTDelete.Appearance.Options.UseFont = True
        Me.btnSTDelete.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSTDelete.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSTDelete.AppearanceHovered.Options.UseFont = True
        Me.btnSTDelete.AppearanceHovered.Options.UseForeColor = True
        Me.btnSTDelete.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSTDelete.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSTDelete.AppearancePressed.Options.UseFont = True
        Me.btnSTDelete.AppearancePressed.Options.UseForeColor = True
        Me.btnSTDelete.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSTDelete.ImageOptions.Image = CType(resources.GetObject("btnSTDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSTDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnSTDelete.Location = New System.Drawing.Point(137, 401)
        Me.btnSTDelete.Name = "btnSTDelete"
        Me.btnSTDelete.Size = New System.Drawing.Size(100, 40)
        Me.btnSTDelete.TabIndex = 402
        Me.btnSTDelete.Text = "Delete"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(20, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(135, 16)
        Me.Label4.TabIndex = 400
        Me.Label4.Text = "Select Style Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(19, 306)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 297
        Me.Label1.Text = "Object Width:"
        '
        'btnSTApply
        '
        Me.btnSTApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSTApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSTApply.Appearance.Options.UseBackColor = True
        Me.btnSTApply.Appearance.Options.UseFont = True
        Me.btnSTApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSTApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSTApply.AppearanceHovered.Options.UseFont = True
        Me.btnSTApply.AppearanceHovered.Options.UseForeColor = True
        Me.btnSTApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSTApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSTApply.AppearancePressed.Options.UseFont = True
        Me.btnSTApply.AppearancePressed.Options.UseForeColor = True
        Me.btnSTApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSTApply.ImageOptions.Image = CType(resources.GetObject("btnSTApply.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSTApply.Location = New System.Drawing.Point(22, 401)
        Me.btnSTApply.Name = "btnSTApply"
        Me.btnSTApply.Size = New System.Drawing.Size(100, 40)
        Me.btnSTApply.TabIndex = 398
        Me.btnSTApply.Text = "Save"
        '
        'btnSTWidth0
        '
        Me.btnSTWidth0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSTWidth0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSTWidth0.Appearance.Options.UseBackColor = True
        Me.btnSTWidth0.Appearance.Options.UseFont = True
        Me.btnSTWidth0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSTWidth0.GroupIndex = 1
        Me.btnSTWidth0.ImageOptions.Image = CType(resources.GetObject("btnSTWidth0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSTWidth0.Location = New System.Drawing.Point(36, 335)
        Me.btnSTWidth0.Name = "btnSTWidth0"
        Me.btnSTWidth0.Size = New System.Drawing.Size(32, 32)
        Me.btnSTWidth0.TabIndex = 298
        Me.btnSTWidth0.TabStop = False
        Me.btnSTWidth0.Tag = "0"
        '
        'cboStyleLineType
        '
        Me.cboStyleLineType.Location = New System.Drawing.Point(34, 266)
        Me.cboStyleLineType.Name = "cboStyleLineType"
        Me.cboStyleLineType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboStyleLineType.Properties.Appearance.Options.UseFont = True
        Me.cboStyleLineType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboStyleLineType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboStyleLineType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStyleLineType.Properties.DropDownRows = 15
        Me.cboStyleLineType.Size = New System.Drawing.Size(187, 22)
        Me.cboStyleLineType.TabIndex = 309
        '
        'btnSTWidth1
        '
        Me.btnSTWidth1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSTWidth1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSTWidth1.Appearance.Options.UseBackColor = True
        Me.btnSTWidth1.Appearance.Options.UseFont = True
        Me.btnSTWidth1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSTWidth1.GroupIndex = 1
        Me.btnSTWidth1.ImageOptions.Image = CType(resources.GetObject("btnSTWidth1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSTWidth1.Location = New System.Drawing.Point(74, 335)
        Me.btnSTWidth1.Name = "btnSTWidth1"
        Me.btnSTWidth1.Size = New System.Drawing.Size(32, 32)
        Me.btnSTWidth1.TabIndex = 299
        Me.btnSTWidth1.TabStop = False
        Me.btnSTWidth1.Tag = "1"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(36, 387)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl2.TabIndex = 295
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(19, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 307
        Me.Label2.Text = "Object Color:"
        '
        'btnSTWidth2
        '
        Me.btnSTWidth2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSTWidth2.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSTWidth2.Appearance.Options.UseBackColor = True
        Me.btnSTWidth2.Appearance.Options.UseFont = True
        Me.btnSTWidth2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSTWidth2.GroupIndex = 1
        Me.btnSTWidth2.ImageOptions.Image = CType(resources.GetObject("btnSTWidth2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSTWidth2.Location = New System.Drawing.Point(112, 335)
        Me.btnSTWidth2.Name = "btnSTWidth2"
        Me.btnSTWidth2.Size = New System.Drawing.Size(32, 32)
        Me.btnSTWidth2.TabIndex = 300
        Me.btnSTWidth2.TabStop = False
        Me.btnSTWidth2.Tag = "2"
        '
        'cboStyleColor
        '
        Me.cboStyleColor.EditValue = System.Drawing.Color.Empty
        Me.cboStyleColor.Location = New System.Drawing.Point(34, 197)
        Me.cboStyleColor.Name = "cboStyleColor"
        Me.cboStyleColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboStyleColor.Properties.Appearance.Options.UseFont = True
        Me.cboStyleColor.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboStyleColor.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboStyleColor.Properties.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboStyleColor.Properties.AppearanceFocused.Options.UseFont = True
        Me.cboStyleColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStyleColor.Properties.ColorDialogType = DevExpress.XtraEditors.Popup.ColorDialogType.Wheel
        Me.cboStyleColor.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboStyleColor.Properties.ShowSystemColors = False
        Me.cboStyleColor.Size = New System.Drawing.Size(187, 22)
        Me.cboStyleColor.TabIndex = 305
        '
        'btnSTWidth3
        '
        Me.btnSTWidth3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSTWidth3.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSTWidth3.Appearance.Options.UseBackColor = True
        Me.btnSTWidth3.Appearance.Options.UseFont = True
        Me.btnSTWidth3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSTWidth3.GroupIndex = 1
        Me.btnSTWidth3.ImageOptions.Image = CType(resources.GetObject("btnSTWidth3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSTWidth3.Location = New System.Drawing.Point(150, 335)
        Me.btnSTWidth3.Name = "btnSTWidth3"
        Me.btnSTWidth3.Size = New System.Drawing.Size(32, 32)
        Me.btnSTWidth3.TabIndex = 301
        Me.btnSTWidth3.TabStop = False
        Me.btnSTWidth3.Tag = "3"
        '
        'btnSTWidth4
        '
        Me.btnSTWidth4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSTWidth4.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSTWidth4.Appearance.Options.UseBackColor = True
        Me.btnSTWidth4.Appearance.Options.UseFont = True
        Me.btnSTWidth4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSTWidth4.GroupIndex = 1
        Me.btnSTWidth4.ImageOptions.Image = CType(resources.GetObject("btnSTWidth4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSTWidth4.Location = New System.Drawing.Point(188, 335)
        Me.btnSTWidth4.Name = "btnSTWidth4"
        Me.btnSTWidth4.Size = New System.Drawing.Size(32, 32)
        Me.btnSTWidth4.TabIndex = 302
        Me.btnSTWidth4.TabStop = False
        Me.btnSTWidth4.Tag = "4"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(19, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 303
        Me.Label3.Text = "Object Style:"
        '
        'frmDockerOB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1123, 858)
        Me.Controls.Add(Me.fraStyleTool)
        Me.Controls.Add(Me.fraBF)
        Me.Controls.Add(Me.fraSE)
        Me.Controls.Add(Me.lstSymbolFiles)
        Me.Controls.Add(Me.fraOP)
        Me.Controls.Add(Me.fraPS)
        Me.Controls.Add(Me.fraSF)
        Me.Controls.Add(Me.fraCH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinimizeBox = False
        Me.Name = "frmDockerOB"
        Me.ShowInTaskbar = False
        Me.Text = "Pattern Editor"
        Me.TopMost = True
        CType(Me.fraCH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCH.ResumeLayout(False)
        Me.fraCH.PerformLayout()
        CType(Me.cboCHColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCHStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCHWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCHStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCHColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSF.ResumeLayout(False)
        Me.fraSF.PerformLayout()
        CType(Me.cboSFStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSFObject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPS.ResumeLayout(False)
        Me.fraPS.PerformLayout()
        CType(Me.cboPSColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPScale2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPScale1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPDirection0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPDirection1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkYP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboYP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOP.ResumeLayout(False)
        Me.fraOP.PerformLayout()
        CType(Me.chkOPDefaults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSE.ResumeLayout(False)
        CType(Me.fraBF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBF.ResumeLayout(False)
        CType(Me.chkBF0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBF5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBF4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBF3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBF2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBF1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraStyleTool, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraStyleTool.ResumeLayout(False)
        Me.fraStyleTool.PerformLayout()
        CType(Me.cboSTStyles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStyleLineType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStyleColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
