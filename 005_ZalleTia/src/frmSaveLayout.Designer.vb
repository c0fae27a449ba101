<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSaveLayout
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblLayouts = New System.Windows.Forms.Label()
        Me.lstStyles = New System.Windows.Forms.ListBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtLayoutName = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLayouts
        '
        Me.lblLayouts.Name = "lblLayouts"
        Me.lblLayouts.Location = New System.Drawing.Point(10, 10)
        Me.lblLayouts.Size = New System.Drawing.Size(280, 18)
        Me.lblLayouts.TabIndex = 0
        Me.lblLayouts.Text = "Saved layouts:"
        '
        'lstStyles
        '
        Me.lstStyles.Name = "lstStyles"
        Me.lstStyles.Location = New System.Drawing.Point(10, 30)
        Me.lstStyles.Size = New System.Drawing.Size(280, 200)
        Me.lstStyles.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.Name = "lblName"
        Me.lblName.Location = New System.Drawing.Point(10, 240)
        Me.lblName.Size = New System.Drawing.Size(280, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Layout name:"
        '
        'txtLayoutName
        '
        Me.txtLayoutName.Name = "txtLayoutName"
        Me.txtLayoutName.Location = New System.Drawing.Point(10, 260)
        Me.txtLayoutName.Size = New System.Drawing.Size(280, 20)
        Me.txtLayoutName.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Location = New System.Drawing.Point(120, 292)
        Me.btnSave.Size = New System.Drawing.Size(80, 28)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(210, 292)
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmSaveLayout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 330)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtLayoutName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lstStyles)
        Me.Controls.Add(Me.lblLayouts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.Name = "frmSaveLayout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save Layout"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblLayouts As System.Windows.Forms.Label
    Friend WithEvents lstStyles As System.Windows.Forms.ListBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtLayoutName As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
