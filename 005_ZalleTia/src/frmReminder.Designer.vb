<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReminder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReminder))
        Me.imgIcon = New System.Windows.Forms.PictureBox()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btn0 = New System.Windows.Forms.Button()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'imgIcon
        '
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Location = New System.Drawing.Point(10, 10)
        Me.imgIcon.Size = New System.Drawing.Size(32, 32)
        Me.imgIcon.TabIndex = 0
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "Info")
        Me.imgList.Images.SetKeyName(1, "Ok")
        Me.imgList.Images.SetKeyName(2, "Question")
        '
        'lblInfo
        '
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Location = New System.Drawing.Point(55, 10)
        Me.lblInfo.Size = New System.Drawing.Size(355, 60)
        Me.lblInfo.TabIndex = 1
        '
        'btn0
        '
        Me.btn0.Name = "btn0"
        Me.btn0.Location = New System.Drawing.Point(330, 90)
        Me.btn0.Size = New System.Drawing.Size(80, 28)
        Me.btn0.TabIndex = 2
        Me.btn0.Text = "Ok"
        '
        'btn1
        '
        Me.btn1.Name = "btn1"
        Me.btn1.Location = New System.Drawing.Point(240, 90)
        Me.btn1.Size = New System.Drawing.Size(80, 28)
        Me.btn1.TabIndex = 3
        Me.btn1.Text = "Yes"
        '
        'btn2
        '
        Me.btn2.Name = "btn2"
        Me.btn2.Location = New System.Drawing.Point(330, 90)
        Me.btn2.Size = New System.Drawing.Size(80, 28)
        Me.btn2.TabIndex = 4
        Me.btn2.Text = "No"
        '
        'frmReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 130)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.imgIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reminder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents imgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
End Class
