<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSetup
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
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.txtFabricWidth = New System.Windows.Forms.TextBox()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.lblLength = New System.Windows.Forms.Label()
        Me.txtGoalLength = New System.Windows.Forms.TextBox()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.txtTopSelvage = New System.Windows.Forms.TextBox()
        Me.lblBottom = New System.Windows.Forms.Label()
        Me.txtBottomSelvage = New System.Windows.Forms.TextBox()
        Me.optFlat = New System.Windows.Forms.RadioButton()
        Me.optFolded = New System.Windows.Forms.RadioButton()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblWidth
        '
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Location = New System.Drawing.Point(12, 15)
        Me.lblWidth.Size = New System.Drawing.Size(140, 20)
        Me.lblWidth.TabIndex = 0
        Me.lblWidth.Text = "Fabric width:"
        '
        'txtFabricWidth
        '
        Me.txtFabricWidth.Name = "txtFabricWidth"
        Me.txtFabricWidth.Location = New System.Drawing.Point(160, 12)
        Me.txtFabricWidth.Size = New System.Drawing.Size(90, 20)
        Me.txtFabricWidth.TabIndex = 0
        '
        'lblUnits
        '
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Location = New System.Drawing.Point(256, 15)
        Me.lblUnits.Size = New System.Drawing.Size(60, 20)
        Me.lblUnits.TabIndex = 0
        Me.lblUnits.Text = "in"
        '
        'lblLength
        '
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Location = New System.Drawing.Point(12, 45)
        Me.lblLength.Size = New System.Drawing.Size(140, 20)
        Me.lblLength.TabIndex = 0
        Me.lblLength.Text = "Goal length:"
        '
        'txtGoalLength
        '
        Me.txtGoalLength.Name = "txtGoalLength"
        Me.txtGoalLength.Location = New System.Drawing.Point(160, 42)
        Me.txtGoalLength.Size = New System.Drawing.Size(90, 20)
        Me.txtGoalLength.TabIndex = 1
        '
        'lblTop
        '
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Location = New System.Drawing.Point(12, 75)
        Me.lblTop.Size = New System.Drawing.Size(140, 20)
        Me.lblTop.TabIndex = 0
        Me.lblTop.Text = "Top selvage:"
        '
        'txtTopSelvage
        '
        Me.txtTopSelvage.Name = "txtTopSelvage"
        Me.txtTopSelvage.Location = New System.Drawing.Point(160, 72)
        Me.txtTopSelvage.Size = New System.Drawing.Size(90, 20)
        Me.txtTopSelvage.TabIndex = 2
        Me.txtTopSelvage.Text = "0"
        '
        'lblBottom
        '
        Me.lblBottom.Name = "lblBottom"
        Me.lblBottom.Location = New System.Drawing.Point(12, 105)
        Me.lblBottom.Size = New System.Drawing.Size(140, 20)
        Me.lblBottom.TabIndex = 0
        Me.lblBottom.Text = "Bottom selvage:"
        '
        'txtBottomSelvage
        '
        Me.txtBottomSelvage.Name = "txtBottomSelvage"
        Me.txtBottomSelvage.Location = New System.Drawing.Point(160, 102)
        Me.txtBottomSelvage.Size = New System.Drawing.Size(90, 20)
        Me.txtBottomSelvage.TabIndex = 3
        Me.txtBottomSelvage.Text = "0"
        '
        'optFlat
        '
        Me.optFlat.Name = "optFlat"
        Me.optFlat.Location = New System.Drawing.Point(15, 135)
        Me.optFlat.Size = New System.Drawing.Size(120, 22)
        Me.optFlat.TabIndex = 4
        Me.optFlat.Text = "Flat spread"
        '
        'optFolded
        '
        Me.optFolded.Name = "optFolded"
        Me.optFolded.Location = New System.Drawing.Point(160, 135)
        Me.optFolded.Size = New System.Drawing.Size(140, 22)
        Me.optFolded.TabIndex = 5
        Me.optFolded.Text = "Folded spread"
        '
        'btnApply
        '
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Location = New System.Drawing.Point(140, 185)
        Me.btnApply.Size = New System.Drawing.Size(80, 28)
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "Apply"
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(230, 185)
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 230)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.optFolded)
        Me.Controls.Add(Me.optFlat)
        Me.Controls.Add(Me.txtBottomSelvage)
        Me.Controls.Add(Me.lblBottom)
        Me.Controls.Add(Me.txtTopSelvage)
        Me.Controls.Add(Me.lblTop)
        Me.Controls.Add(Me.txtGoalLength)
        Me.Controls.Add(Me.lblLength)
        Me.Controls.Add(Me.lblUnits)
        Me.Controls.Add(Me.txtFabricWidth)
        Me.Controls.Add(Me.lblWidth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnApply
        Me.CancelButton = Me.btnCancel
        Me.Name = "frmSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Layout Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents txtFabricWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents txtGoalLength As System.Windows.Forms.TextBox
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents txtTopSelvage As System.Windows.Forms.TextBox
    Friend WithEvents lblBottom As System.Windows.Forms.Label
    Friend WithEvents txtBottomSelvage As System.Windows.Forms.TextBox
    Friend WithEvents optFlat As System.Windows.Forms.RadioButton
    Friend WithEvents optFolded As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
