<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatternPreview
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
        Me.CADAll = New CADEngine.NET.CADControl()
        Me.pnlButtons = New DevExpress.XtraEditors.PanelControl()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.CADPocket = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        CType(Me.pnlButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CADAll
        '
        Me.CADAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADAll.Name = "CADAll"
        '
        'pnlButtons
        '
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Size = New System.Drawing.Size(900, 40)
        Me.pnlButtons.Name = "pnlButtons"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(8, 7)
        Me.btnClose.Size = New System.Drawing.Size(100, 26)
        Me.btnClose.Text = "Close"
        Me.btnClose.Name = "btnClose"
        '
        'CADTorso
        '
        Me.CADTorso.Location = New System.Drawing.Point(0, 0)
        Me.CADTorso.Size = New System.Drawing.Size(38, 44)
        Me.CADTorso.Visible = False
        Me.CADTorso.Name = "CADTorso"
        '
        'CADCollar
        '
        Me.CADCollar.Location = New System.Drawing.Point(0, 0)
        Me.CADCollar.Size = New System.Drawing.Size(38, 44)
        Me.CADCollar.Visible = False
        Me.CADCollar.Name = "CADCollar"
        '
        'CADSleeve
        '
        Me.CADSleeve.Location = New System.Drawing.Point(0, 0)
        Me.CADSleeve.Size = New System.Drawing.Size(38, 44)
        Me.CADSleeve.Visible = False
        Me.CADSleeve.Name = "CADSleeve"
        '
        'CADPocket
        '
        Me.CADPocket.Location = New System.Drawing.Point(0, 0)
        Me.CADPocket.Size = New System.Drawing.Size(38, 44)
        Me.CADPocket.Visible = False
        Me.CADPocket.Name = "CADPocket"
        '
        'CADLower
        '
        Me.CADLower.Location = New System.Drawing.Point(0, 0)
        Me.CADLower.Size = New System.Drawing.Size(38, 44)
        Me.CADLower.Visible = False
        Me.CADLower.Name = "CADLower"
        '
        'CADFacing
        '
        Me.CADFacing.Location = New System.Drawing.Point(0, 0)
        Me.CADFacing.Size = New System.Drawing.Size(38, 44)
        Me.CADFacing.Visible = False
        Me.CADFacing.Name = "CADFacing"
        Me.Controls.Add(Me.CADAll)
        Me.Controls.Add(Me.pnlButtons)
        Me.pnlButtons.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.CADTorso)
        Me.Controls.Add(Me.CADCollar)
        Me.Controls.Add(Me.CADSleeve)
        Me.Controls.Add(Me.CADPocket)
        Me.Controls.Add(Me.CADLower)
        Me.Controls.Add(Me.CADFacing)
        CType(Me.pnlButtons, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frmPatternPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmPatternPreview"
        Me.Text = "Pattern Preview"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CADAll As CADEngine.NET.CADControl
    Friend WithEvents pnlButtons As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents CADPocket As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl

End Class
