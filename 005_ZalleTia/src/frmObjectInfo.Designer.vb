<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObjectInfo
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim components As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObjectInfo))
        Me.txtObjectInfo = New System.Windows.Forms.RichTextBox()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'txtObjectInfo
        '
        Me.txtObjectInfo.Location = New System.Drawing.Point(12, 12)
        Me.txtObjectInfo.Name = "txtObjectInfo"
        Me.txtObjectInfo.Size = New System.Drawing.Size(247, 336)
        Me.txtObjectInfo.TabIndex = 3
        Me.txtObjectInfo.Text = ""
        '
        'cmdClose
        '
        Me.cmdClose.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseBackColor = True
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdClose.AppearanceHovered.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.AppearanceHovered.Options.UseFont = True
        Me.cmdClose.AppearanceHovered.Options.UseForeColor = True
        Me.cmdClose.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdClose.AppearancePressed.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.AppearancePressed.Options.UseFont = True
        Me.cmdClose.AppearancePressed.Options.UseForeColor = True
        Me.cmdClose.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdClose.ImageOptions.Image = CType(components.GetObject("cmdClose.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdClose.Location = New System.Drawing.Point(89, 354)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(99, 57)
        Me.cmdClose.TabIndex = 112
        Me.cmdClose.Text = "Done"
        '
        'frmObjectInfo
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(276, 412)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.txtObjectInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.IconOptions.ShowIcon = False
        Me.Name = "frmObjectInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Object Information"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtObjectInfo As RichTextBox
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
End Class
