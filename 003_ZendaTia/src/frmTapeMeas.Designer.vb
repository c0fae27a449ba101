<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTapeMeas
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
        Me.lblValue = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.lblInches = New System.Windows.Forms.Label()
        Me.lblCentimetres = New System.Windows.Forms.Label()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.lblValue.Location = New System.Drawing.Point(10, 10)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(210, 18)
        Me.lblValue.Text = "Length"
        Me.Controls.Add(Me.lblValue)
        Me.txtValue.Location = New System.Drawing.Point(10, 32)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(210, 22)
        Me.txtValue.Text = ""
        Me.Controls.Add(Me.txtValue)
        Me.lblInches.Location = New System.Drawing.Point(10, 60)
        Me.lblInches.Name = "lblInches"
        Me.lblInches.Size = New System.Drawing.Size(210, 20)
        Me.lblInches.Text = ""
        Me.Controls.Add(Me.lblInches)
        Me.lblCentimetres.Location = New System.Drawing.Point(10, 84)
        Me.lblCentimetres.Name = "lblCentimetres"
        Me.lblCentimetres.Size = New System.Drawing.Size(210, 20)
        Me.lblCentimetres.Text = ""
        Me.Controls.Add(Me.lblCentimetres)
        Me.btnClose.Location = New System.Drawing.Point(10, 108)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(210, 28)
        Me.btnClose.Text = "Close"
        Me.Controls.Add(Me.btnClose)
        '
        'frmTapeMeas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 152)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmTapeMeas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tape Measure"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lblInches As System.Windows.Forms.Label
    Friend WithEvents lblCentimetres As System.Windows.Forms.Label
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
