<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReminder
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
        Me.imgIcon = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btn0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.imgIcon.Location = New System.Drawing.Point(10, 10)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(32, 32)
        Me.Controls.Add(Me.imgIcon)
        Me.lblInfo.Location = New System.Drawing.Point(10, 48)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(330, 60)
        Me.lblInfo.Text = ""
        Me.Controls.Add(Me.lblInfo)
        Me.btn0.Location = New System.Drawing.Point(10, 112)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(330, 28)
        Me.btn0.Text = "OK"
        Me.Controls.Add(Me.btn0)
        Me.btn1.Location = New System.Drawing.Point(10, 146)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(330, 28)
        Me.btn1.Text = "Yes"
        Me.Controls.Add(Me.btn1)
        Me.btn2.Location = New System.Drawing.Point(10, 180)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(330, 28)
        Me.btn2.Text = "No"
        Me.Controls.Add(Me.btn2)
        Me.imgList = New System.Windows.Forms.ImageList()
        Me.imgList.ImageSize = New System.Drawing.Size(32, 32)
        Me.imgList.Images.Add(System.Drawing.SystemIcons.Warning.ToBitmap())
        Me.imgList.Images.Add(System.Drawing.SystemIcons.Information.ToBitmap())
        Me.imgList.Images.Add(System.Drawing.SystemIcons.Question.ToBitmap())
        '
        'frmReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 224)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmReminder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reminder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents imgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btn0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imgList As System.Windows.Forms.ImageList
End Class
