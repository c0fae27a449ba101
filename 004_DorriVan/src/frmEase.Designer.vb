<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEase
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
        Me.lvwEase = New System.Windows.Forms.ListView()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lvwEase
        '
        Me.lvwEase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {New System.Windows.Forms.ColumnHeader() With {.Text = "", .Width = 80}, New System.Windows.Forms.ColumnHeader() With {.Text = "Body", .Width = 90}, New System.Windows.Forms.ColumnHeader() With {.Text = "Ease", .Width = 80}, New System.Windows.Forms.ColumnHeader() With {.Text = "Finished", .Width = 90}})
        Me.lvwEase.FullRowSelect = True
        Me.lvwEase.GridLines = True
        Me.lvwEase.Location = New System.Drawing.Point(12, 12)
        Me.lvwEase.Size = New System.Drawing.Size(350, 130)
        Me.lvwEase.View = System.Windows.Forms.View.Details
        Me.lvwEase.Name = "lvwEase"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(262, 154)
        Me.btnClose.Size = New System.Drawing.Size(100, 26)
        Me.btnClose.Text = "Close"
        Me.btnClose.Name = "btnClose"
        Me.Controls.Add(Me.lvwEase)
        Me.Controls.Add(Me.btnClose)
        '
        'frmEase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 192)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmEase"
        Me.Text = "Ease Chart"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvwEase As System.Windows.Forms.ListView
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton

End Class
