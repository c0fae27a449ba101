<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDockerMS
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
        Me.fraDC = New DevExpress.XtraEditors.GroupControl()
        Me.lblDC = New System.Windows.Forms.Label()
        Me.fraMA = New DevExpress.XtraEditors.GroupControl()
        Me.lblMSDist4 = New System.Windows.Forms.Label()
        Me.fraMS = New DevExpress.XtraEditors.GroupControl()
        Me.lblMSCap0 = New System.Windows.Forms.Label()
        Me.lblMSDist0 = New System.Windows.Forms.Label()
        Me.lblMSCap1 = New System.Windows.Forms.Label()
        Me.lblMSDist1 = New System.Windows.Forms.Label()
        Me.fraMX = New DevExpress.XtraEditors.GroupControl()
        Me.lblMSCap2 = New System.Windows.Forms.Label()
        Me.lblMSDist2 = New System.Windows.Forms.Label()
        Me.lblMSCap3 = New System.Windows.Forms.Label()
        Me.lblMSDist3 = New System.Windows.Forms.Label()
        Me.fraUA = New DevExpress.XtraEditors.GroupControl()
        Me.cmdUAApply = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'fraDC
        '
        Me.lblDC.Location = New System.Drawing.Point(10, 30)
        Me.lblDC.Name = "lblDC"
        Me.lblDC.Size = New System.Drawing.Size(200, 340)
        Me.lblDC.Text = ""
        Me.fraDC.Controls.Add(Me.lblDC)
        Me.fraDC.Location = New System.Drawing.Point(4, 4)
        Me.fraDC.Name = "fraDC"
        Me.fraDC.Size = New System.Drawing.Size(220, 380)
        Me.fraDC.Text = "Decimal Chart"
        Me.fraDC.Visible = False
        '
        'fraMA
        '
        Me.lblMSDist4.Location = New System.Drawing.Point(10, 30)
        Me.lblMSDist4.Name = "lblMSDist4"
        Me.lblMSDist4.Size = New System.Drawing.Size(200, 24)
        Me.lblMSDist4.Text = "0.00 deg"
        Me.fraMA.Controls.Add(Me.lblMSDist4)
        Me.fraMA.Location = New System.Drawing.Point(4, 4)
        Me.fraMA.Name = "fraMA"
        Me.fraMA.Size = New System.Drawing.Size(220, 64)
        Me.fraMA.Text = "Measure Angle"
        Me.fraMA.Visible = False
        '
        'fraMS
        '
        Me.lblMSCap0.Location = New System.Drawing.Point(10, 30)
        Me.lblMSCap0.Name = "lblMSCap0"
        Me.lblMSCap0.Size = New System.Drawing.Size(200, 20)
        Me.lblMSCap0.Text = "Segment"
        Me.fraMS.Controls.Add(Me.lblMSCap0)
        Me.lblMSDist0.Location = New System.Drawing.Point(10, 54)
        Me.lblMSDist0.Name = "lblMSDist0"
        Me.lblMSDist0.Size = New System.Drawing.Size(200, 20)
        Me.lblMSDist0.Text = "00.00"
        Me.fraMS.Controls.Add(Me.lblMSDist0)
        Me.lblMSCap1.Location = New System.Drawing.Point(10, 78)
        Me.lblMSCap1.Name = "lblMSCap1"
        Me.lblMSCap1.Size = New System.Drawing.Size(200, 20)
        Me.lblMSCap1.Text = "Total"
        Me.fraMS.Controls.Add(Me.lblMSCap1)
        Me.lblMSDist1.Location = New System.Drawing.Point(10, 102)
        Me.lblMSDist1.Name = "lblMSDist1"
        Me.lblMSDist1.Size = New System.Drawing.Size(200, 20)
        Me.lblMSDist1.Text = "00.00"
        Me.fraMS.Controls.Add(Me.lblMSDist1)
        Me.fraMS.Location = New System.Drawing.Point(4, 4)
        Me.fraMS.Name = "fraMS"
        Me.fraMS.Size = New System.Drawing.Size(220, 132)
        Me.fraMS.Text = "Measure Distance"
        Me.fraMS.Visible = False
        '
        'fraMX
        '
        Me.lblMSCap2.Location = New System.Drawing.Point(10, 30)
        Me.lblMSCap2.Name = "lblMSCap2"
        Me.lblMSCap2.Size = New System.Drawing.Size(200, 20)
        Me.lblMSCap2.Text = "X"
        Me.fraMX.Controls.Add(Me.lblMSCap2)
        Me.lblMSDist2.Location = New System.Drawing.Point(10, 54)
        Me.lblMSDist2.Name = "lblMSDist2"
        Me.lblMSDist2.Size = New System.Drawing.Size(200, 20)
        Me.lblMSDist2.Text = "0"
        Me.fraMX.Controls.Add(Me.lblMSDist2)
        Me.lblMSCap3.Location = New System.Drawing.Point(10, 78)
        Me.lblMSCap3.Name = "lblMSCap3"
        Me.lblMSCap3.Size = New System.Drawing.Size(200, 20)
        Me.lblMSCap3.Text = "Y"
        Me.fraMX.Controls.Add(Me.lblMSCap3)
        Me.lblMSDist3.Location = New System.Drawing.Point(10, 102)
        Me.lblMSDist3.Name = "lblMSDist3"
        Me.lblMSDist3.Size = New System.Drawing.Size(200, 20)
        Me.lblMSDist3.Text = "0"
        Me.fraMX.Controls.Add(Me.lblMSDist3)
        Me.fraMX.Location = New System.Drawing.Point(4, 4)
        Me.fraMX.Name = "fraMX"
        Me.fraMX.Size = New System.Drawing.Size(220, 132)
        Me.fraMX.Text = "Measure X Y"
        Me.fraMX.Visible = False
        '
        'fraUA
        '
        Me.cmdUAApply.Location = New System.Drawing.Point(10, 30)
        Me.cmdUAApply.Name = "cmdUAApply"
        Me.cmdUAApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdUAApply.Text = "Unalign"
        Me.fraUA.Controls.Add(Me.cmdUAApply)
        Me.fraUA.Location = New System.Drawing.Point(4, 4)
        Me.fraUA.Name = "fraUA"
        Me.fraUA.Size = New System.Drawing.Size(220, 70)
        Me.fraUA.Text = "Unalign"
        Me.fraUA.Visible = False
        '
        'frmDockerMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 300)
        Me.Controls.Add(Me.fraDC)
        Me.Controls.Add(Me.fraMA)
        Me.Controls.Add(Me.fraMS)
        Me.Controls.Add(Me.fraMX)
        Me.Controls.Add(Me.fraUA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmDockerMS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Measure"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fraDC As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDC As System.Windows.Forms.Label
    Friend WithEvents fraMA As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblMSDist4 As System.Windows.Forms.Label
    Friend WithEvents fraMS As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblMSCap0 As System.Windows.Forms.Label
    Friend WithEvents lblMSDist0 As System.Windows.Forms.Label
    Friend WithEvents lblMSCap1 As System.Windows.Forms.Label
    Friend WithEvents lblMSDist1 As System.Windows.Forms.Label
    Friend WithEvents fraMX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblMSCap2 As System.Windows.Forms.Label
    Friend WithEvents lblMSDist2 As System.Windows.Forms.Label
    Friend WithEvents lblMSCap3 As System.Windows.Forms.Label
    Friend WithEvents lblMSDist3 As System.Windows.Forms.Label
    Friend WithEvents fraUA As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdUAApply As DevExpress.XtraEditors.SimpleButton
End Class
