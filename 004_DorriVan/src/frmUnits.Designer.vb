<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnits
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
        Me.grpUnits = New DevExpress.XtraEditors.GroupControl()
        Me.lblInfo = New DevExpress.XtraEditors.LabelControl()
        Me.optUnits0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnits1 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grpUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpUnits
        '
        Me.grpUnits.Location = New System.Drawing.Point(12, 12)
        Me.grpUnits.Size = New System.Drawing.Size(336, 110)
        Me.grpUnits.Text = "Units of measurement"
        Me.grpUnits.Name = "grpUnits"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 30)
        Me.lblInfo.Size = New System.Drawing.Size(310, 18)
        Me.lblInfo.Text = "Choose the units the program shows measurements in."
        Me.lblInfo.Name = "lblInfo"
        '
        'optUnits0
        '
        Me.optUnits0.Location = New System.Drawing.Point(30, 58)
        Me.optUnits0.Properties.Caption = "Inches"
        Me.optUnits0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnits0.Properties.RadioGroupIndex = 0
        Me.optUnits0.Size = New System.Drawing.Size(120, 20)
        Me.optUnits0.Name = "optUnits0"
        '
        'optUnits1
        '
        Me.optUnits1.Location = New System.Drawing.Point(170, 58)
        Me.optUnits1.Properties.Caption = "Centimeters"
        Me.optUnits1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnits1.Properties.RadioGroupIndex = 0
        Me.optUnits1.Size = New System.Drawing.Size(140, 20)
        Me.optUnits1.Name = "optUnits1"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(248, 134)
        Me.btnOk.Size = New System.Drawing.Size(100, 26)
        Me.btnOk.Text = "OK"
        Me.btnOk.Name = "btnOk"
        Me.Controls.Add(Me.grpUnits)
        Me.grpUnits.Controls.Add(Me.lblInfo)
        Me.grpUnits.Controls.Add(Me.optUnits0)
        Me.grpUnits.Controls.Add(Me.optUnits1)
        Me.Controls.Add(Me.btnOk)
        CType(Me.grpUnits, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frmUnits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 172)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmUnits"
        Me.Text = "Units"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grpUnits As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optUnits0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnits1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton

End Class
