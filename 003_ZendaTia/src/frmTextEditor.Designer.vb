<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextEditor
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
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.cboFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblAngle = New System.Windows.Forms.Label()
        Me.txtAngle = New System.Windows.Forms.TextBox()
        Me.cboColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.txtText.Location = New System.Drawing.Point(10, 10)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(250, 60)
        Me.txtText.Text = ""
        Me.txtText.Multiline = True
        Me.Controls.Add(Me.txtText)
        Me.cboFont.Location = New System.Drawing.Point(10, 76)
        Me.cboFont.Name = "cboFont"
        Me.cboFont.Size = New System.Drawing.Size(250, 22)
        Me.Controls.Add(Me.cboFont)
        Me.cboHeight.Location = New System.Drawing.Point(10, 104)
        Me.cboHeight.Name = "cboHeight"
        Me.cboHeight.Size = New System.Drawing.Size(250, 22)
        Me.Controls.Add(Me.cboHeight)
        Me.lblAngle.Location = New System.Drawing.Point(10, 132)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(250, 18)
        Me.lblAngle.Text = "Angle in degrees"
        Me.Controls.Add(Me.lblAngle)
        Me.txtAngle.Location = New System.Drawing.Point(10, 154)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.Size = New System.Drawing.Size(250, 22)
        Me.txtAngle.Text = "0"
        Me.Controls.Add(Me.txtAngle)
        Me.cboColorEdit.Location = New System.Drawing.Point(10, 182)
        Me.cboColorEdit.Name = "cboColorEdit"
        Me.cboColorEdit.Size = New System.Drawing.Size(250, 22)
        Me.Controls.Add(Me.cboColorEdit)
        Me.btnOK.Location = New System.Drawing.Point(10, 210)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(250, 28)
        Me.btnOK.Text = "OK"
        Me.Controls.Add(Me.btnOK)
        Me.btnCancel.Location = New System.Drawing.Point(10, 244)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(250, 28)
        Me.btnCancel.Text = "Cancel"
        Me.Controls.Add(Me.btnCancel)
        '
        'frmTextEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 288)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmTextEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Text"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents cboFont As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents txtAngle As System.Windows.Forms.TextBox
    Friend WithEvents cboColorEdit As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
