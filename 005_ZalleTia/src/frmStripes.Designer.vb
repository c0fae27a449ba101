<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStripes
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
        Me.lblStripes = New System.Windows.Forms.Label()
        Me.lstStripes = New System.Windows.Forms.ListBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtStripeName = New System.Windows.Forms.TextBox()
        Me.lblRepeatWidth = New System.Windows.Forms.Label()
        Me.txtRepeatWidth = New System.Windows.Forms.TextBox()
        Me.lblRepeatLength = New System.Windows.Forms.Label()
        Me.txtRepeatLength = New System.Windows.Forms.TextBox()
        Me.lblNumV = New System.Windows.Forms.Label()
        Me.txtNumVStripes = New System.Windows.Forms.TextBox()
        Me.lblNumH = New System.Windows.Forms.Label()
        Me.txtNumHStripes = New System.Windows.Forms.TextBox()
        Me.lblWidths = New System.Windows.Forms.Label()
        Me.lblLengths = New System.Windows.Forms.Label()
        Me.txtWidth0 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth0 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength0 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength0 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth1 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth1 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength1 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength1 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth2 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth2 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength2 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength2 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth3 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth3 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength3 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength3 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth4 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth4 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength4 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength4 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth5 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth5 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength5 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength5 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth6 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth6 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength6 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength6 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth7 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth7 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength7 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength7 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth8 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth8 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength8 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength8 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtWidth9 = New FocusedTextBox.FocusedTextBox()
        Me.cboWidth9 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtLength9 = New FocusedTextBox.FocusedTextBox()
        Me.cboLength9 = New DevExpress.XtraEditors.ColorEdit()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStripes
        '
        Me.lblStripes.Name = "lblStripes"
        Me.lblStripes.Location = New System.Drawing.Point(10, 10)
        Me.lblStripes.Size = New System.Drawing.Size(180, 18)
        Me.lblStripes.TabIndex = 0
        Me.lblStripes.Text = "Stripes/Plaids:"
        '
        'lstStripes
        '
        Me.lstStripes.Name = "lstStripes"
        Me.lstStripes.Location = New System.Drawing.Point(10, 30)
        Me.lstStripes.Size = New System.Drawing.Size(180, 200)
        Me.lstStripes.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.Name = "lblName"
        Me.lblName.Location = New System.Drawing.Point(10, 240)
        Me.lblName.Size = New System.Drawing.Size(180, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Stripe/plaid name:"
        '
        'txtStripeName
        '
        Me.txtStripeName.Name = "txtStripeName"
        Me.txtStripeName.Location = New System.Drawing.Point(10, 258)
        Me.txtStripeName.Size = New System.Drawing.Size(180, 20)
        Me.txtStripeName.TabIndex = 1
        '
        'lblRepeatWidth
        '
        Me.lblRepeatWidth.Name = "lblRepeatWidth"
        Me.lblRepeatWidth.Location = New System.Drawing.Point(10, 288)
        Me.lblRepeatWidth.Size = New System.Drawing.Size(110, 18)
        Me.lblRepeatWidth.TabIndex = 0
        Me.lblRepeatWidth.Text = "Repeat width:"
        '
        'txtRepeatWidth
        '
        Me.txtRepeatWidth.Name = "txtRepeatWidth"
        Me.txtRepeatWidth.Location = New System.Drawing.Point(125, 285)
        Me.txtRepeatWidth.Size = New System.Drawing.Size(65, 20)
        Me.txtRepeatWidth.TabIndex = 2
        '
        'lblRepeatLength
        '
        Me.lblRepeatLength.Name = "lblRepeatLength"
        Me.lblRepeatLength.Location = New System.Drawing.Point(10, 314)
        Me.lblRepeatLength.Size = New System.Drawing.Size(110, 18)
        Me.lblRepeatLength.TabIndex = 0
        Me.lblRepeatLength.Text = "Repeat length:"
        '
        'txtRepeatLength
        '
        Me.txtRepeatLength.Name = "txtRepeatLength"
        Me.txtRepeatLength.Location = New System.Drawing.Point(125, 311)
        Me.txtRepeatLength.Size = New System.Drawing.Size(65, 20)
        Me.txtRepeatLength.TabIndex = 3
        '
        'lblNumV
        '
        Me.lblNumV.Name = "lblNumV"
        Me.lblNumV.Location = New System.Drawing.Point(10, 340)
        Me.lblNumV.Size = New System.Drawing.Size(110, 18)
        Me.lblNumV.TabIndex = 0
        Me.lblNumV.Text = "Vertical stripes:"
        '
        'txtNumVStripes
        '
        Me.txtNumVStripes.Name = "txtNumVStripes"
        Me.txtNumVStripes.Location = New System.Drawing.Point(125, 337)
        Me.txtNumVStripes.Size = New System.Drawing.Size(65, 20)
        Me.txtNumVStripes.TabIndex = 4
        '
        'lblNumH
        '
        Me.lblNumH.Name = "lblNumH"
        Me.lblNumH.Location = New System.Drawing.Point(10, 366)
        Me.lblNumH.Size = New System.Drawing.Size(110, 18)
        Me.lblNumH.TabIndex = 0
        Me.lblNumH.Text = "Horizontal stripes:"
        '
        'txtNumHStripes
        '
        Me.txtNumHStripes.Name = "txtNumHStripes"
        Me.txtNumHStripes.Location = New System.Drawing.Point(125, 363)
        Me.txtNumHStripes.Size = New System.Drawing.Size(65, 20)
        Me.txtNumHStripes.TabIndex = 5
        '
        'lblWidths
        '
        Me.lblWidths.Name = "lblWidths"
        Me.lblWidths.Location = New System.Drawing.Point(205, 10)
        Me.lblWidths.Size = New System.Drawing.Size(150, 18)
        Me.lblWidths.TabIndex = 0
        Me.lblWidths.Text = "Vertical stripes (width)"
        '
        'lblLengths
        '
        Me.lblLengths.Name = "lblLengths"
        Me.lblLengths.Location = New System.Drawing.Point(365, 10)
        Me.lblLengths.Size = New System.Drawing.Size(150, 18)
        Me.lblLengths.TabIndex = 0
        Me.lblLengths.Text = "Horizontal stripes (length)"
        '
        'txtWidth0
        '
        Me.txtWidth0.Name = "txtWidth0"
        Me.txtWidth0.Location = New System.Drawing.Point(205, 32)
        Me.txtWidth0.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth0.TabIndex = 10
        '
        'cboWidth0
        '
        Me.cboWidth0.Name = "cboWidth0"
        Me.cboWidth0.Location = New System.Drawing.Point(270, 32)
        Me.cboWidth0.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth0.TabIndex = 20
        '
        'txtLength0
        '
        Me.txtLength0.Name = "txtLength0"
        Me.txtLength0.Location = New System.Drawing.Point(365, 32)
        Me.txtLength0.Size = New System.Drawing.Size(60, 20)
        Me.txtLength0.TabIndex = 30
        '
        'cboLength0
        '
        Me.cboLength0.Name = "cboLength0"
        Me.cboLength0.Location = New System.Drawing.Point(430, 32)
        Me.cboLength0.Size = New System.Drawing.Size(85, 20)
        Me.cboLength0.TabIndex = 40
        '
        'txtWidth1
        '
        Me.txtWidth1.Name = "txtWidth1"
        Me.txtWidth1.Location = New System.Drawing.Point(205, 60)
        Me.txtWidth1.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth1.TabIndex = 11
        '
        'cboWidth1
        '
        Me.cboWidth1.Name = "cboWidth1"
        Me.cboWidth1.Location = New System.Drawing.Point(270, 60)
        Me.cboWidth1.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth1.TabIndex = 21
        '
        'txtLength1
        '
        Me.txtLength1.Name = "txtLength1"
        Me.txtLength1.Location = New System.Drawing.Point(365, 60)
        Me.txtLength1.Size = New System.Drawing.Size(60, 20)
        Me.txtLength1.TabIndex = 31
        '
        'cboLength1
        '
        Me.cboLength1.Name = "cboLength1"
        Me.cboLength1.Location = New System.Drawing.Point(430, 60)
        Me.cboLength1.Size = New System.Drawing.Size(85, 20)
        Me.cboLength1.TabIndex = 41
        '
        'txtWidth2
        '
        Me.txtWidth2.Name = "txtWidth2"
        Me.txtWidth2.Location = New System.Drawing.Point(205, 88)
        Me.txtWidth2.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth2.TabIndex = 12
        '
        'cboWidth2
        '
        Me.cboWidth2.Name = "cboWidth2"
        Me.cboWidth2.Location = New System.Drawing.Point(270, 88)
        Me.cboWidth2.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth2.TabIndex = 22
        '
        'txtLength2
        '
        Me.txtLength2.Name = "txtLength2"
        Me.txtLength2.Location = New System.Drawing.Point(365, 88)
        Me.txtLength2.Size = New System.Drawing.Size(60, 20)
        Me.txtLength2.TabIndex = 32
        '
        'cboLength2
        '
        Me.cboLength2.Name = "cboLength2"
        Me.cboLength2.Location = New System.Drawing.Point(430, 88)
        Me.cboLength2.Size = New System.Drawing.Size(85, 20)
        Me.cboLength2.TabIndex = 42
        '
        'txtWidth3
        '
        Me.txtWidth3.Name = "txtWidth3"
        Me.txtWidth3.Location = New System.Drawing.Point(205, 116)
        Me.txtWidth3.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth3.TabIndex = 13
        '
        'cboWidth3
        '
        Me.cboWidth3.Name = "cboWidth3"
        Me.cboWidth3.Location = New System.Drawing.Point(270, 116)
        Me.cboWidth3.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth3.TabIndex = 23
        '
        'txtLength3
        '
        Me.txtLength3.Name = "txtLength3"
        Me.txtLength3.Location = New System.Drawing.Point(365, 116)
        Me.txtLength3.Size = New System.Drawing.Size(60, 20)
        Me.txtLength3.TabIndex = 33
        '
        'cboLength3
        '
        Me.cboLength3.Name = "cboLength3"
        Me.cboLength3.Location = New System.Drawing.Point(430, 116)
        Me.cboLength3.Size = New System.Drawing.Size(85, 20)
        Me.cboLength3.TabIndex = 43
        '
        'txtWidth4
        '
        Me.txtWidth4.Name = "txtWidth4"
        Me.txtWidth4.Location = New System.Drawing.Point(205, 144)
        Me.txtWidth4.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth4.TabIndex = 14
        '
        'cboWidth4
        '
        Me.cboWidth4.Name = "cboWidth4"
        Me.cboWidth4.Location = New System.Drawing.Point(270, 144)
        Me.cboWidth4.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth4.TabIndex = 24
        '
        'txtLength4
        '
        Me.txtLength4.Name = "txtLength4"
        Me.txtLength4.Location = New System.Drawing.Point(365, 144)
        Me.txtLength4.Size = New System.Drawing.Size(60, 20)
        Me.txtLength4.TabIndex = 34
        '
        'cboLength4
        '
        Me.cboLength4.Name = "cboLength4"
        Me.cboLength4.Location = New System.Drawing.Point(430, 144)
        Me.cboLength4.Size = New System.Drawing.Size(85, 20)
        Me.cboLength4.TabIndex = 44
        '
        'txtWidth5
        '
        Me.txtWidth5.Name = "txtWidth5"
        Me.txtWidth5.Location = New System.Drawing.Point(205, 172)
        Me.txtWidth5.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth5.TabIndex = 15
        '
        'cboWidth5
        '
        Me.cboWidth5.Name = "cboWidth5"
        Me.cboWidth5.Location = New System.Drawing.Point(270, 172)
        Me.cboWidth5.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth5.TabIndex = 25
        '
        'txtLength5
        '
        Me.txtLength5.Name = "txtLength5"
        Me.txtLength5.Location = New System.Drawing.Point(365, 172)
        Me.txtLength5.Size = New System.Drawing.Size(60, 20)
        Me.txtLength5.TabIndex = 35
        '
        'cboLength5
        '
        Me.cboLength5.Name = "cboLength5"
        Me.cboLength5.Location = New System.Drawing.Point(430, 172)
        Me.cboLength5.Size = New System.Drawing.Size(85, 20)
        Me.cboLength5.TabIndex = 45
        '
        'txtWidth6
        '
        Me.txtWidth6.Name = "txtWidth6"
        Me.txtWidth6.Location = New System.Drawing.Point(205, 200)
        Me.txtWidth6.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth6.TabIndex = 16
        '
        'cboWidth6
        '
        Me.cboWidth6.Name = "cboWidth6"
        Me.cboWidth6.Location = New System.Drawing.Point(270, 200)
        Me.cboWidth6.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth6.TabIndex = 26
        '
        'txtLength6
        '
        Me.txtLength6.Name = "txtLength6"
        Me.txtLength6.Location = New System.Drawing.Point(365, 200)
        Me.txtLength6.Size = New System.Drawing.Size(60, 20)
        Me.txtLength6.TabIndex = 36
        '
        'cboLength6
        '
        Me.cboLength6.Name = "cboLength6"
        Me.cboLength6.Location = New System.Drawing.Point(430, 200)
        Me.cboLength6.Size = New System.Drawing.Size(85, 20)
        Me.cboLength6.TabIndex = 46
        '
        'txtWidth7
        '
        Me.txtWidth7.Name = "txtWidth7"
        Me.txtWidth7.Location = New System.Drawing.Point(205, 228)
        Me.txtWidth7.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth7.TabIndex = 17
        '
        'cboWidth7
        '
        Me.cboWidth7.Name = "cboWidth7"
        Me.cboWidth7.Location = New System.Drawing.Point(270, 228)
        Me.cboWidth7.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth7.TabIndex = 27
        '
        'txtLength7
        '
        Me.txtLength7.Name = "txtLength7"
        Me.txtLength7.Location = New System.Drawing.Point(365, 228)
        Me.txtLength7.Size = New System.Drawing.Size(60, 20)
        Me.txtLength7.TabIndex = 37
        '
        'cboLength7
        '
        Me.cboLength7.Name = "cboLength7"
        Me.cboLength7.Location = New System.Drawing.Point(430, 228)
        Me.cboLength7.Size = New System.Drawing.Size(85, 20)
        Me.cboLength7.TabIndex = 47
        '
        'txtWidth8
        '
        Me.txtWidth8.Name = "txtWidth8"
        Me.txtWidth8.Location = New System.Drawing.Point(205, 256)
        Me.txtWidth8.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth8.TabIndex = 18
        '
        'cboWidth8
        '
        Me.cboWidth8.Name = "cboWidth8"
        Me.cboWidth8.Location = New System.Drawing.Point(270, 256)
        Me.cboWidth8.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth8.TabIndex = 28
        '
        'txtLength8
        '
        Me.txtLength8.Name = "txtLength8"
        Me.txtLength8.Location = New System.Drawing.Point(365, 256)
        Me.txtLength8.Size = New System.Drawing.Size(60, 20)
        Me.txtLength8.TabIndex = 38
        '
        'cboLength8
        '
        Me.cboLength8.Name = "cboLength8"
        Me.cboLength8.Location = New System.Drawing.Point(430, 256)
        Me.cboLength8.Size = New System.Drawing.Size(85, 20)
        Me.cboLength8.TabIndex = 48
        '
        'txtWidth9
        '
        Me.txtWidth9.Name = "txtWidth9"
        Me.txtWidth9.Location = New System.Drawing.Point(205, 284)
        Me.txtWidth9.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth9.TabIndex = 19
        '
        'cboWidth9
        '
        Me.cboWidth9.Name = "cboWidth9"
        Me.cboWidth9.Location = New System.Drawing.Point(270, 284)
        Me.cboWidth9.Size = New System.Drawing.Size(85, 20)
        Me.cboWidth9.TabIndex = 29
        '
        'txtLength9
        '
        Me.txtLength9.Name = "txtLength9"
        Me.txtLength9.Location = New System.Drawing.Point(365, 284)
        Me.txtLength9.Size = New System.Drawing.Size(60, 20)
        Me.txtLength9.TabIndex = 39
        '
        'cboLength9
        '
        Me.cboLength9.Name = "cboLength9"
        Me.cboLength9.Location = New System.Drawing.Point(430, 284)
        Me.cboLength9.Size = New System.Drawing.Size(85, 20)
        Me.cboLength9.TabIndex = 49
        '
        'CAD1
        '
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Location = New System.Drawing.Point(530, 10)
        Me.CAD1.Size = New System.Drawing.Size(300, 340)
        Me.CAD1.TabIndex = 50
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'btnPreview
        '
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Location = New System.Drawing.Point(380, 365)
        Me.btnPreview.Size = New System.Drawing.Size(85, 28)
        Me.btnPreview.TabIndex = 60
        Me.btnPreview.Text = "Preview"
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Location = New System.Drawing.Point(470, 365)
        Me.btnSave.Size = New System.Drawing.Size(85, 28)
        Me.btnSave.TabIndex = 61
        Me.btnSave.Text = "Save"
        '
        'btnDelete
        '
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Location = New System.Drawing.Point(560, 365)
        Me.btnDelete.Size = New System.Drawing.Size(85, 28)
        Me.btnDelete.TabIndex = 62
        Me.btnDelete.Text = "Delete"
        '
        'btnClear
        '
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Location = New System.Drawing.Point(650, 365)
        Me.btnClear.Size = New System.Drawing.Size(85, 28)
        Me.btnClear.TabIndex = 63
        Me.btnClear.Text = "Clear"
        '
        'btnDone
        '
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Location = New System.Drawing.Point(740, 365)
        Me.btnDone.Size = New System.Drawing.Size(85, 28)
        Me.btnDone.TabIndex = 64
        Me.btnDone.Text = "Done"
        '
        'frmStripes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 405)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.cboLength9)
        Me.Controls.Add(Me.txtLength9)
        Me.Controls.Add(Me.cboWidth9)
        Me.Controls.Add(Me.txtWidth9)
        Me.Controls.Add(Me.cboLength8)
        Me.Controls.Add(Me.txtLength8)
        Me.Controls.Add(Me.cboWidth8)
        Me.Controls.Add(Me.txtWidth8)
        Me.Controls.Add(Me.cboLength7)
        Me.Controls.Add(Me.txtLength7)
        Me.Controls.Add(Me.cboWidth7)
        Me.Controls.Add(Me.txtWidth7)
        Me.Controls.Add(Me.cboLength6)
        Me.Controls.Add(Me.txtLength6)
        Me.Controls.Add(Me.cboWidth6)
        Me.Controls.Add(Me.txtWidth6)
        Me.Controls.Add(Me.cboLength5)
        Me.Controls.Add(Me.txtLength5)
        Me.Controls.Add(Me.cboWidth5)
        Me.Controls.Add(Me.txtWidth5)
        Me.Controls.Add(Me.cboLength4)
        Me.Controls.Add(Me.txtLength4)
        Me.Controls.Add(Me.cboWidth4)
        Me.Controls.Add(Me.txtWidth4)
        Me.Controls.Add(Me.cboLength3)
        Me.Controls.Add(Me.txtLength3)
        Me.Controls.Add(Me.cboWidth3)
        Me.Controls.Add(Me.txtWidth3)
        Me.Controls.Add(Me.cboLength2)
        Me.Controls.Add(Me.txtLength2)
        Me.Controls.Add(Me.cboWidth2)
        Me.Controls.Add(Me.txtWidth2)
        Me.Controls.Add(Me.cboLength1)
        Me.Controls.Add(Me.txtLength1)
        Me.Controls.Add(Me.cboWidth1)
        Me.Controls.Add(Me.txtWidth1)
        Me.Controls.Add(Me.cboLength0)
        Me.Controls.Add(Me.txtLength0)
        Me.Controls.Add(Me.cboWidth0)
        Me.Controls.Add(Me.txtWidth0)
        Me.Controls.Add(Me.lblLengths)
        Me.Controls.Add(Me.lblWidths)
        Me.Controls.Add(Me.txtNumHStripes)
        Me.Controls.Add(Me.lblNumH)
        Me.Controls.Add(Me.txtNumVStripes)
        Me.Controls.Add(Me.lblNumV)
        Me.Controls.Add(Me.txtRepeatLength)
        Me.Controls.Add(Me.lblRepeatLength)
        Me.Controls.Add(Me.txtRepeatWidth)
        Me.Controls.Add(Me.lblRepeatWidth)
        Me.Controls.Add(Me.txtStripeName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lstStripes)
        Me.Controls.Add(Me.lblStripes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStripes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stripe/Plaid Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStripes As System.Windows.Forms.Label
    Friend WithEvents lstStripes As System.Windows.Forms.ListBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtStripeName As System.Windows.Forms.TextBox
    Friend WithEvents lblRepeatWidth As System.Windows.Forms.Label
    Friend WithEvents txtRepeatWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblRepeatLength As System.Windows.Forms.Label
    Friend WithEvents txtRepeatLength As System.Windows.Forms.TextBox
    Friend WithEvents lblNumV As System.Windows.Forms.Label
    Friend WithEvents txtNumVStripes As System.Windows.Forms.TextBox
    Friend WithEvents lblNumH As System.Windows.Forms.Label
    Friend WithEvents txtNumHStripes As System.Windows.Forms.TextBox
    Friend WithEvents lblWidths As System.Windows.Forms.Label
    Friend WithEvents lblLengths As System.Windows.Forms.Label
    Friend WithEvents txtWidth0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth0 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength0 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth3 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength3 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth4 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength4 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth5 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength5 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth6 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength6 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth7 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength7 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth8 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength8 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtWidth9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboWidth9 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtLength9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboLength9 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
End Class
