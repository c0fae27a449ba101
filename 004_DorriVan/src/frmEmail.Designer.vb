<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmail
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
        Me.lblTo = New DevExpress.XtraEditors.LabelControl()
        Me.txtTo = New DevExpress.XtraEditors.TextEdit()
        Me.lblSubject = New DevExpress.XtraEditors.LabelControl()
        Me.txtSubject = New DevExpress.XtraEditors.TextEdit()
        Me.lblAttachment = New DevExpress.XtraEditors.LabelControl()
        Me.txtAttachment = New DevExpress.XtraEditors.TextEdit()
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.btnSend = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(12, 16)
        Me.lblTo.Size = New System.Drawing.Size(80, 18)
        Me.lblTo.Text = "To"
        Me.lblTo.Name = "lblTo"
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(100, 14)
        Me.txtTo.Size = New System.Drawing.Size(400, 20)
        Me.txtTo.Name = "txtTo"
        '
        'lblSubject
        '
        Me.lblSubject.Location = New System.Drawing.Point(12, 44)
        Me.lblSubject.Size = New System.Drawing.Size(80, 18)
        Me.lblSubject.Text = "Subject"
        Me.lblSubject.Name = "lblSubject"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(100, 42)
        Me.txtSubject.Size = New System.Drawing.Size(400, 20)
        Me.txtSubject.Name = "txtSubject"
        '
        'lblAttachment
        '
        Me.lblAttachment.Location = New System.Drawing.Point(12, 72)
        Me.lblAttachment.Size = New System.Drawing.Size(80, 18)
        Me.lblAttachment.Text = "Attachment"
        Me.lblAttachment.Name = "lblAttachment"
        '
        'txtAttachment
        '
        Me.txtAttachment.Location = New System.Drawing.Point(100, 70)
        Me.txtAttachment.Size = New System.Drawing.Size(400, 20)
        Me.txtAttachment.ReadOnly = True
        Me.txtAttachment.Name = "txtAttachment"
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 100)
        Me.lblMessage.Size = New System.Drawing.Size(80, 18)
        Me.lblMessage.Text = "Message"
        Me.lblMessage.Name = "lblMessage"
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(100, 98)
        Me.txtMessage.Size = New System.Drawing.Size(400, 140)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(294, 252)
        Me.btnSend.Size = New System.Drawing.Size(100, 26)
        Me.btnSend.Text = "Send"
        Me.btnSend.Name = "btnSend"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(400, 252)
        Me.btnCancel.Size = New System.Drawing.Size(100, 26)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Name = "btnCancel"
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.lblAttachment)
        Me.Controls.Add(Me.txtAttachment)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnCancel)
        '
        'frmEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 290)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmEmail"
        Me.Text = "E-mail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSubject As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubject As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAttachment As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAttachment As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton

End Class
