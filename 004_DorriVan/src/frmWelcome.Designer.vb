<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
    Inherits DevExpress.XtraEditors.XtraForm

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.flpHome = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpHome1 = New DevExpress.XtraEditors.GroupControl()
        Me.btnMeasure = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClients = New DevExpress.XtraEditors.SimpleButton()
        Me.grpHome2 = New DevExpress.XtraEditors.GroupControl()
        Me.btnSlopers = New DevExpress.XtraEditors.SimpleButton()
        Me.btnShirts = New DevExpress.XtraEditors.SimpleButton()
        Me.btnJackets = New DevExpress.XtraEditors.SimpleButton()
        Me.btnJumpsuits = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPants = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAccessories = New DevExpress.XtraEditors.SimpleButton()
        Me.grpHome3 = New DevExpress.XtraEditors.GroupControl()
        Me.btnCatalog = New DevExpress.XtraEditors.SimpleButton()
        Me.btnWildStyles = New DevExpress.XtraEditors.SimpleButton()
        Me.grpHome4 = New DevExpress.XtraEditors.GroupControl()
        Me.btnPE = New DevExpress.XtraEditors.SimpleButton()
        Me.btnYC = New DevExpress.XtraEditors.SimpleButton()
        Me.grpHome5 = New DevExpress.XtraEditors.GroupControl()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grpHome1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHome2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHome3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHome4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHome5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(12)
        Me.lblTitle.Size = New System.Drawing.Size(1000, 56)
        Me.flpHome.AutoScroll = True
        Me.flpHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpHome.Name = "flpHome"
        Me.flpHome.Padding = New System.Windows.Forms.Padding(12)
        Me.btnMeasure.Location = New System.Drawing.Point(12, 30)
        Me.btnMeasure.Name = "btnMeasure"
        Me.btnMeasure.Size = New System.Drawing.Size(216, 30)
        Me.btnMeasure.Tag = "frmMeasure"
        Me.btnMeasure.Text = "Measurement Charts"
        Me.grpHome1.Controls.Add(Me.btnMeasure)
        Me.btnClients.Location = New System.Drawing.Point(12, 66)
        Me.btnClients.Name = "btnClients"
        Me.btnClients.Size = New System.Drawing.Size(216, 30)
        Me.btnClients.Tag = "frmClients"
        Me.btnClients.Text = "Clients"
        Me.grpHome1.Controls.Add(Me.btnClients)
        Me.grpHome1.Name = "grpHome1"
        Me.grpHome1.Size = New System.Drawing.Size(240, 108)
        Me.grpHome1.Text = "Charts"
        Me.flpHome.Controls.Add(Me.grpHome1)
        Me.btnSlopers.Location = New System.Drawing.Point(12, 30)
        Me.btnSlopers.Name = "btnSlopers"
        Me.btnSlopers.Size = New System.Drawing.Size(216, 30)
        Me.btnSlopers.Tag = "frmSlopers"
        Me.btnSlopers.Text = "Slopers (Fit Garments)"
        Me.grpHome2.Controls.Add(Me.btnSlopers)
        Me.btnShirts.Location = New System.Drawing.Point(12, 66)
        Me.btnShirts.Name = "btnShirts"
        Me.btnShirts.Size = New System.Drawing.Size(216, 30)
        Me.btnShirts.Tag = "frmShirts"
        Me.btnShirts.Text = "Shirts and Blouses"
        Me.grpHome2.Controls.Add(Me.btnShirts)
        Me.btnJackets.Location = New System.Drawing.Point(12, 102)
        Me.btnJackets.Name = "btnJackets"
        Me.btnJackets.Size = New System.Drawing.Size(216, 30)
        Me.btnJackets.Tag = "frmJackets"
        Me.btnJackets.Text = "Jackets"
        Me.grpHome2.Controls.Add(Me.btnJackets)
        Me.btnJumpsuits.Location = New System.Drawing.Point(12, 138)
        Me.btnJumpsuits.Name = "btnJumpsuits"
        Me.btnJumpsuits.Size = New System.Drawing.Size(216, 30)
        Me.btnJumpsuits.Tag = "frmJumpsuits"
        Me.btnJumpsuits.Text = "Jumpsuits"
        Me.grpHome2.Controls.Add(Me.btnJumpsuits)
        Me.btnPants.Location = New System.Drawing.Point(12, 174)
        Me.btnPants.Name = "btnPants"
        Me.btnPants.Size = New System.Drawing.Size(216, 30)
        Me.btnPants.Tag = "frmPants"
        Me.btnPants.Text = "Pants"
        Me.grpHome2.Controls.Add(Me.btnPants)
        Me.btnAccessories.Location = New System.Drawing.Point(12, 210)
        Me.btnAccessories.Name = "btnAccessories"
        Me.btnAccessories.Size = New System.Drawing.Size(216, 30)
        Me.btnAccessories.Tag = "frmAccessories"
        Me.btnAccessories.Text = "Accessories"
        Me.grpHome2.Controls.Add(Me.btnAccessories)
        Me.grpHome2.Name = "grpHome2"
        Me.grpHome2.Size = New System.Drawing.Size(240, 252)
        Me.grpHome2.Text = "Design a Style"
        Me.flpHome.Controls.Add(Me.grpHome2)
        Me.btnCatalog.Location = New System.Drawing.Point(12, 30)
        Me.btnCatalog.Name = "btnCatalog"
        Me.btnCatalog.Size = New System.Drawing.Size(216, 30)
        Me.btnCatalog.Tag = "frmCatalog"
        Me.btnCatalog.Text = "Open or Edit a Style"
        Me.grpHome3.Controls.Add(Me.btnCatalog)
        Me.btnWildStyles.Location = New System.Drawing.Point(12, 66)
        Me.btnWildStyles.Name = "btnWildStyles"
        Me.btnWildStyles.Size = New System.Drawing.Size(216, 30)
        Me.btnWildStyles.Tag = "frmWildStyles"
        Me.btnWildStyles.Text = "Wild Styles"
        Me.grpHome3.Controls.Add(Me.btnWildStyles)
        Me.grpHome3.Name = "grpHome3"
        Me.grpHome3.Size = New System.Drawing.Size(240, 108)
        Me.grpHome3.Text = "Styles"
        Me.flpHome.Controls.Add(Me.grpHome3)
        Me.btnPE.Location = New System.Drawing.Point(12, 30)
        Me.btnPE.Name = "btnPE"
        Me.btnPE.Size = New System.Drawing.Size(216, 30)
        Me.btnPE.Tag = "ZendaTia"
        Me.btnPE.Text = "Pattern Editor"
        Me.grpHome4.Controls.Add(Me.btnPE)
        Me.btnYC.Location = New System.Drawing.Point(12, 66)
        Me.btnYC.Name = "btnYC"
        Me.btnYC.Size = New System.Drawing.Size(216, 30)
        Me.btnYC.Tag = "ZalleTia"
        Me.btnYC.Text = "Yardage Calculator"
        Me.grpHome4.Controls.Add(Me.btnYC)
        Me.grpHome4.Name = "grpHome4"
        Me.grpHome4.Size = New System.Drawing.Size(240, 108)
        Me.grpHome4.Text = "Programs"
        Me.flpHome.Controls.Add(Me.grpHome4)
        Me.btnSettings.Location = New System.Drawing.Point(12, 30)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(216, 30)
        Me.btnSettings.Tag = "frmSettings"
        Me.btnSettings.Text = "Settings"
        Me.grpHome5.Controls.Add(Me.btnSettings)
        Me.btnHelp.Location = New System.Drawing.Point(12, 66)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(216, 30)
        Me.btnHelp.Text = "Help"
        Me.grpHome5.Controls.Add(Me.btnHelp)
        Me.btnExit.Location = New System.Drawing.Point(12, 102)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(216, 30)
        Me.btnExit.Text = "Exit"
        Me.grpHome5.Controls.Add(Me.btnExit)
        Me.grpHome5.Name = "grpHome5"
        Me.grpHome5.Size = New System.Drawing.Size(240, 144)
        Me.grpHome5.Text = "Program"
        Me.flpHome.Controls.Add(Me.grpHome5)
        CType(Me.grpHome1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHome2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHome3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHome4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHome5, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frmWelcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.flpHome)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "frmWelcome"
        Me.Text = "Home"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents flpHome As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grpHome1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnMeasure As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClients As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grpHome2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnSlopers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnShirts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnJackets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnJumpsuits As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPants As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAccessories As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grpHome3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnCatalog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnWildStyles As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grpHome4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnYC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grpHome5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton

End Class
