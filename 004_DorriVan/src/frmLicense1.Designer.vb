<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense1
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
        Me.lblInfo = New DevExpress.XtraEditors.LabelControl()
        Me.grpActivate = New DevExpress.XtraEditors.GroupControl()
        Me.lblLicenseID = New DevExpress.XtraEditors.LabelControl()
        Me.txtLicenseID = New DevExpress.XtraEditors.TextEdit()
        Me.lblProductKey = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductKey = New DevExpress.XtraEditors.TextEdit()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEvaluate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grpActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(16, 16)
        Me.lblInfo.Size = New System.Drawing.Size(470, 96)
        Me.lblInfo.Text = ""
        Me.lblInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblInfo.Name = "lblInfo"
        '
        'grpActivate
        '
        Me.grpActivate.Location = New System.Drawing.Point(16, 124)
        Me.grpActivate.Size = New System.Drawing.Size(470, 110)
        Me.grpActivate.Text = "Activate"
        Me.grpActivate.Name = "grpActivate"
        '
        'lblLicenseID
        '
        Me.lblLicenseID.Location = New System.Drawing.Point(12, 34)
        Me.lblLicenseID.Size = New System.Drawing.Size(120, 18)
        Me.lblLicenseID.Text = "Licence ID"
        Me.lblLicenseID.Name = "lblLicenseID"
        '
        'txtLicenseID
        '
        Me.txtLicenseID.Location = New System.Drawing.Point(140, 32)
        Me.txtLicenseID.Size = New System.Drawing.Size(160, 20)
        Me.txtLicenseID.Name = "txtLicenseID"
        '
        'lblProductKey
        '
        Me.lblProductKey.Location = New System.Drawing.Point(12, 64)
        Me.lblProductKey.Size = New System.Drawing.Size(120, 18)
        Me.lblProductKey.Text = "Product key"
        Me.lblProductKey.Name = "lblProductKey"
        '
        'txtProductKey
        '
        Me.txtProductKey.Location = New System.Drawing.Point(140, 62)
        Me.txtProductKey.Size = New System.Drawing.Size(200, 20)
        Me.txtProductKey.Name = "txtProductKey"
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(350, 60)
        Me.btnActivate.Size = New System.Drawing.Size(100, 24)
        Me.btnActivate.Text = "Activate"
        Me.btnActivate.Name = "btnActivate"
        '
        'btnEvaluate
        '
        Me.btnEvaluate.Location = New System.Drawing.Point(16, 248)
        Me.btnEvaluate.Size = New System.Drawing.Size(160, 28)
        Me.btnEvaluate.Text = "Continue evaluation"
        Me.btnEvaluate.Name = "btnEvaluate"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(386, 248)
        Me.btnHelp.Size = New System.Drawing.Size(100, 28)
        Me.btnHelp.Text = "Help"
        Me.btnHelp.Name = "btnHelp"
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.grpActivate)
        Me.grpActivate.Controls.Add(Me.lblLicenseID)
        Me.grpActivate.Controls.Add(Me.txtLicenseID)
        Me.grpActivate.Controls.Add(Me.lblProductKey)
        Me.grpActivate.Controls.Add(Me.txtProductKey)
        Me.grpActivate.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnEvaluate)
        Me.Controls.Add(Me.btnHelp)
        CType(Me.grpActivate, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frmLicense1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 290)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmLicense1"
        Me.Text = "Licence"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpActivate As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLicenseID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLicenseID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProductKey As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProductKey As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnActivate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEvaluate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton

End Class
