<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStyleName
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
        Me.lblStyleName = New DevExpress.XtraEditors.LabelControl()
        Me.txtStyleName = New DevExpress.XtraEditors.TextEdit()
        Me.lblStyles = New DevExpress.XtraEditors.LabelControl()
        Me.lstStyles = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblStyleName
        '
        Me.lblStyleName.Location = New System.Drawing.Point(12, 14)
        Me.lblStyleName.Size = New System.Drawing.Size(100, 18)
        Me.lblStyleName.Text = "Style name"
        Me.lblStyleName.Name = "lblStyleName"
        '
        'txtStyleName
        '
        Me.txtStyleName.Location = New System.Drawing.Point(110, 12)
        Me.txtStyleName.Size = New System.Drawing.Size(300, 20)
        Me.txtStyleName.Name = "txtStyleName"
        '
        'lblStyles
        '
        Me.lblStyles.Location = New System.Drawing.Point(12, 44)
        Me.lblStyles.Size = New System.Drawing.Size(200, 18)
        Me.lblStyles.Text = "Saved styles"
        Me.lblStyles.Name = "lblStyles"
        '
        'lstStyles
        '
        Me.lstStyles.Location = New System.Drawing.Point(12, 64)
        Me.lstStyles.Size = New System.Drawing.Size(398, 220)
        Me.lstStyles.Name = "lstStyles"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(204, 296)
        Me.btnOk.Size = New System.Drawing.Size(100, 26)
        Me.btnOk.Text = "OK"
        Me.btnOk.Name = "btnOk"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(310, 296)
        Me.btnCancel.Size = New System.Drawing.Size(100, 26)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Name = "btnCancel"
        Me.Controls.Add(Me.lblStyleName)
        Me.Controls.Add(Me.txtStyleName)
        Me.Controls.Add(Me.lblStyles)
        Me.Controls.Add(Me.lstStyles)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        '
        'frmStyleName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 334)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmStyleName"
        Me.Text = "Style Name"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStyleName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtStyleName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblStyles As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton

End Class
