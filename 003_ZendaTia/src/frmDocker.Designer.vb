<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocker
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
        Me.fraCO = New DevExpress.XtraEditors.GroupControl()
        Me.lblCO = New DevExpress.XtraEditors.LabelControl()
        Me.txtCO = New FocusedTextBox.FocusedTextBox()
        Me.cmdCOApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraDT = New DevExpress.XtraEditors.GroupControl()
        Me.lblDT = New DevExpress.XtraEditors.LabelControl()
        Me.txtDT = New FocusedTextBox.FocusedTextBox()
        Me.optDT0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optDT1 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdDTApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraFD = New DevExpress.XtraEditors.GroupControl()
        Me.lblFD = New DevExpress.XtraEditors.LabelControl()
        Me.txtFD = New FocusedTextBox.FocusedTextBox()
        Me.optFD0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFD1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFD2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFD3 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdFDApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraFI = New DevExpress.XtraEditors.GroupControl()
        Me.lblFIColorEdit = New DevExpress.XtraEditors.LabelControl()
        Me.cboFIColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.cmdFIApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraGR = New DevExpress.XtraEditors.GroupControl()
        Me.lblGR0 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGR0 = New FocusedTextBox.FocusedTextBox()
        Me.lblGR1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGR1 = New FocusedTextBox.FocusedTextBox()
        Me.lblGR2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGR2 = New FocusedTextBox.FocusedTextBox()
        Me.lblGR3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGR3 = New FocusedTextBox.FocusedTextBox()
        Me.cmdGRApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraLP = New DevExpress.XtraEditors.GroupControl()
        Me.lblLP0 = New DevExpress.XtraEditors.LabelControl()
        Me.txtLP0 = New FocusedTextBox.FocusedTextBox()
        Me.cmdLP0Apply = New DevExpress.XtraEditors.SimpleButton()
        Me.lblLP1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtLP1 = New FocusedTextBox.FocusedTextBox()
        Me.cmdLP1Apply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraMD = New DevExpress.XtraEditors.GroupControl()
        Me.lblMD = New DevExpress.XtraEditors.LabelControl()
        Me.txtMD = New FocusedTextBox.FocusedTextBox()
        Me.cmdMDApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraMT = New DevExpress.XtraEditors.GroupControl()
        Me.lblMT0 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMT0 = New FocusedTextBox.FocusedTextBox()
        Me.lblMT1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMT1 = New FocusedTextBox.FocusedTextBox()
        Me.cmdMTApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraOF = New DevExpress.XtraEditors.GroupControl()
        Me.lblOF = New DevExpress.XtraEditors.LabelControl()
        Me.txtOF = New FocusedTextBox.FocusedTextBox()
        Me.cmdOFApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraRA = New DevExpress.XtraEditors.GroupControl()
        Me.lblRA = New DevExpress.XtraEditors.LabelControl()
        Me.txtRA = New FocusedTextBox.FocusedTextBox()
        Me.cmdRAApply = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRA0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRA1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRA2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRA3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRA4 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRA5 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRA6 = New DevExpress.XtraEditors.SimpleButton()
        Me.fraRC = New DevExpress.XtraEditors.GroupControl()
        Me.lblRCDeg = New DevExpress.XtraEditors.LabelControl()
        Me.txtRCDeg = New FocusedTextBox.FocusedTextBox()
        Me.lblRCCopies = New DevExpress.XtraEditors.LabelControl()
        Me.txtRCCopies = New FocusedTextBox.FocusedTextBox()
        Me.cmdRCApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraRN = New DevExpress.XtraEditors.GroupControl()
        Me.lblRN = New DevExpress.XtraEditors.LabelControl()
        Me.txtRN = New FocusedTextBox.FocusedTextBox()
        Me.cmdRNApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraRU = New DevExpress.XtraEditors.GroupControl()
        Me.lblRU = New DevExpress.XtraEditors.LabelControl()
        Me.txtRU = New FocusedTextBox.FocusedTextBox()
        Me.optRU0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRU1 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdRUApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSE = New DevExpress.XtraEditors.GroupControl()
        Me.cmdSE0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSE1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSE2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSE3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSEApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSG = New DevExpress.XtraEditors.GroupControl()
        Me.lblSG = New DevExpress.XtraEditors.LabelControl()
        Me.txtSG = New FocusedTextBox.FocusedTextBox()
        Me.cmdSGApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSK = New DevExpress.XtraEditors.GroupControl()
        Me.lblSK = New DevExpress.XtraEditors.LabelControl()
        Me.txtSK = New FocusedTextBox.FocusedTextBox()
        Me.lblSKTextHeight = New DevExpress.XtraEditors.LabelControl()
        Me.txtSKTextHeight = New FocusedTextBox.FocusedTextBox()
        Me.cmdSKApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSL = New DevExpress.XtraEditors.GroupControl()
        Me.lblSL = New DevExpress.XtraEditors.LabelControl()
        Me.txtSL = New FocusedTextBox.FocusedTextBox()
        Me.chkSLMitre = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdSLApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSQ = New DevExpress.XtraEditors.GroupControl()
        Me.lblSQ = New DevExpress.XtraEditors.LabelControl()
        Me.txtSQ = New FocusedTextBox.FocusedTextBox()
        Me.cmdSQApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSS = New DevExpress.XtraEditors.GroupControl()
        Me.lblSS = New DevExpress.XtraEditors.LabelControl()
        Me.txtSS = New FocusedTextBox.FocusedTextBox()
        Me.optSS0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSS1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSS2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSS3 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdSSApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSV = New DevExpress.XtraEditors.GroupControl()
        Me.lblSV = New DevExpress.XtraEditors.LabelControl()
        Me.txtSV = New FocusedTextBox.FocusedTextBox()
        Me.optSV0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optSV1 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdSVApply = New DevExpress.XtraEditors.SimpleButton()
        Me.fraSZ = New DevExpress.XtraEditors.GroupControl()
        Me.lblSZ0 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSZ0 = New FocusedTextBox.FocusedTextBox()
        Me.lblSZ1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSZ1 = New FocusedTextBox.FocusedTextBox()
        Me.cmdSZ1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSZ2 = New DevExpress.XtraEditors.SimpleButton()
        Me.fraTEChange = New DevExpress.XtraEditors.GroupControl()
        Me.lblTEChangeFont = New DevExpress.XtraEditors.LabelControl()
        Me.cboTEChangeFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblTEChangeHeight = New DevExpress.XtraEditors.LabelControl()
        Me.cboTEChangeHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblTEChangeRotation = New DevExpress.XtraEditors.LabelControl()
        Me.txtTEChangeRotation = New FocusedTextBox.FocusedTextBox()
        Me.lblTEColorEdit = New DevExpress.XtraEditors.LabelControl()
        Me.cboTEColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.cmdTEApply = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'fraCO
        '
        Me.lblCO.Location = New System.Drawing.Point(10, 33)
        Me.lblCO.Name = "lblCO"
        Me.lblCO.Size = New System.Drawing.Size(120, 16)
        Me.lblCO.Text = "Number of copies"
        Me.fraCO.Controls.Add(Me.lblCO)
        Me.txtCO.Location = New System.Drawing.Point(140, 30)
        Me.txtCO.Name = "txtCO"
        Me.txtCO.Size = New System.Drawing.Size(70, 22)
        Me.txtCO.Text = "1"
        Me.fraCO.Controls.Add(Me.txtCO)
        Me.cmdCOApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdCOApply.Name = "cmdCOApply"
        Me.cmdCOApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdCOApply.Text = "Apply"
        Me.fraCO.Controls.Add(Me.cmdCOApply)
        Me.fraCO.Location = New System.Drawing.Point(4, 4)
        Me.fraCO.Name = "fraCO"
        Me.fraCO.Size = New System.Drawing.Size(220, 100)
        Me.fraCO.Text = "Copy Objects"
        Me.fraCO.Visible = False
        '
        'fraDT
        '
        Me.lblDT.Location = New System.Drawing.Point(10, 33)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(120, 16)
        Me.lblDT.Text = "Percent of dart"
        Me.fraDT.Controls.Add(Me.lblDT)
        Me.txtDT.Location = New System.Drawing.Point(140, 30)
        Me.txtDT.Name = "txtDT"
        Me.txtDT.Size = New System.Drawing.Size(70, 22)
        Me.txtDT.Text = "100"
        Me.fraDT.Controls.Add(Me.txtDT)
        Me.optDT0.Location = New System.Drawing.Point(10, 60)
        Me.optDT0.Name = "optDT0"
        Me.optDT0.Properties.Caption = "Counter-clockwise"
        Me.optDT0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDT0.Properties.RadioGroupIndex = 1
        Me.optDT0.Size = New System.Drawing.Size(200, 20)
        Me.fraDT.Controls.Add(Me.optDT0)
        Me.optDT1.Location = New System.Drawing.Point(10, 84)
        Me.optDT1.Name = "optDT1"
        Me.optDT1.Properties.Caption = "Clockwise"
        Me.optDT1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDT1.Properties.RadioGroupIndex = 1
        Me.optDT1.Size = New System.Drawing.Size(200, 20)
        Me.fraDT.Controls.Add(Me.optDT1)
        Me.cmdDTApply.Location = New System.Drawing.Point(10, 108)
        Me.cmdDTApply.Name = "cmdDTApply"
        Me.cmdDTApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdDTApply.Text = "Apply"
        Me.fraDT.Controls.Add(Me.cmdDTApply)
        Me.fraDT.Location = New System.Drawing.Point(4, 4)
        Me.fraDT.Name = "fraDT"
        Me.fraDT.Size = New System.Drawing.Size(220, 148)
        Me.fraDT.Text = "Dart Transfer"
        Me.fraDT.Visible = False
        '
        'fraFD
        '
        Me.lblFD.Location = New System.Drawing.Point(10, 33)
        Me.lblFD.Name = "lblFD"
        Me.lblFD.Size = New System.Drawing.Size(120, 16)
        Me.lblFD.Text = "Fold out distance"
        Me.fraFD.Controls.Add(Me.lblFD)
        Me.txtFD.Location = New System.Drawing.Point(140, 30)
        Me.txtFD.Name = "txtFD"
        Me.txtFD.Size = New System.Drawing.Size(70, 22)
        Me.txtFD.Text = ""
        Me.fraFD.Controls.Add(Me.txtFD)
        Me.optFD0.Location = New System.Drawing.Point(10, 60)
        Me.optFD0.Name = "optFD0"
        Me.optFD0.Properties.Caption = "Left"
        Me.optFD0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFD0.Properties.RadioGroupIndex = 2
        Me.optFD0.Size = New System.Drawing.Size(200, 20)
        Me.fraFD.Controls.Add(Me.optFD0)
        Me.optFD1.Location = New System.Drawing.Point(10, 84)
        Me.optFD1.Name = "optFD1"
        Me.optFD1.Properties.Caption = "Right"
        Me.optFD1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFD1.Properties.RadioGroupIndex = 2
        Me.optFD1.Size = New System.Drawing.Size(200, 20)
        Me.fraFD.Controls.Add(Me.optFD1)
        Me.optFD2.Location = New System.Drawing.Point(10, 108)
        Me.optFD2.Name = "optFD2"
        Me.optFD2.Properties.Caption = "Up"
        Me.optFD2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFD2.Properties.RadioGroupIndex = 2
        Me.optFD2.Size = New System.Drawing.Size(200, 20)
        Me.fraFD.Controls.Add(Me.optFD2)
        Me.optFD3.Location = New System.Drawing.Point(10, 132)
        Me.optFD3.Name = "optFD3"
        Me.optFD3.Properties.Caption = "Down"
        Me.optFD3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFD3.Properties.RadioGroupIndex = 2
        Me.optFD3.Size = New System.Drawing.Size(200, 20)
        Me.fraFD.Controls.Add(Me.optFD3)
        Me.cmdFDApply.Location = New System.Drawing.Point(10, 156)
        Me.cmdFDApply.Name = "cmdFDApply"
        Me.cmdFDApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdFDApply.Text = "Apply"
        Me.fraFD.Controls.Add(Me.cmdFDApply)
        Me.fraFD.Location = New System.Drawing.Point(4, 4)
        Me.fraFD.Name = "fraFD"
        Me.fraFD.Size = New System.Drawing.Size(220, 196)
        Me.fraFD.Text = "Fold Out"
        Me.fraFD.Visible = False
        '
        'fraFI
        '
        Me.lblFIColorEdit.Location = New System.Drawing.Point(10, 33)
        Me.lblFIColorEdit.Name = "lblFIColorEdit"
        Me.lblFIColorEdit.Size = New System.Drawing.Size(120, 16)
        Me.lblFIColorEdit.Text = "Fill color"
        Me.fraFI.Controls.Add(Me.lblFIColorEdit)
        Me.cboFIColorEdit.Location = New System.Drawing.Point(100, 30)
        Me.cboFIColorEdit.Name = "cboFIColorEdit"
        Me.cboFIColorEdit.Size = New System.Drawing.Size(110, 22)
        Me.fraFI.Controls.Add(Me.cboFIColorEdit)
        Me.cmdFIApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdFIApply.Name = "cmdFIApply"
        Me.cmdFIApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdFIApply.Text = "Apply"
        Me.fraFI.Controls.Add(Me.cmdFIApply)
        Me.fraFI.Location = New System.Drawing.Point(4, 4)
        Me.fraFI.Name = "fraFI"
        Me.fraFI.Size = New System.Drawing.Size(220, 100)
        Me.fraFI.Text = "Fill Symbol"
        Me.fraFI.Visible = False
        '
        'fraGR
        '
        Me.lblGR0.Location = New System.Drawing.Point(10, 33)
        Me.lblGR0.Name = "lblGR0"
        Me.lblGR0.Size = New System.Drawing.Size(120, 16)
        Me.lblGR0.Text = "Cell height"
        Me.fraGR.Controls.Add(Me.lblGR0)
        Me.txtGR0.Location = New System.Drawing.Point(140, 30)
        Me.txtGR0.Name = "txtGR0"
        Me.txtGR0.Size = New System.Drawing.Size(70, 22)
        Me.txtGR0.Text = "1"
        Me.fraGR.Controls.Add(Me.txtGR0)
        Me.lblGR1.Location = New System.Drawing.Point(10, 63)
        Me.lblGR1.Name = "lblGR1"
        Me.lblGR1.Size = New System.Drawing.Size(120, 16)
        Me.lblGR1.Text = "Cell width"
        Me.fraGR.Controls.Add(Me.lblGR1)
        Me.txtGR1.Location = New System.Drawing.Point(140, 60)
        Me.txtGR1.Name = "txtGR1"
        Me.txtGR1.Size = New System.Drawing.Size(70, 22)
        Me.txtGR1.Text = "1"
        Me.fraGR.Controls.Add(Me.txtGR1)
        Me.lblGR2.Location = New System.Drawing.Point(10, 93)
        Me.lblGR2.Name = "lblGR2"
        Me.lblGR2.Size = New System.Drawing.Size(120, 16)
        Me.lblGR2.Text = "Rows"
        Me.fraGR.Controls.Add(Me.lblGR2)
        Me.txtGR2.Location = New System.Drawing.Point(140, 90)
        Me.txtGR2.Name = "txtGR2"
        Me.txtGR2.Size = New System.Drawing.Size(70, 22)
        Me.txtGR2.Text = "10"
        Me.fraGR.Controls.Add(Me.txtGR2)
        Me.lblGR3.Location = New System.Drawing.Point(10, 123)
        Me.lblGR3.Name = "lblGR3"
        Me.lblGR3.Size = New System.Drawing.Size(120, 16)
        Me.lblGR3.Text = "Columns"
        Me.fraGR.Controls.Add(Me.lblGR3)
        Me.txtGR3.Location = New System.Drawing.Point(140, 120)
        Me.txtGR3.Name = "txtGR3"
        Me.txtGR3.Size = New System.Drawing.Size(70, 22)
        Me.txtGR3.Text = "10"
        Me.fraGR.Controls.Add(Me.txtGR3)
        Me.cmdGRApply.Location = New System.Drawing.Point(10, 150)
        Me.cmdGRApply.Name = "cmdGRApply"
        Me.cmdGRApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdGRApply.Text = "Apply"
        Me.fraGR.Controls.Add(Me.cmdGRApply)
        Me.fraGR.Location = New System.Drawing.Point(4, 4)
        Me.fraGR.Name = "fraGR"
        Me.fraGR.Size = New System.Drawing.Size(220, 190)
        Me.fraGR.Text = "Grid Settings"
        Me.fraGR.Visible = False
        '
        'fraLP
        '
        Me.lblLP0.Location = New System.Drawing.Point(10, 33)
        Me.lblLP0.Name = "lblLP0"
        Me.lblLP0.Size = New System.Drawing.Size(120, 16)
        Me.lblLP0.Text = "Distance"
        Me.fraLP.Controls.Add(Me.lblLP0)
        Me.txtLP0.Location = New System.Drawing.Point(140, 30)
        Me.txtLP0.Name = "txtLP0"
        Me.txtLP0.Size = New System.Drawing.Size(70, 22)
        Me.txtLP0.Text = ""
        Me.fraLP.Controls.Add(Me.txtLP0)
        Me.cmdLP0Apply.Location = New System.Drawing.Point(10, 60)
        Me.cmdLP0Apply.Name = "cmdLP0Apply"
        Me.cmdLP0Apply.Size = New System.Drawing.Size(200, 28)
        Me.cmdLP0Apply.Text = "Locate point"
        Me.fraLP.Controls.Add(Me.cmdLP0Apply)
        Me.lblLP1.Location = New System.Drawing.Point(10, 97)
        Me.lblLP1.Name = "lblLP1"
        Me.lblLP1.Size = New System.Drawing.Size(120, 16)
        Me.lblLP1.Text = "Number of pieces"
        Me.fraLP.Controls.Add(Me.lblLP1)
        Me.txtLP1.Location = New System.Drawing.Point(140, 94)
        Me.txtLP1.Name = "txtLP1"
        Me.txtLP1.Size = New System.Drawing.Size(70, 22)
        Me.txtLP1.Text = ""
        Me.fraLP.Controls.Add(Me.txtLP1)
        Me.cmdLP1Apply.Location = New System.Drawing.Point(10, 124)
        Me.cmdLP1Apply.Name = "cmdLP1Apply"
        Me.cmdLP1Apply.Size = New System.Drawing.Size(200, 28)
        Me.cmdLP1Apply.Text = "Divide"
        Me.fraLP.Controls.Add(Me.cmdLP1Apply)
        Me.fraLP.Location = New System.Drawing.Point(4, 4)
        Me.fraLP.Name = "fraLP"
        Me.fraLP.Size = New System.Drawing.Size(220, 164)
        Me.fraLP.Text = "Locate Points"
        Me.fraLP.Visible = False
        '
        'fraMD
        '
        Me.lblMD.Location = New System.Drawing.Point(10, 33)
        Me.lblMD.Name = "lblMD"
        Me.lblMD.Size = New System.Drawing.Size(120, 16)
        Me.lblMD.Text = "Distance"
        Me.fraMD.Controls.Add(Me.lblMD)
        Me.txtMD.Location = New System.Drawing.Point(140, 30)
        Me.txtMD.Name = "txtMD"
        Me.txtMD.Size = New System.Drawing.Size(70, 22)
        Me.txtMD.Text = ""
        Me.fraMD.Controls.Add(Me.txtMD)
        Me.cmdMDApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdMDApply.Name = "cmdMDApply"
        Me.cmdMDApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdMDApply.Text = "Apply"
        Me.fraMD.Controls.Add(Me.cmdMDApply)
        Me.fraMD.Location = New System.Drawing.Point(4, 4)
        Me.fraMD.Name = "fraMD"
        Me.fraMD.Size = New System.Drawing.Size(220, 100)
        Me.fraMD.Text = "Move Dart Point"
        Me.fraMD.Visible = False
        '
        'fraMT
        '
        Me.lblMT0.Location = New System.Drawing.Point(10, 33)
        Me.lblMT0.Name = "lblMT0"
        Me.lblMT0.Size = New System.Drawing.Size(120, 16)
        Me.lblMT0.Text = "First distance"
        Me.fraMT.Controls.Add(Me.lblMT0)
        Me.txtMT0.Location = New System.Drawing.Point(140, 30)
        Me.txtMT0.Name = "txtMT0"
        Me.txtMT0.Size = New System.Drawing.Size(70, 22)
        Me.txtMT0.Text = ""
        Me.fraMT.Controls.Add(Me.txtMT0)
        Me.lblMT1.Location = New System.Drawing.Point(10, 63)
        Me.lblMT1.Name = "lblMT1"
        Me.lblMT1.Size = New System.Drawing.Size(120, 16)
        Me.lblMT1.Text = "Second distance"
        Me.fraMT.Controls.Add(Me.lblMT1)
        Me.txtMT1.Location = New System.Drawing.Point(140, 60)
        Me.txtMT1.Name = "txtMT1"
        Me.txtMT1.Size = New System.Drawing.Size(70, 22)
        Me.txtMT1.Text = ""
        Me.fraMT.Controls.Add(Me.txtMT1)
        Me.cmdMTApply.Location = New System.Drawing.Point(10, 90)
        Me.cmdMTApply.Name = "cmdMTApply"
        Me.cmdMTApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdMTApply.Text = "Apply"
        Me.fraMT.Controls.Add(Me.cmdMTApply)
        Me.fraMT.Location = New System.Drawing.Point(4, 4)
        Me.fraMT.Name = "fraMT"
        Me.fraMT.Size = New System.Drawing.Size(220, 130)
        Me.fraMT.Text = "Mitre"
        Me.fraMT.Visible = False
        '
        'fraOF
        '
        Me.lblOF.Location = New System.Drawing.Point(10, 33)
        Me.lblOF.Name = "lblOF"
        Me.lblOF.Size = New System.Drawing.Size(120, 16)
        Me.lblOF.Text = "Offset distance"
        Me.fraOF.Controls.Add(Me.lblOF)
        Me.txtOF.Location = New System.Drawing.Point(140, 30)
        Me.txtOF.Name = "txtOF"
        Me.txtOF.Size = New System.Drawing.Size(70, 22)
        Me.txtOF.Text = ""
        Me.fraOF.Controls.Add(Me.txtOF)
        Me.cmdOFApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdOFApply.Name = "cmdOFApply"
        Me.cmdOFApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdOFApply.Text = "Apply"
        Me.fraOF.Controls.Add(Me.cmdOFApply)
        Me.fraOF.Location = New System.Drawing.Point(4, 4)
        Me.fraOF.Name = "fraOF"
        Me.fraOF.Size = New System.Drawing.Size(220, 100)
        Me.fraOF.Text = "Offset"
        Me.fraOF.Visible = False
        '
        'fraRA
        '
        Me.lblRA.Location = New System.Drawing.Point(10, 33)
        Me.lblRA.Name = "lblRA"
        Me.lblRA.Size = New System.Drawing.Size(120, 16)
        Me.lblRA.Text = "Degrees"
        Me.fraRA.Controls.Add(Me.lblRA)
        Me.txtRA.Location = New System.Drawing.Point(140, 30)
        Me.txtRA.Name = "txtRA"
        Me.txtRA.Size = New System.Drawing.Size(70, 22)
        Me.txtRA.Text = ""
        Me.fraRA.Controls.Add(Me.txtRA)
        Me.cmdRAApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdRAApply.Name = "cmdRAApply"
        Me.cmdRAApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdRAApply.Text = "Apply"
        Me.fraRA.Controls.Add(Me.cmdRAApply)
        Me.cmdRA0.Location = New System.Drawing.Point(10, 94)
        Me.cmdRA0.Name = "cmdRA0"
        Me.cmdRA0.Size = New System.Drawing.Size(200, 28)
        Me.cmdRA0.Text = "45"
        Me.cmdRA0.Tag = 0
        Me.fraRA.Controls.Add(Me.cmdRA0)
        Me.cmdRA1.Location = New System.Drawing.Point(10, 128)
        Me.cmdRA1.Name = "cmdRA1"
        Me.cmdRA1.Size = New System.Drawing.Size(200, 28)
        Me.cmdRA1.Text = "90"
        Me.cmdRA1.Tag = 1
        Me.fraRA.Controls.Add(Me.cmdRA1)
        Me.cmdRA2.Location = New System.Drawing.Point(10, 162)
        Me.cmdRA2.Name = "cmdRA2"
        Me.cmdRA2.Size = New System.Drawing.Size(200, 28)
        Me.cmdRA2.Text = "135"
        Me.cmdRA2.Tag = 2
        Me.fraRA.Controls.Add(Me.cmdRA2)
        Me.cmdRA3.Location = New System.Drawing.Point(10, 196)
        Me.cmdRA3.Name = "cmdRA3"
        Me.cmdRA3.Size = New System.Drawing.Size(200, 28)
        Me.cmdRA3.Text = "180"
        Me.cmdRA3.Tag = 3
        Me.fraRA.Controls.Add(Me.cmdRA3)
        Me.cmdRA4.Location = New System.Drawing.Point(10, 230)
        Me.cmdRA4.Name = "cmdRA4"
        Me.cmdRA4.Size = New System.Drawing.Size(200, 28)
        Me.cmdRA4.Text = "225"
        Me.cmdRA4.Tag = 4
        Me.fraRA.Controls.Add(Me.cmdRA4)
        Me.cmdRA5.Location = New System.Drawing.Point(10, 264)
        Me.cmdRA5.Name = "cmdRA5"
        Me.cmdRA5.Size = New System.Drawing.Size(200, 28)
        Me.cmdRA5.Text = "270"
        Me.cmdRA5.Tag = 5
        Me.fraRA.Controls.Add(Me.cmdRA5)
        Me.cmdRA6.Location = New System.Drawing.Point(10, 298)
        Me.cmdRA6.Name = "cmdRA6"
        Me.cmdRA6.Size = New System.Drawing.Size(200, 28)
        Me.cmdRA6.Text = "315"
        Me.cmdRA6.Tag = 6
        Me.fraRA.Controls.Add(Me.cmdRA6)
        Me.fraRA.Location = New System.Drawing.Point(4, 4)
        Me.fraRA.Name = "fraRA"
        Me.fraRA.Size = New System.Drawing.Size(220, 338)
        Me.fraRA.Text = "Rotate by Angle"
        Me.fraRA.Visible = False
        '
        'fraRC
        '
        Me.lblRCDeg.Location = New System.Drawing.Point(10, 33)
        Me.lblRCDeg.Name = "lblRCDeg"
        Me.lblRCDeg.Size = New System.Drawing.Size(120, 16)
        Me.lblRCDeg.Text = "Span in degrees"
        Me.fraRC.Controls.Add(Me.lblRCDeg)
        Me.txtRCDeg.Location = New System.Drawing.Point(140, 30)
        Me.txtRCDeg.Name = "txtRCDeg"
        Me.txtRCDeg.Size = New System.Drawing.Size(70, 22)
        Me.txtRCDeg.Text = "360"
        Me.fraRC.Controls.Add(Me.txtRCDeg)
        Me.lblRCCopies.Location = New System.Drawing.Point(10, 63)
        Me.lblRCCopies.Name = "lblRCCopies"
        Me.lblRCCopies.Size = New System.Drawing.Size(120, 16)
        Me.lblRCCopies.Text = "Number of copies"
        Me.fraRC.Controls.Add(Me.lblRCCopies)
        Me.txtRCCopies.Location = New System.Drawing.Point(140, 60)
        Me.txtRCCopies.Name = "txtRCCopies"
        Me.txtRCCopies.Size = New System.Drawing.Size(70, 22)
        Me.txtRCCopies.Text = "1"
        Me.fraRC.Controls.Add(Me.txtRCCopies)
        Me.cmdRCApply.Location = New System.Drawing.Point(10, 90)
        Me.cmdRCApply.Name = "cmdRCApply"
        Me.cmdRCApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdRCApply.Text = "Apply"
        Me.fraRC.Controls.Add(Me.cmdRCApply)
        Me.fraRC.Location = New System.Drawing.Point(4, 4)
        Me.fraRC.Name = "fraRC"
        Me.fraRC.Size = New System.Drawing.Size(220, 130)
        Me.fraRC.Text = "Radial Copy"
        Me.fraRC.Visible = False
        '
        'fraRN
        '
        Me.lblRN.Location = New System.Drawing.Point(10, 33)
        Me.lblRN.Name = "lblRN"
        Me.lblRN.Size = New System.Drawing.Size(120, 16)
        Me.lblRN.Text = "Radius"
        Me.fraRN.Controls.Add(Me.lblRN)
        Me.txtRN.Location = New System.Drawing.Point(140, 30)
        Me.txtRN.Name = "txtRN"
        Me.txtRN.Size = New System.Drawing.Size(70, 22)
        Me.txtRN.Text = ""
        Me.fraRN.Controls.Add(Me.txtRN)
        Me.cmdRNApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdRNApply.Name = "cmdRNApply"
        Me.cmdRNApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdRNApply.Text = "Apply"
        Me.fraRN.Controls.Add(Me.cmdRNApply)
        Me.fraRN.Location = New System.Drawing.Point(4, 4)
        Me.fraRN.Name = "fraRN"
        Me.fraRN.Size = New System.Drawing.Size(220, 100)
        Me.fraRN.Text = "Rounding"
        Me.fraRN.Visible = False
        '
        'fraRU
        '
        Me.lblRU.Location = New System.Drawing.Point(10, 33)
        Me.lblRU.Name = "lblRU"
        Me.lblRU.Size = New System.Drawing.Size(120, 16)
        Me.lblRU.Text = "Distance"
        Me.fraRU.Controls.Add(Me.lblRU)
        Me.txtRU.Location = New System.Drawing.Point(140, 30)
        Me.txtRU.Name = "txtRU"
        Me.txtRU.Size = New System.Drawing.Size(70, 22)
        Me.txtRU.Text = ""
        Me.fraRU.Controls.Add(Me.txtRU)
        Me.optRU0.Location = New System.Drawing.Point(10, 60)
        Me.optRU0.Name = "optRU0"
        Me.optRU0.Properties.Caption = "Counter-clockwise"
        Me.optRU0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRU0.Properties.RadioGroupIndex = 3
        Me.optRU0.Size = New System.Drawing.Size(200, 20)
        Me.fraRU.Controls.Add(Me.optRU0)
        Me.optRU1.Location = New System.Drawing.Point(10, 84)
        Me.optRU1.Name = "optRU1"
        Me.optRU1.Properties.Caption = "Clockwise"
        Me.optRU1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRU1.Properties.RadioGroupIndex = 3
        Me.optRU1.Size = New System.Drawing.Size(200, 20)
        Me.fraRU.Controls.Add(Me.optRU1)
        Me.cmdRUApply.Location = New System.Drawing.Point(10, 108)
        Me.cmdRUApply.Name = "cmdRUApply"
        Me.cmdRUApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdRUApply.Text = "Apply"
        Me.fraRU.Controls.Add(Me.cmdRUApply)
        Me.fraRU.Location = New System.Drawing.Point(4, 4)
        Me.fraRU.Name = "fraRU"
        Me.fraRU.Size = New System.Drawing.Size(220, 148)
        Me.fraRU.Text = "Rotate by Units"
        Me.fraRU.Visible = False
        '
        'fraSE
        '
        Me.cmdSE0.Location = New System.Drawing.Point(10, 30)
        Me.cmdSE0.Name = "cmdSE0"
        Me.cmdSE0.Size = New System.Drawing.Size(200, 28)
        Me.cmdSE0.Text = "Select All"
        Me.cmdSE0.Tag = 0
        Me.fraSE.Controls.Add(Me.cmdSE0)
        Me.cmdSE1.Location = New System.Drawing.Point(10, 64)
        Me.cmdSE1.Name = "cmdSE1"
        Me.cmdSE1.Size = New System.Drawing.Size(200, 28)
        Me.cmdSE1.Text = "Select Crossing"
        Me.cmdSE1.Tag = 1
        Me.fraSE.Controls.Add(Me.cmdSE1)
        Me.cmdSE2.Location = New System.Drawing.Point(10, 98)
        Me.cmdSE2.Name = "cmdSE2"
        Me.cmdSE2.Size = New System.Drawing.Size(200, 28)
        Me.cmdSE2.Text = "Select Window"
        Me.cmdSE2.Tag = 2
        Me.fraSE.Controls.Add(Me.cmdSE2)
        Me.cmdSE3.Location = New System.Drawing.Point(10, 132)
        Me.cmdSE3.Name = "cmdSE3"
        Me.cmdSE3.Size = New System.Drawing.Size(200, 28)
        Me.cmdSE3.Text = "Select Adjoining"
        Me.cmdSE3.Tag = 3
        Me.fraSE.Controls.Add(Me.cmdSE3)
        Me.cmdSEApply.Location = New System.Drawing.Point(10, 166)
        Me.cmdSEApply.Name = "cmdSEApply"
        Me.cmdSEApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdSEApply.Text = "Done"
        Me.fraSE.Controls.Add(Me.cmdSEApply)
        Me.fraSE.Location = New System.Drawing.Point(4, 4)
        Me.fraSE.Name = "fraSE"
        Me.fraSE.Size = New System.Drawing.Size(220, 206)
        Me.fraSE.Text = "Selection"
        Me.fraSE.Visible = False
        '
        'fraSG
        '
        Me.lblSG.Location = New System.Drawing.Point(10, 33)
        Me.lblSG.Name = "lblSG"
        Me.lblSG.Size = New System.Drawing.Size(120, 16)
        Me.lblSG.Text = "Number of segments"
        Me.fraSG.Controls.Add(Me.lblSG)
        Me.txtSG.Location = New System.Drawing.Point(140, 30)
        Me.txtSG.Name = "txtSG"
        Me.txtSG.Size = New System.Drawing.Size(70, 22)
        Me.txtSG.Text = "2"
        Me.fraSG.Controls.Add(Me.txtSG)
        Me.cmdSGApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdSGApply.Name = "cmdSGApply"
        Me.cmdSGApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdSGApply.Text = "Apply"
        Me.fraSG.Controls.Add(Me.cmdSGApply)
        Me.fraSG.Location = New System.Drawing.Point(4, 4)
        Me.fraSG.Name = "fraSG"
        Me.fraSG.Size = New System.Drawing.Size(220, 100)
        Me.fraSG.Text = "Segment"
        Me.fraSG.Visible = False
        '
        'fraSK
        '
        Me.lblSK.Location = New System.Drawing.Point(10, 33)
        Me.lblSK.Name = "lblSK"
        Me.lblSK.Size = New System.Drawing.Size(120, 16)
        Me.lblSK.Text = "Measurement"
        Me.fraSK.Controls.Add(Me.lblSK)
        Me.txtSK.Location = New System.Drawing.Point(140, 30)
        Me.txtSK.Name = "txtSK"
        Me.txtSK.Size = New System.Drawing.Size(70, 22)
        Me.txtSK.Text = ""
        Me.fraSK.Controls.Add(Me.txtSK)
        Me.lblSKTextHeight.Location = New System.Drawing.Point(10, 63)
        Me.lblSKTextHeight.Name = "lblSKTextHeight"
        Me.lblSKTextHeight.Size = New System.Drawing.Size(120, 16)
        Me.lblSKTextHeight.Text = "Text height"
        Me.fraSK.Controls.Add(Me.lblSKTextHeight)
        Me.txtSKTextHeight.Location = New System.Drawing.Point(140, 60)
        Me.txtSKTextHeight.Name = "txtSKTextHeight"
        Me.txtSKTextHeight.Size = New System.Drawing.Size(70, 22)
        Me.txtSKTextHeight.Text = ""
        Me.fraSK.Controls.Add(Me.txtSKTextHeight)
        Me.cmdSKApply.Location = New System.Drawing.Point(10, 90)
        Me.cmdSKApply.Name = "cmdSKApply"
        Me.cmdSKApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdSKApply.Text = "Apply"
        Me.fraSK.Controls.Add(Me.cmdSKApply)
        Me.fraSK.Location = New System.Drawing.Point(4, 4)
        Me.fraSK.Name = "fraSK"
        Me.fraSK.Size = New System.Drawing.Size(220, 130)
        Me.fraSK.Text = "Specification"
        Me.fraSK.Visible = False
        '
        'fraSL
        '
        Me.lblSL.Location = New System.Drawing.Point(10, 33)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(120, 16)
        Me.lblSL.Text = "Seam allowance"
        Me.fraSL.Controls.Add(Me.lblSL)
        Me.txtSL.Location = New System.Drawing.Point(140, 30)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Size = New System.Drawing.Size(70, 22)
        Me.txtSL.Text = ""
        Me.fraSL.Controls.Add(Me.txtSL)
        Me.chkSLMitre.Location = New System.Drawing.Point(10, 60)
        Me.chkSLMitre.Name = "chkSLMitre"
        Me.chkSLMitre.Properties.Caption = "Mitre corners"
        Me.chkSLMitre.Size = New System.Drawing.Size(200, 20)
        Me.fraSL.Controls.Add(Me.chkSLMitre)
        Me.cmdSLApply.Location = New System.Drawing.Point(10, 84)
        Me.cmdSLApply.Name = "cmdSLApply"
        Me.cmdSLApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdSLApply.Text = "Apply"
        Me.fraSL.Controls.Add(Me.cmdSLApply)
        Me.fraSL.Location = New System.Drawing.Point(4, 4)
        Me.fraSL.Name = "fraSL"
        Me.fraSL.Size = New System.Drawing.Size(220, 124)
        Me.fraSL.Text = "Seam Allowance"
        Me.fraSL.Visible = False
        '
        'fraSQ
        '
        Me.lblSQ.Location = New System.Drawing.Point(10, 33)
        Me.lblSQ.Name = "lblSQ"
        Me.lblSQ.Size = New System.Drawing.Size(120, 16)
        Me.lblSQ.Text = "Line length"
        Me.fraSQ.Controls.Add(Me.lblSQ)
        Me.txtSQ.Location = New System.Drawing.Point(140, 30)
        Me.txtSQ.Name = "txtSQ"
        Me.txtSQ.Size = New System.Drawing.Size(70, 22)
        Me.txtSQ.Text = ".25"
        Me.fraSQ.Controls.Add(Me.txtSQ)
        Me.cmdSQApply.Location = New System.Drawing.Point(10, 60)
        Me.cmdSQApply.Name = "cmdSQApply"
        Me.cmdSQApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdSQApply.Text = "Apply"
        Me.fraSQ.Controls.Add(Me.cmdSQApply)
        Me.fraSQ.Location = New System.Drawing.Point(4, 4)
        Me.fraSQ.Name = "fraSQ"
        Me.fraSQ.Size = New System.Drawing.Size(220, 100)
        Me.fraSQ.Text = "Square Line"
        Me.fraSQ.Visible = False
        '
        'fraSS
        '
        Me.lblSS.Location = New System.Drawing.Point(10, 33)
        Me.lblSS.Name = "lblSS"
        Me.lblSS.Size = New System.Drawing.Size(120, 16)
        Me.lblSS.Text = "Spread distance"
        Me.fraSS.Controls.Add(Me.lblSS)
        Me.txtSS.Location = New System.Drawing.Point(140, 30)
        Me.txtSS.Name = "txtSS"
        Me.txtSS.Size = New System.Drawing.Size(70, 22)
        Me.txtSS.Text = ""
        Me.fraSS.Controls.Add(Me.txtSS)
        Me.optSS0.Location = New System.Drawing.Point(10, 60)
        Me.optSS0.Name = "optSS0"
        Me.optSS0.Properties.Caption = "Above"
        Me.optSS0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSS0.Properties.RadioGroupIndex = 4
        Me.optSS0.Size = New System.Drawing.Size(200, 20)
        Me.fraSS.Controls.Add(Me.optSS0)
        Me.optSS1.Location = New System.Drawing.Point(10, 84)
        Me.optSS1.Name = "optSS1"
        Me.optSS1.Properties.Caption = "Right"
        Me.optSS1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSS1.Properties.RadioGroupIndex = 4
        Me.optSS1.Size = New System.Drawing.Size(200, 20)
        Me.fraSS.Controls.Add(Me.optSS1)
        Me.optSS2.Location = New System.Drawing.Point(10, 108)
        Me.optSS2.Name = "optSS2"
        Me.optSS2.Properties.Caption = "Below"
        Me.optSS2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSS2.Properties.RadioGroupIndex = 4
        Me.optSS2.Size = New System.Drawing.Size(200, 20)
        Me.fraSS.Controls.Add(Me.optSS2)
        Me.optSS3.Location = New System.Drawing.Point(10, 132)
        Me.optSS3.Name = "optSS3"
        Me.optSS3.Properties.Caption = "Left"
        Me.optSS3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSS3.Properties.RadioGroupIndex = 4
        Me.optSS3.Size = New System.Drawing.Size(200, 20)
        Me.fraSS.Controls.Add(Me.optSS3)
        Me.cmdSSApply.Location = New System.Drawing.Point(10, 156)
        Me.cmdSSApply.Name = "cmdSSApply"
        Me.cmdSSApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdSSApply.Text = "Apply"
        Me.fraSS.Controls.Add(Me.cmdSSApply)
        Me.fraSS.Location = New System.Drawing.Point(4, 4)
        Me.fraSS.Name = "fraSS"
        Me.fraSS.Size = New System.Drawing.Size(220, 196)
        Me.fraSS.Text = "Slash and Spread"
        Me.fraSS.Visible = False
        '
        'fraSV
        '
        Me.lblSV.Location = New System.Drawing.Point(10, 33)
        Me.lblSV.Name = "lblSV"
        Me.lblSV.Size = New System.Drawing.Size(120, 16)
        Me.lblSV.Text = "Spread distance"
        Me.fraSV.Controls.Add(Me.lblSV)
        Me.txtSV.Location = New System.Drawing.Point(140, 30)
        Me.txtSV.Name = "txtSV"
        Me.txtSV.Size = New System.Drawing.Size(70, 22)
        Me.txtSV.Text = ""
        Me.fraSV.Controls.Add(Me.txtSV)
        Me.optSV0.Location = New System.Drawing.Point(10, 60)
        Me.optSV0.Name = "optSV0"
        Me.optSV0.Properties.Caption = "Counter-clockwise"
        Me.optSV0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSV0.Properties.RadioGroupIndex = 5
        Me.optSV0.Size = New System.Drawing.Size(200, 20)
        Me.fraSV.Controls.Add(Me.optSV0)
        Me.optSV1.Location = New System.Drawing.Point(10, 84)
        Me.optSV1.Name = "optSV1"
        Me.optSV1.Properties.Caption = "Clockwise"
        Me.optSV1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSV1.Properties.RadioGroupIndex = 5
        Me.optSV1.Size = New System.Drawing.Size(200, 20)
        Me.fraSV.Controls.Add(Me.optSV1)
        Me.cmdSVApply.Location = New System.Drawing.Point(10, 108)
        Me.cmdSVApply.Name = "cmdSVApply"
        Me.cmdSVApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdSVApply.Text = "Apply"
        Me.fraSV.Controls.Add(Me.cmdSVApply)
        Me.fraSV.Location = New System.Drawing.Point(4, 4)
        Me.fraSV.Name = "fraSV"
        Me.fraSV.Size = New System.Drawing.Size(220, 148)
        Me.fraSV.Text = "Slash and Pivot"
        Me.fraSV.Visible = False
        '
        'fraSZ
        '
        Me.lblSZ0.Location = New System.Drawing.Point(10, 33)
        Me.lblSZ0.Name = "lblSZ0"
        Me.lblSZ0.Size = New System.Drawing.Size(120, 16)
        Me.lblSZ0.Text = "Horizontal %"
        Me.fraSZ.Controls.Add(Me.lblSZ0)
        Me.txtSZ0.Location = New System.Drawing.Point(140, 30)
        Me.txtSZ0.Name = "txtSZ0"
        Me.txtSZ0.Size = New System.Drawing.Size(70, 22)
        Me.txtSZ0.Text = "10"
        Me.fraSZ.Controls.Add(Me.txtSZ0)
        Me.lblSZ1.Location = New System.Drawing.Point(10, 63)
        Me.lblSZ1.Name = "lblSZ1"
        Me.lblSZ1.Size = New System.Drawing.Size(120, 16)
        Me.lblSZ1.Text = "Vertical %"
        Me.fraSZ.Controls.Add(Me.lblSZ1)
        Me.txtSZ1.Location = New System.Drawing.Point(140, 60)
        Me.txtSZ1.Name = "txtSZ1"
        Me.txtSZ1.Size = New System.Drawing.Size(70, 22)
        Me.txtSZ1.Text = "10"
        Me.fraSZ.Controls.Add(Me.txtSZ1)
        Me.cmdSZ1.Location = New System.Drawing.Point(10, 90)
        Me.cmdSZ1.Name = "cmdSZ1"
        Me.cmdSZ1.Size = New System.Drawing.Size(200, 28)
        Me.cmdSZ1.Text = "Shrink"
        Me.cmdSZ1.Tag = 1
        Me.fraSZ.Controls.Add(Me.cmdSZ1)
        Me.cmdSZ2.Location = New System.Drawing.Point(10, 124)
        Me.cmdSZ2.Name = "cmdSZ2"
        Me.cmdSZ2.Size = New System.Drawing.Size(200, 28)
        Me.cmdSZ2.Text = "Grow"
        Me.cmdSZ2.Tag = 2
        Me.fraSZ.Controls.Add(Me.cmdSZ2)
        Me.fraSZ.Location = New System.Drawing.Point(4, 4)
        Me.fraSZ.Name = "fraSZ"
        Me.fraSZ.Size = New System.Drawing.Size(220, 164)
        Me.fraSZ.Text = "Scale"
        Me.fraSZ.Visible = False
        '
        'fraTEChange
        '
        Me.lblTEChangeFont.Location = New System.Drawing.Point(10, 33)
        Me.lblTEChangeFont.Name = "lblTEChangeFont"
        Me.lblTEChangeFont.Size = New System.Drawing.Size(80, 16)
        Me.lblTEChangeFont.Text = "Font"
        Me.fraTEChange.Controls.Add(Me.lblTEChangeFont)
        Me.cboTEChangeFont.Location = New System.Drawing.Point(100, 30)
        Me.cboTEChangeFont.Name = "cboTEChangeFont"
        Me.cboTEChangeFont.Size = New System.Drawing.Size(110, 22)
        Me.fraTEChange.Controls.Add(Me.cboTEChangeFont)
        Me.lblTEChangeHeight.Location = New System.Drawing.Point(10, 63)
        Me.lblTEChangeHeight.Name = "lblTEChangeHeight"
        Me.lblTEChangeHeight.Size = New System.Drawing.Size(80, 16)
        Me.lblTEChangeHeight.Text = "Height"
        Me.fraTEChange.Controls.Add(Me.lblTEChangeHeight)
        Me.cboTEChangeHeight.Location = New System.Drawing.Point(100, 60)
        Me.cboTEChangeHeight.Name = "cboTEChangeHeight"
        Me.cboTEChangeHeight.Size = New System.Drawing.Size(110, 22)
        Me.fraTEChange.Controls.Add(Me.cboTEChangeHeight)
        Me.lblTEChangeRotation.Location = New System.Drawing.Point(10, 93)
        Me.lblTEChangeRotation.Name = "lblTEChangeRotation"
        Me.lblTEChangeRotation.Size = New System.Drawing.Size(120, 16)
        Me.lblTEChangeRotation.Text = "Angle in degrees"
        Me.fraTEChange.Controls.Add(Me.lblTEChangeRotation)
        Me.txtTEChangeRotation.Location = New System.Drawing.Point(140, 90)
        Me.txtTEChangeRotation.Name = "txtTEChangeRotation"
        Me.txtTEChangeRotation.Size = New System.Drawing.Size(70, 22)
        Me.txtTEChangeRotation.Text = ""
        Me.fraTEChange.Controls.Add(Me.txtTEChangeRotation)
        Me.lblTEColorEdit.Location = New System.Drawing.Point(10, 123)
        Me.lblTEColorEdit.Name = "lblTEColorEdit"
        Me.lblTEColorEdit.Size = New System.Drawing.Size(120, 16)
        Me.lblTEColorEdit.Text = "Color"
        Me.fraTEChange.Controls.Add(Me.lblTEColorEdit)
        Me.cboTEColorEdit.Location = New System.Drawing.Point(100, 120)
        Me.cboTEColorEdit.Name = "cboTEColorEdit"
        Me.cboTEColorEdit.Size = New System.Drawing.Size(110, 22)
        Me.fraTEChange.Controls.Add(Me.cboTEColorEdit)
        Me.cmdTEApply.Location = New System.Drawing.Point(10, 150)
        Me.cmdTEApply.Name = "cmdTEApply"
        Me.cmdTEApply.Size = New System.Drawing.Size(200, 28)
        Me.cmdTEApply.Text = "Apply"
        Me.fraTEChange.Controls.Add(Me.cmdTEApply)
        Me.fraTEChange.Location = New System.Drawing.Point(4, 4)
        Me.fraTEChange.Name = "fraTEChange"
        Me.fraTEChange.Size = New System.Drawing.Size(220, 190)
        Me.fraTEChange.Text = "Change Text"
        Me.fraTEChange.Visible = False
        '
        'frmDocker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 300)
        Me.Controls.Add(Me.fraCO)
        Me.Controls.Add(Me.fraDT)
        Me.Controls.Add(Me.fraFD)
        Me.Controls.Add(Me.fraFI)
        Me.Controls.Add(Me.fraGR)
        Me.Controls.Add(Me.fraLP)
        Me.Controls.Add(Me.fraMD)
        Me.Controls.Add(Me.fraMT)
        Me.Controls.Add(Me.fraOF)
        Me.Controls.Add(Me.fraRA)
        Me.Controls.Add(Me.fraRC)
        Me.Controls.Add(Me.fraRN)
        Me.Controls.Add(Me.fraRU)
        Me.Controls.Add(Me.fraSE)
        Me.Controls.Add(Me.fraSG)
        Me.Controls.Add(Me.fraSK)
        Me.Controls.Add(Me.fraSL)
        Me.Controls.Add(Me.fraSQ)
        Me.Controls.Add(Me.fraSS)
        Me.Controls.Add(Me.fraSV)
        Me.Controls.Add(Me.fraSZ)
        Me.Controls.Add(Me.fraTEChange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmDocker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tools"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fraCO As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCO As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCO As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdCOApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraDT As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDT As FocusedTextBox.FocusedTextBox
    Friend WithEvents optDT0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optDT1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdDTApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraFD As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFD As FocusedTextBox.FocusedTextBox
    Friend WithEvents optFD0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFD1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFD2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFD3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdFDApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraFI As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFIColorEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboFIColorEdit As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cmdFIApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraGR As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblGR0 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGR0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblGR1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGR1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblGR2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGR2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblGR3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGR3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdGRApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraLP As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLP0 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLP0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdLP0Apply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblLP1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLP1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdLP1Apply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraMD As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblMD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMD As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdMDApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraMT As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblMT0 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMT0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMT1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMT1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdMTApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraOF As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblOF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOF As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdOFApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraRA As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblRA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRA As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdRAApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRA0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRA1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRA2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRA3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRA4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRA5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRA6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraRC As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblRCDeg As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRCDeg As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblRCCopies As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRCCopies As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdRCApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraRN As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblRN As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRN As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdRNApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraRU As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblRU As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRU As FocusedTextBox.FocusedTextBox
    Friend WithEvents optRU0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRU1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdRUApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSE As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdSE0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSE1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSE2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSE3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSEApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSG As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSG As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSG As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdSGApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSK As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSK As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSK As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSKTextHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSKTextHeight As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdSKApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSL As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSL As FocusedTextBox.FocusedTextBox
    Friend WithEvents chkSLMitre As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdSLApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSQ As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSQ As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSQ As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdSQApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSS As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSS As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSS As FocusedTextBox.FocusedTextBox
    Friend WithEvents optSS0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSS1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSS2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSS3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdSSApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSV As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSV As FocusedTextBox.FocusedTextBox
    Friend WithEvents optSV0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optSV1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdSVApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraSZ As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblSZ0 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSZ0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSZ1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSZ1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmdSZ1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSZ2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraTEChange As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblTEChangeFont As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboTEChangeFont As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTEChangeHeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboTEChangeHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTEChangeRotation As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTEChangeRotation As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblTEColorEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboTEColorEdit As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cmdTEApply As DevExpress.XtraEditors.SimpleButton
End Class
