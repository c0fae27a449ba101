Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpgrade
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpgrade))
        lblMeasure = New Label()
        btnHelp = New SimpleButton()
        btnUpgrade = New SimpleButton()
        btnDone = New SimpleButton()
        PanelControl1 = New PanelControl()
        btnBrowse = New SimpleButton()
        Label1 = New Label()
        txtFolder = New FocusedTextBox.FocusedTextBox()
        ProgressBar1 = New DevExpress.XtraEditors.ProgressBarControl()
        treeImage = New ImageList(components)
        DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(components)
        CType(PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        PanelControl1.SuspendLayout()
        CType(ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' lblMeasure
        ' 
        lblMeasure.AutoSize = True
        lblMeasure.Location = New Point(336, 724)
        lblMeasure.Name = "lblMeasure"
        lblMeasure.Size = New Size(48, 13)
        lblMeasure.TabIndex = 5
        lblMeasure.Text = "Measure"
        ' 
        ' btnHelp
        ' 
        btnHelp.Appearance.BackColor = Color.Transparent
        btnHelp.Appearance.Font = New Font("Verdana", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnHelp.Appearance.Options.UseBackColor = True
        btnHelp.Appearance.Options.UseFont = True
        btnHelp.AppearanceHovered.Font = New Font("Verdana", 12F)
        btnHelp.AppearanceHovered.ForeColor = Color.Gray
        btnHelp.AppearanceHovered.Options.UseFont = True
        btnHelp.AppearanceHovered.Options.UseForeColor = True
        btnHelp.AppearancePressed.Font = New Font("Verdana", 12F)
        btnHelp.AppearancePressed.ForeColor = Color.Gray
        btnHelp.AppearancePressed.Options.UseFont = True
        btnHelp.AppearancePressed.Options.UseForeColor = True
        btnHelp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), Image)
        btnHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        btnHelp.Location = New Point(131, 175)
        btnHelp.Name = "btnHelp"
        btnHelp.Size = New Size(75, 75)
        btnHelp.TabIndex = 338
        btnHelp.Text = "Help"
        ' 
        ' btnUpgrade
        ' 
        btnUpgrade.Appearance.BackColor = Color.Transparent
        btnUpgrade.Appearance.Font = New Font("Verdana", 12F)
        btnUpgrade.Appearance.Options.UseBackColor = True
        btnUpgrade.Appearance.Options.UseFont = True
        btnUpgrade.AppearanceHovered.Font = New Font("Verdana", 12F)
        btnUpgrade.AppearanceHovered.ForeColor = Color.Gray
        btnUpgrade.AppearanceHovered.Options.UseFont = True
        btnUpgrade.AppearanceHovered.Options.UseForeColor = True
        btnUpgrade.AppearancePressed.Font = New Font("Verdana", 12F)
        btnUpgrade.AppearancePressed.ForeColor = Color.Gray
        btnUpgrade.AppearancePressed.Options.UseFont = True
        btnUpgrade.AppearancePressed.Options.UseForeColor = True
        btnUpgrade.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnUpgrade.Enabled = False
        btnUpgrade.ImageOptions.Image = CType(resources.GetObject("btnUpgrade.ImageOptions.Image"), Image)
        btnUpgrade.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        btnUpgrade.Location = New Point(232, 175)
        btnUpgrade.Name = "btnUpgrade"
        btnUpgrade.Size = New Size(111, 75)
        btnUpgrade.TabIndex = 337
        btnUpgrade.Text = "Upgrade"
        ' 
        ' btnDone
        ' 
        btnDone.Appearance.BackColor = Color.Transparent
        btnDone.Appearance.Font = New Font("Verdana", 12F)
        btnDone.Appearance.Options.UseBackColor = True
        btnDone.Appearance.Options.UseFont = True
        btnDone.AppearanceHovered.Font = New Font("Verdana", 12F)
        btnDone.AppearanceHovered.ForeColor = Color.Gray
        btnDone.AppearanceHovered.Options.UseFont = True
        btnDone.AppearanceHovered.Options.UseForeColor = True
        btnDone.AppearancePressed.Font = New Font("Verdana", 12F)
        btnDone.AppearancePressed.ForeColor = Color.Gray
        btnDone.AppearancePressed.Options.UseFont = True
        btnDone.AppearancePressed.Options.UseForeColor = True
        btnDone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), Image)
        btnDone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        btnDone.Location = New Point(360, 175)
        btnDone.Name = "btnDone"
        btnDone.Size = New Size(75, 75)
        btnDone.TabIndex = 336
        btnDone.Text = "Done"
        ' 
        ' PanelControl1
        ' 
        PanelControl1.Appearance.BackColor = Color.White
        PanelControl1.Appearance.Options.UseBackColor = True
        PanelControl1.Controls.Add(btnBrowse)
        PanelControl1.Controls.Add(Label1)
        PanelControl1.Controls.Add(txtFolder)
        PanelControl1.Location = New Point(12, 12)
        PanelControl1.Name = "PanelControl1"
        PanelControl1.Size = New Size(538, 130)
        PanelControl1.TabIndex = 334
        ' 
        ' btnBrowse
        ' 
        btnBrowse.Appearance.BackColor = Color.Transparent
        btnBrowse.Appearance.Font = New Font("Verdana", 12F)
        btnBrowse.Appearance.Options.UseBackColor = True
        btnBrowse.Appearance.Options.UseFont = True
        btnBrowse.AppearanceHovered.Font = New Font("Verdana", 12F)
        btnBrowse.AppearanceHovered.ForeColor = Color.Gray
        btnBrowse.AppearanceHovered.Options.UseFont = True
        btnBrowse.AppearanceHovered.Options.UseForeColor = True
        btnBrowse.AppearancePressed.Font = New Font("Verdana", 12F)
        btnBrowse.AppearancePressed.ForeColor = Color.Gray
        btnBrowse.AppearancePressed.Options.UseFont = True
        btnBrowse.AppearancePressed.Options.UseForeColor = True
        btnBrowse.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBrowse.ImageOptions.Image = CType(resources.GetObject("btnBrowse.ImageOptions.Image"), Image)
        btnBrowse.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        btnBrowse.Location = New Point(439, 30)
        btnBrowse.Name = "btnBrowse"
        btnBrowse.Size = New Size(75, 75)
        btnBrowse.TabIndex = 326
        btnBrowse.Text = "Browse"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Verdana", 10.86792F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(24, 28)
        Label1.Name = "Label1"
        Label1.Size = New Size(337, 18)
        Label1.TabIndex = 29
        Label1.Text = "Select PatternMaster v6 or v7 Files Location"
        ' 
        ' txtFolder
        ' 
        txtFolder.BackColor = Color.Ivory
        txtFolder.CharacterOnly = False
        txtFolder.Enabled = False
        txtFolder.EnterFocusColor = Color.LemonChiffon
        txtFolder.EnterKey = False
        txtFolder.Font = New Font("Verdana", 11F)
        txtFolder.Location = New Point(27, 60)
        txtFolder.Mandatory = False
        txtFolder.MandatoryColor = Color.Empty
        txtFolder.Margin = New Padding(4, 3, 4, 3)
        txtFolder.Name = "txtFolder"
        txtFolder.NumericOnly = False
        txtFolder.ReadOnly = True
        txtFolder.ReplaceApostrophe = False
        txtFolder.ReplaceChar = True
        txtFolder.ReplacePeriod = False
        txtFolder.SelectAllText = False
        txtFolder.Size = New Size(396, 25)
        txtFolder.TabIndex = 325
        ' 
        ' ProgressBar1
        ' 
        ProgressBar1.Location = New Point(99, 262)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Properties.ShowTitle = True
        ProgressBar1.Size = New Size(362, 23)
        ProgressBar1.TabIndex = 105
        ProgressBar1.Visible = False
        ' 
        ' treeImage
        ' 
        treeImage.ImageStream = CType(resources.GetObject("treeImage.ImageStream"), ImageListStreamer)
        treeImage.TransparentColor = Color.Transparent
        treeImage.Images.SetKeyName(0, "")
        treeImage.Images.SetKeyName(1, "")
        treeImage.Images.SetKeyName(2, "")
        treeImage.Images.SetKeyName(3, "")
        treeImage.Images.SetKeyName(4, "")
        treeImage.Images.SetKeyName(5, "")
        treeImage.Images.SetKeyName(6, "")
        treeImage.Images.SetKeyName(7, "")
        treeImage.Images.SetKeyName(8, "")
        treeImage.Images.SetKeyName(9, "")
        ' 
        ' DefaultLookAndFeel1
        ' 
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Metropolis"
        ' 
        ' frmUpgrade
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(565, 322)
        ControlBox = False
        Controls.Add(btnHelp)
        Controls.Add(btnUpgrade)
        Controls.Add(lblMeasure)
        Controls.Add(btnDone)
        Controls.Add(PanelControl1)
        Controls.Add(ProgressBar1)
        FormBorderStyle = FormBorderStyle.FixedSingle
        IconOptions.Icon = CType(resources.GetObject("frmUpgrade.IconOptions.Icon"), Icon)
        Name = "frmUpgrade"
        StartPosition = FormStartPosition.CenterScreen
        Text = "PatternMaster Upgrade Wizard"
        CType(PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl1.ResumeLayout(False)
        PanelControl1.PerformLayout()
        CType(ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents lblMeasure As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents treeImage As ImageList
    Friend WithEvents ProgressBar1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents txtFolder As FocusedTextBox.FocusedTextBox
    Friend WithEvents PanelControl1 As PanelControl
    Friend WithEvents btnUpgrade As SimpleButton
    Friend WithEvents btnDone As SimpleButton
    Friend WithEvents btnBrowse As SimpleButton
    Friend WithEvents btnHelp As SimpleButton
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
End Class
