<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmHelpOldLayout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.rtfHelp = New FocusedTextBox.FocusedRichTextBox()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'rtfHelp
        '
        Me.rtfHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtfHelp.BackColor = System.Drawing.SystemColors.Control
        Me.rtfHelp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtfHelp.CompleteRestoreOfFont = False
        Me.rtfHelp.Location = New System.Drawing.Point(0, 7)
        Me.rtfHelp.Name = "rtfHelp"
        Me.rtfHelp.Size = New System.Drawing.Size(1251, 720)
        Me.rtfHelp.TabIndex = 5
        Me.rtfHelp.Text = resources.GetString("rtfHelp.Text")
        '
        'ToolTips
        '
        Me.ToolTips.AutoPopDelay = 32000
        Me.ToolTips.InitialDelay = 100
        Me.ToolTips.ReshowDelay = 1000
        Me.ToolTips.UseAnimation = False
        Me.ToolTips.UseFading = False
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1251, 726)
        Me.Controls.Add(Me.rtfHelp)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtfHelp As FocusedTextBox.FocusedRichTextBox
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
End Class
