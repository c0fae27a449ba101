<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalc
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
        Me.txtCalc = New System.Windows.Forms.TextBox()
        Me.btnEquals = New DevExpress.XtraEditors.SimpleButton()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.txtCalc.Location = New System.Drawing.Point(10, 10)
        Me.txtCalc.Name = "txtCalc"
        Me.txtCalc.Size = New System.Drawing.Size(210, 22)
        Me.txtCalc.Text = ""
        Me.Controls.Add(Me.txtCalc)
        Me.btnEquals.Location = New System.Drawing.Point(10, 38)
        Me.btnEquals.Name = "btnEquals"
        Me.btnEquals.Size = New System.Drawing.Size(210, 28)
        Me.btnEquals.Text = "="
        Me.Controls.Add(Me.btnEquals)
        Me.lblResult.Location = New System.Drawing.Point(10, 72)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(210, 24)
        Me.lblResult.Text = "0"
        Me.Controls.Add(Me.lblResult)
        Me.btnClose.Location = New System.Drawing.Point(10, 100)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(210, 28)
        Me.btnClose.Text = "Close"
        Me.Controls.Add(Me.btnClose)
        '
        'frmCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 144)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmCalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCalc As System.Windows.Forms.TextBox
    Friend WithEvents btnEquals As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
