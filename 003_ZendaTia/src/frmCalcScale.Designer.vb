<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalcScale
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
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.txtCurrent = New System.Windows.Forms.TextBox()
        Me.lblWanted = New System.Windows.Forms.Label()
        Me.txtWanted = New System.Windows.Forms.TextBox()
        Me.btnCalculate = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPercent = New System.Windows.Forms.Label()
        Me.btnScale = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.lblCurrent.Location = New System.Drawing.Point(10, 10)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(230, 18)
        Me.lblCurrent.Text = "Current length"
        Me.Controls.Add(Me.lblCurrent)
        Me.txtCurrent.Location = New System.Drawing.Point(10, 32)
        Me.txtCurrent.Name = "txtCurrent"
        Me.txtCurrent.Size = New System.Drawing.Size(230, 22)
        Me.txtCurrent.Text = ""
        Me.Controls.Add(Me.txtCurrent)
        Me.lblWanted.Location = New System.Drawing.Point(10, 60)
        Me.lblWanted.Name = "lblWanted"
        Me.lblWanted.Size = New System.Drawing.Size(230, 18)
        Me.lblWanted.Text = "New length"
        Me.Controls.Add(Me.lblWanted)
        Me.txtWanted.Location = New System.Drawing.Point(10, 82)
        Me.txtWanted.Name = "txtWanted"
        Me.txtWanted.Size = New System.Drawing.Size(230, 22)
        Me.txtWanted.Text = ""
        Me.Controls.Add(Me.txtWanted)
        Me.btnCalculate.Location = New System.Drawing.Point(10, 110)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(230, 28)
        Me.btnCalculate.Text = "Calculate"
        Me.Controls.Add(Me.btnCalculate)
        Me.lblPercent.Location = New System.Drawing.Point(10, 144)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(230, 20)
        Me.lblPercent.Text = ""
        Me.Controls.Add(Me.lblPercent)
        Me.btnScale.Location = New System.Drawing.Point(10, 168)
        Me.btnScale.Name = "btnScale"
        Me.btnScale.Size = New System.Drawing.Size(230, 28)
        Me.btnScale.Text = "Scale selected objects"
        Me.Controls.Add(Me.btnScale)
        Me.btnClose.Location = New System.Drawing.Point(10, 202)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(230, 28)
        Me.btnClose.Text = "Close"
        Me.Controls.Add(Me.btnClose)
        '
        'frmCalcScale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 246)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmCalcScale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculate and Scale"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCurrent As System.Windows.Forms.Label
    Friend WithEvents txtCurrent As System.Windows.Forms.TextBox
    Friend WithEvents lblWanted As System.Windows.Forms.Label
    Friend WithEvents txtWanted As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents btnScale As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
