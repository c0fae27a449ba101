<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
        Me.components = New System.ComponentModel.Container()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.pnlButtons = New DevExpress.XtraEditors.PanelControl()
        Me.btnPrintPatterns = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrintSummary = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrintGuideSheet = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDone = New DevExpress.XtraEditors.SimpleButton()
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSketches = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.tabGuideSheet = New DevExpress.XtraTab.XtraTabPage()
        Me.CADAll = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfGS = New DevExpress.XtraRichEdit.RichEditControl()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.SummaryPrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.GSPrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.CADPocket = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        CType(Me.pnlButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatterns, Me.tabSketches, Me.tabSummary, Me.tabGuideSheet})
        Me.tabAll.Name = "tabAll"
        '
        'pnlButtons
        '
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlButtons.Size = New System.Drawing.Size(1000, 40)
        Me.pnlButtons.Name = "pnlButtons"
        '
        'btnPrintPatterns
        '
        Me.btnPrintPatterns.Location = New System.Drawing.Point(8, 7)
        Me.btnPrintPatterns.Size = New System.Drawing.Size(130, 26)
        Me.btnPrintPatterns.Text = "Print Patterns"
        Me.btnPrintPatterns.Name = "btnPrintPatterns"
        '
        'btnPrintSummary
        '
        Me.btnPrintSummary.Location = New System.Drawing.Point(144, 7)
        Me.btnPrintSummary.Size = New System.Drawing.Size(130, 26)
        Me.btnPrintSummary.Text = "Print Summary"
        Me.btnPrintSummary.Name = "btnPrintSummary"
        '
        'btnPrintGuideSheet
        '
        Me.btnPrintGuideSheet.Location = New System.Drawing.Point(280, 7)
        Me.btnPrintGuideSheet.Size = New System.Drawing.Size(130, 26)
        Me.btnPrintGuideSheet.Text = "Print Guide Sheet"
        Me.btnPrintGuideSheet.Name = "btnPrintGuideSheet"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(416, 7)
        Me.btnHelp.Size = New System.Drawing.Size(100, 26)
        Me.btnHelp.Text = "Help"
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(522, 7)
        Me.btnDone.Size = New System.Drawing.Size(100, 26)
        Me.btnDone.Text = "Done"
        Me.btnDone.Name = "btnDone"
        '
        'tabPatterns
        '
        Me.tabPatterns.Text = "Patterns"
        Me.tabPatterns.Controls.Add(Me.CADAll)
        Me.tabPatterns.Name = "tabPatterns"
        '
        'tabSketches
        '
        Me.tabSketches.Text = "Sketches"
        Me.tabSketches.Controls.Add(Me.CAD3)
        Me.tabSketches.Controls.Add(Me.CAD2)
        Me.tabSketches.Name = "tabSketches"
        '
        'tabSummary
        '
        Me.tabSummary.Text = "Summary"
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabSummary.Name = "tabSummary"
        '
        'tabGuideSheet
        '
        Me.tabGuideSheet.Text = "Guide Sheet"
        Me.tabGuideSheet.Controls.Add(Me.rtfGS)
        Me.tabGuideSheet.Name = "tabGuideSheet"
        '
        'CADAll
        '
        Me.CADAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADAll.Name = "CADAll"
        '
        'CAD2
        '
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Left
        Me.CAD2.Size = New System.Drawing.Size(480, 600)
        Me.CAD2.Name = "CAD2"
        '
        'CAD3
        '
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Name = "CAD3"
        '
        'rtfSummary
        '
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSummary.Name = "rtfSummary"
        '
        'rtfGS
        '
        Me.rtfGS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfGS.Name = "rtfGS"
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.SummaryPrintableComponentLink1, Me.GSPrintableComponentLink1})
        '
        'SummaryPrintableComponentLink1
        '
        Me.SummaryPrintableComponentLink1.Component = Me.rtfSummary
        Me.SummaryPrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'GSPrintableComponentLink1
        '
        Me.GSPrintableComponentLink1.Component = Me.rtfGS
        Me.GSPrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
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
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.pnlButtons)
        Me.pnlButtons.Controls.Add(Me.btnPrintPatterns)
        Me.pnlButtons.Controls.Add(Me.btnPrintSummary)
        Me.pnlButtons.Controls.Add(Me.btnPrintGuideSheet)
        Me.pnlButtons.Controls.Add(Me.btnHelp)
        Me.pnlButtons.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.CADTorso)
        Me.Controls.Add(Me.CADCollar)
        Me.Controls.Add(Me.CADSleeve)
        Me.Controls.Add(Me.CADPocket)
        Me.Controls.Add(Me.CADLower)
        Me.Controls.Add(Me.CADFacing)
        CType(Me.pnlButtons, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frmPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "frmPrint"
        Me.Text = "Print"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents pnlButtons As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnPrintPatterns As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintSummary As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintGuideSheet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSketches As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabGuideSheet As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CADAll As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfGS As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents SummaryPrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents GSPrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents CADPocket As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl

End Class
