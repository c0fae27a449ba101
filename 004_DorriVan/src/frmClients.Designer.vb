<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClients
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
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.pnlClient = New DevExpress.XtraEditors.PanelControl()
        Me.pnlButtons = New DevExpress.XtraEditors.PanelControl()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDone = New DevExpress.XtraEditors.SimpleButton()
        Me.lblClient = New DevExpress.XtraEditors.LabelControl()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.lblNotes = New DevExpress.XtraEditors.LabelControl()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.pnlClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtfEdit
        '
        Me.rtfEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfEdit.Name = "rtfEdit"
        '
        'pnlClient
        '
        Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlClient.Size = New System.Drawing.Size(280, 600)
        Me.pnlClient.Name = "pnlClient"
        '
        'pnlButtons
        '
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlButtons.Size = New System.Drawing.Size(900, 40)
        Me.pnlButtons.Name = "pnlButtons"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(8, 7)
        Me.btnPrint.Size = New System.Drawing.Size(100, 26)
        Me.btnPrint.Text = "Print"
        Me.btnPrint.Name = "btnPrint"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(114, 7)
        Me.btnHelp.Size = New System.Drawing.Size(100, 26)
        Me.btnHelp.Text = "Help"
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(220, 7)
        Me.btnDone.Size = New System.Drawing.Size(100, 26)
        Me.btnDone.Text = "Done"
        Me.btnDone.Name = "btnDone"
        '
        'lblClient
        '
        Me.lblClient.Location = New System.Drawing.Point(8, 8)
        Me.lblClient.Size = New System.Drawing.Size(264, 20)
        Me.lblClient.Text = ""
        Me.lblClient.Name = "lblClient"
        '
        'picPhoto
        '
        Me.picPhoto.Location = New System.Drawing.Point(8, 34)
        Me.picPhoto.Size = New System.Drawing.Size(264, 264)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.Name = "picPhoto"
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(8, 306)
        Me.lblNotes.Size = New System.Drawing.Size(264, 18)
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.Name = "lblNotes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(8, 326)
        Me.txtNotes.Multiline = True
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(264, 260)
        Me.txtNotes.Name = "txtNotes"
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        Me.Controls.Add(Me.rtfEdit)
        Me.Controls.Add(Me.pnlClient)
        Me.Controls.Add(Me.pnlButtons)
        Me.pnlButtons.Controls.Add(Me.btnPrint)
        Me.pnlButtons.Controls.Add(Me.btnHelp)
        Me.pnlButtons.Controls.Add(Me.btnDone)
        Me.pnlClient.Controls.Add(Me.lblClient)
        Me.pnlClient.Controls.Add(Me.picPhoto)
        Me.pnlClient.Controls.Add(Me.lblNotes)
        Me.pnlClient.Controls.Add(Me.txtNotes)
        CType(Me.pnlClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlButtons, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frmClients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.Name = "frmClients"
        Me.Text = "Clients"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents pnlClient As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlButtons As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblClient As DevExpress.XtraEditors.LabelControl
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lblNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink

End Class
