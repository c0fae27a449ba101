<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTextEditor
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
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.lblAngle = New System.Windows.Forms.Label()
        Me.txtAngle = New System.Windows.Forms.TextBox()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.CD1 = New System.Windows.Forms.ColorDialog()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtText
        '
        Me.txtText.Name = "txtText"
        Me.txtText.Location = New System.Drawing.Point(10, 10)
        Me.txtText.Size = New System.Drawing.Size(300, 100)
        Me.txtText.TabIndex = 0
        Me.txtText.Multiline = True
        '
        'lblHeight
        '
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Location = New System.Drawing.Point(10, 123)
        Me.lblHeight.Size = New System.Drawing.Size(90, 18)
        Me.lblHeight.TabIndex = 0
        Me.lblHeight.Text = "Text height:"
        '
        'txtHeight
        '
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Location = New System.Drawing.Point(105, 120)
        Me.txtHeight.Size = New System.Drawing.Size(60, 20)
        Me.txtHeight.TabIndex = 1
        '
        'lblAngle
        '
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Location = New System.Drawing.Point(10, 151)
        Me.lblAngle.Size = New System.Drawing.Size(90, 18)
        Me.lblAngle.TabIndex = 0
        Me.lblAngle.Text = "Angle:"
        '
        'txtAngle
        '
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.Location = New System.Drawing.Point(105, 148)
        Me.txtAngle.Size = New System.Drawing.Size(60, 20)
        Me.txtAngle.TabIndex = 2
        '
        'lblColor
        '
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Location = New System.Drawing.Point(10, 179)
        Me.lblColor.Size = New System.Drawing.Size(90, 18)
        Me.lblColor.TabIndex = 0
        Me.lblColor.Text = "Color:"
        '
        'btnColor
        '
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Location = New System.Drawing.Point(105, 175)
        Me.btnColor.Size = New System.Drawing.Size(60, 24)
        Me.btnColor.TabIndex = 3
        '
        'CD1
        '
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Location = New System.Drawing.Point(140, 212)
        Me.btnOK.Size = New System.Drawing.Size(80, 28)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(230, 212)
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmTextEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 250)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.txtAngle)
        Me.Controls.Add(Me.lblAngle)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.txtText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnCancel
        Me.Name = "frmTextEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Text"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents txtAngle As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents CD1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
