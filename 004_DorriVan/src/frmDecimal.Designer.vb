<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDecimal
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
        Me.lvwDecimals = New System.Windows.Forms.ListView()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lvwDecimals
        '
        Me.lvwDecimals.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {New System.Windows.Forms.ColumnHeader() With {.Text = "Inches", .Width = 90}, New System.Windows.Forms.ColumnHeader() With {.Text = "Decimal", .Width = 90}, New System.Windows.Forms.ColumnHeader() With {.Text = "Centimeters", .Width = 100}})
        Me.lvwDecimals.FullRowSelect = True
        Me.lvwDecimals.GridLines = True
        Me.lvwDecimals.Location = New System.Drawing.Point(12, 12)
        Me.lvwDecimals.Size = New System.Drawing.Size(300, 420)
        Me.lvwDecimals.View = System.Windows.Forms.View.Details
        Me.lvwDecimals.Name = "lvwDecimals"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(212, 444)
        Me.btnClose.Size = New System.Drawing.Size(100, 26)
        Me.btnClose.Text = "Close"
        Me.btnClose.Name = "btnClose"
        Me.Controls.Add(Me.lvwDecimals)
        Me.Controls.Add(Me.btnClose)
        '
        'frmDecimal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 482)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmDecimal"
        Me.Text = "Decimal Table"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvwDecimals As System.Windows.Forms.ListView
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton

End Class
