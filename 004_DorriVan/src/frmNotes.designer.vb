<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmNotes))
        grpNotes = New DevExpress.XtraEditors.GroupControl()
        XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        txtNotes = New FocusedTextBox.FocusedTextBox()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        CutToolStripMenuItem = New ToolStripMenuItem()
        CopyToolStripMenuItem = New ToolStripMenuItem()
        PasteToolStripMenuItem = New ToolStripMenuItem()
        SelectAllToolStripMenuItem = New ToolStripMenuItem()
        chkSaveLabels = New DevExpress.XtraEditors.CheckEdit()
        chkOn10 = New DevExpress.XtraEditors.CheckEdit()
        chkOn9 = New DevExpress.XtraEditors.CheckEdit()
        chkOn8 = New DevExpress.XtraEditors.CheckEdit()
        chkOn7 = New DevExpress.XtraEditors.CheckEdit()
        chkOn6 = New DevExpress.XtraEditors.CheckEdit()
        chkOn5 = New DevExpress.XtraEditors.CheckEdit()
        chkOn4 = New DevExpress.XtraEditors.CheckEdit()
        chkOn3 = New DevExpress.XtraEditors.CheckEdit()
        chkOn2 = New DevExpress.XtraEditors.CheckEdit()
        chkOn1 = New DevExpress.XtraEditors.CheckEdit()
        txtNote10 = New FocusedTextBox.FocusedTextBox()
        txtNote9 = New FocusedTextBox.FocusedTextBox()
        txtNote8 = New FocusedTextBox.FocusedTextBox()
        lblNote10 = New FocusedTextBox.FocusedTextBox()
        txtNote1 = New FocusedTextBox.FocusedTextBox()
        txtNote6 = New FocusedTextBox.FocusedTextBox()
        lblNote9 = New FocusedTextBox.FocusedTextBox()
        txtNote7 = New FocusedTextBox.FocusedTextBox()
        lblNote8 = New FocusedTextBox.FocusedTextBox()
        lblNote6 = New FocusedTextBox.FocusedTextBox()
        txtNote5 = New FocusedTextBox.FocusedTextBox()
        lblNote5 = New FocusedTextBox.FocusedTextBox()
        txtNote4 = New FocusedTextBox.FocusedTextBox()
        lblNote7 = New FocusedTextBox.FocusedTextBox()
        txtNote3 = New FocusedTextBox.FocusedTextBox()
        lblNote3 = New FocusedTextBox.FocusedTextBox()
        txtNote2 = New FocusedTextBox.FocusedTextBox()
        lblNote4 = New FocusedTextBox.FocusedTextBox()
        lblNote2 = New FocusedTextBox.FocusedTextBox()
        lblNote1 = New FocusedTextBox.FocusedTextBox()
        TableLayoutPanel1 = New TableLayoutPanel()
        lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        btnNew = New DevExpress.XtraEditors.SimpleButton()
        barTools = New DevExpress.XtraBars.BarManager(components)
        Bar1 = New DevExpress.XtraBars.Bar()
        lblScreen = New DevExpress.XtraBars.BarStaticItem()
        btnClear = New DevExpress.XtraBars.BarButtonItem()
        btnAdd = New DevExpress.XtraBars.BarButtonItem()
        btnHelp = New DevExpress.XtraBars.BarButtonItem()
        btnDone = New DevExpress.XtraBars.BarButtonItem()
        barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        CType(grpNotes, ComponentModel.ISupportInitialize).BeginInit()
        grpNotes.SuspendLayout()
        XtraScrollableControl7.SuspendLayout()
        ContextMenuStrip1.SuspendLayout()
        CType(chkSaveLabels.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn10.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn9.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn8.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn7.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn6.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn5.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn4.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn3.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkOn1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        TableLayoutPanel1.SuspendLayout()
        CType(barTools, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemCalcEdit1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' grpNotes
        ' 
        grpNotes.Appearance.BackColor = Color.White
        grpNotes.Appearance.Options.UseBackColor = True
        grpNotes.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        grpNotes.AppearanceCaption.Options.UseFont = True
        grpNotes.Controls.Add(XtraScrollableControl7)
        grpNotes.Dock = DockStyle.Fill
        grpNotes.Location = New Point(3, 23)
        grpNotes.Name = "grpNotes"
        grpNotes.Size = New Size(987, 553)
        grpNotes.TabIndex = 149
        ' 
        ' XtraScrollableControl7
        ' 
        XtraScrollableControl7.Appearance.BackColor = Color.White
        XtraScrollableControl7.Appearance.Options.UseBackColor = True
        XtraScrollableControl7.Controls.Add(LabelControl12)
        XtraScrollableControl7.Controls.Add(LabelControl13)
        XtraScrollableControl7.Controls.Add(LabelControl14)
        XtraScrollableControl7.Controls.Add(LabelControl11)
        XtraScrollableControl7.Controls.Add(LabelControl10)
        XtraScrollableControl7.Controls.Add(LabelControl9)
        XtraScrollableControl7.Controls.Add(LabelControl8)
        XtraScrollableControl7.Controls.Add(LabelControl7)
        XtraScrollableControl7.Controls.Add(LabelControl6)
        XtraScrollableControl7.Controls.Add(LabelControl5)
        XtraScrollableControl7.Controls.Add(LabelControl4)
        XtraScrollableControl7.Controls.Add(LabelControl3)
        XtraScrollableControl7.Controls.Add(LabelControl2)
        XtraScrollableControl7.Controls.Add(LabelControl1)
        XtraScrollableControl7.Controls.Add(txtNotes)
        XtraScrollableControl7.Controls.Add(chkSaveLabels)
        XtraScrollableControl7.Controls.Add(chkOn10)
        XtraScrollableControl7.Controls.Add(chkOn9)
        XtraScrollableControl7.Controls.Add(chkOn8)
        XtraScrollableControl7.Controls.Add(chkOn7)
        XtraScrollableControl7.Controls.Add(chkOn6)
        XtraScrollableControl7.Controls.Add(chkOn5)
        XtraScrollableControl7.Controls.Add(chkOn4)
        XtraScrollableControl7.Controls.Add(chkOn3)
        XtraScrollableControl7.Controls.Add(chkOn2)
        XtraScrollableControl7.Controls.Add(chkOn1)
        XtraScrollableControl7.Controls.Add(txtNote10)
        XtraScrollableControl7.Controls.Add(txtNote9)
        XtraScrollableControl7.Controls.Add(txtNote8)
        XtraScrollableControl7.Controls.Add(lblNote10)
        XtraScrollableControl7.Controls.Add(txtNote1)
        XtraScrollableControl7.Controls.Add(txtNote6)
        XtraScrollableControl7.Controls.Add(lblNote9)
        XtraScrollableControl7.Controls.Add(txtNote7)
        XtraScrollableControl7.Controls.Add(lblNote8)
        XtraScrollableControl7.Controls.Add(lblNote6)
        XtraScrollableControl7.Controls.Add(txtNote5)
        XtraScrollableControl7.Controls.Add(lblNote5)
        XtraScrollableControl7.Controls.Add(txtNote4)
        XtraScrollableControl7.Controls.Add(lblNote7)
        XtraScrollableControl7.Controls.Add(txtNote3)
        XtraScrollableControl7.Controls.Add(lblNote3)
        XtraScrollableControl7.Controls.Add(txtNote2)
        XtraScrollableControl7.Controls.Add(lblNote4)
        XtraScrollableControl7.Controls.Add(lblNote2)
        XtraScrollableControl7.Controls.Add(lblNote1)
        XtraScrollableControl7.Dock = DockStyle.Fill
        XtraScrollableControl7.Location = New Point(2, 22)
        XtraScrollableControl7.Name = "XtraScrollableControl7"
        XtraScrollableControl7.Size = New Size(983, 529)
        XtraScrollableControl7.TabIndex = 0
        ' 
        ' LabelControl12
        ' 
        LabelControl12.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl12.Appearance.Options.UseFont = True
        LabelControl12.Location = New Point(53, 13)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New Size(45, 16)
        LabelControl12.TabIndex = 169
        LabelControl12.Text = "On/Off"
        ' 
        ' LabelControl13
        ' 
        LabelControl13.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl13.Appearance.Options.UseFont = True
        LabelControl13.Location = New Point(188, 13)
        LabelControl13.Name = "LabelControl13"
        LabelControl13.Size = New Size(179, 16)
        LabelControl13.TabIndex = 169
        LabelControl13.Text = "Note Label - 25 characters"
        ' 
        ' LabelControl14
        ' 
        LabelControl14.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl14.Appearance.Options.UseFont = True
        LabelControl14.Location = New Point(441, 13)
        LabelControl14.Name = "LabelControl14"
        LabelControl14.Size = New Size(257, 16)
        LabelControl14.TabIndex = 169
        LabelControl14.Text = "Note Entry - Max length 50 characters"
        ' 
        ' LabelControl11
        ' 
        LabelControl11.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl11.Appearance.Options.UseFont = True
        LabelControl11.Location = New Point(66, 336)
        LabelControl11.Name = "LabelControl11"
        LabelControl11.Size = New Size(240, 16)
        LabelControl11.TabIndex = 169
        LabelControl11.Text = "Notes - Max length 1000 characters"
        ' 
        ' LabelControl10
        ' 
        LabelControl10.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl10.Appearance.Options.UseFont = True
        LabelControl10.Location = New Point(105, 293)
        LabelControl10.Name = "LabelControl10"
        LabelControl10.Size = New Size(58, 16)
        LabelControl10.TabIndex = 169
        LabelControl10.Text = "Note 10:"
        ' 
        ' LabelControl9
        ' 
        LabelControl9.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl9.Appearance.Options.UseFont = True
        LabelControl9.Location = New Point(105, 266)
        LabelControl9.Name = "LabelControl9"
        LabelControl9.Size = New Size(50, 16)
        LabelControl9.TabIndex = 169
        LabelControl9.Text = "Note 9:"
        ' 
        ' LabelControl8
        ' 
        LabelControl8.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl8.Appearance.Options.UseFont = True
        LabelControl8.Location = New Point(105, 240)
        LabelControl8.Name = "LabelControl8"
        LabelControl8.Size = New Size(50, 16)
        LabelControl8.TabIndex = 169
        LabelControl8.Text = "Note 8:"
        ' 
        ' LabelControl7
        ' 
        LabelControl7.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl7.Appearance.Options.UseFont = True
        LabelControl7.Location = New Point(105, 212)
        LabelControl7.Name = "LabelControl7"
        LabelControl7.Size = New Size(50, 16)
        LabelControl7.TabIndex = 169
        LabelControl7.Text = "Note 7:"
        ' 
        ' LabelControl6
        ' 
        LabelControl6.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl6.Appearance.Options.UseFont = True
        LabelControl6.Location = New Point(105, 185)
        LabelControl6.Name = "LabelControl6"
        LabelControl6.Size = New Size(50, 16)
        LabelControl6.TabIndex = 169
        LabelControl6.Text = "Note 6:"
        ' 
        ' LabelControl5
        ' 
        LabelControl5.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl5.Appearance.Options.UseFont = True
        LabelControl5.Location = New Point(105, 159)
        LabelControl5.Name = "LabelControl5"
        LabelControl5.Size = New Size(50, 16)
        LabelControl5.TabIndex = 169
        LabelControl5.Text = "Note 5:"
        ' 
        ' LabelControl4
        ' 
        LabelControl4.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl4.Appearance.Options.UseFont = True
        LabelControl4.Location = New Point(105, 132)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New Size(50, 16)
        LabelControl4.TabIndex = 169
        LabelControl4.Text = "Note 4:"
        ' 
        ' LabelControl3
        ' 
        LabelControl3.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl3.Appearance.Options.UseFont = True
        LabelControl3.Location = New Point(105, 107)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New Size(50, 16)
        LabelControl3.TabIndex = 169
        LabelControl3.Text = "Note 3:"
        ' 
        ' LabelControl2
        ' 
        LabelControl2.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl2.Appearance.Options.UseFont = True
        LabelControl2.Location = New Point(105, 79)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New Size(50, 16)
        LabelControl2.TabIndex = 169
        LabelControl2.Text = "Note 2:"
        ' 
        ' LabelControl1
        ' 
        LabelControl1.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl1.Appearance.Options.UseFont = True
        LabelControl1.Location = New Point(105, 52)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New Size(50, 16)
        LabelControl1.TabIndex = 169
        LabelControl1.Text = "Note 1:"
        ' 
        ' txtNotes
        ' 
        txtNotes.BackColor = Color.White
        txtNotes.CharacterOnly = False
        txtNotes.ContextMenuStrip = ContextMenuStrip1
        txtNotes.EnterFocusColor = Color.LemonChiffon
        txtNotes.EnterKey = True
        txtNotes.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNotes.ForeColor = Color.Black
        txtNotes.Location = New Point(66, 365)
        txtNotes.Mandatory = False
        txtNotes.MandatoryColor = Color.Empty
        txtNotes.Multiline = True
        txtNotes.Name = "txtNotes"
        txtNotes.NumericOnly = False
        txtNotes.ReplaceApostrophe = True
        txtNotes.ReplaceChar = False
        txtNotes.ReplacePeriod = False
        txtNotes.ScrollBars = ScrollBars.Vertical
        txtNotes.SelectAllText = False
        txtNotes.Size = New Size(850, 102)
        txtNotes.TabIndex = 168
        txtNotes.Tag = "11"
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.Font = New Font("Verdana", 10F)
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {CutToolStripMenuItem, CopyToolStripMenuItem, PasteToolStripMenuItem, SelectAllToolStripMenuItem})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(210, 156)
        ' 
        ' CutToolStripMenuItem
        ' 
        CutToolStripMenuItem.Font = New Font("Verdana", 10F)
        CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), Image)
        CutToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        CutToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.X), Keys)
        CutToolStripMenuItem.Size = New Size(209, 38)
        CutToolStripMenuItem.Tag = "0"
        CutToolStripMenuItem.Text = "Cut"
        ' 
        ' CopyToolStripMenuItem
        ' 
        CopyToolStripMenuItem.Font = New Font("Verdana", 10F)
        CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), Image)
        CopyToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        CopyToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.C), Keys)
        CopyToolStripMenuItem.Size = New Size(209, 38)
        CopyToolStripMenuItem.Tag = "1"
        CopyToolStripMenuItem.Text = "Copy"
        ' 
        ' PasteToolStripMenuItem
        ' 
        PasteToolStripMenuItem.Font = New Font("Verdana", 10F)
        PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), Image)
        PasteToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        PasteToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.V), Keys)
        PasteToolStripMenuItem.Size = New Size(209, 38)
        PasteToolStripMenuItem.Tag = "2"
        PasteToolStripMenuItem.Text = "Paste"
        ' 
        ' SelectAllToolStripMenuItem
        ' 
        SelectAllToolStripMenuItem.Image = CType(resources.GetObject("SelectAllToolStripMenuItem.Image"), Image)
        SelectAllToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        SelectAllToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.A), Keys)
        SelectAllToolStripMenuItem.Size = New Size(209, 38)
        SelectAllToolStripMenuItem.Tag = "3"
        SelectAllToolStripMenuItem.Text = "Select All"
        ' 
        ' chkSaveLabels
        ' 
        chkSaveLabels.Location = New Point(728, 325)
        chkSaveLabels.Name = "chkSaveLabels"
        chkSaveLabels.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkSaveLabels.Properties.Appearance.Options.UseFont = True
        chkSaveLabels.Properties.Caption = "Save labels as default"
        chkSaveLabels.Size = New Size(188, 20)
        chkSaveLabels.TabIndex = 164
        ' 
        ' chkOn10
        ' 
        chkOn10.Location = New Point(66, 294)
        chkOn10.Name = "chkOn10"
        chkOn10.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn10.Properties.Appearance.Options.UseFont = True
        chkOn10.Properties.Caption = ""
        chkOn10.Size = New Size(22, 19)
        chkOn10.TabIndex = 167
        chkOn10.Tag = "10"
        ' 
        ' chkOn9
        ' 
        chkOn9.Location = New Point(66, 267)
        chkOn9.Name = "chkOn9"
        chkOn9.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn9.Properties.Appearance.Options.UseFont = True
        chkOn9.Properties.Caption = ""
        chkOn9.Size = New Size(22, 19)
        chkOn9.TabIndex = 167
        chkOn9.Tag = "9"
        ' 
        ' chkOn8
        ' 
        chkOn8.Location = New Point(66, 241)
        chkOn8.Name = "chkOn8"
        chkOn8.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn8.Properties.Appearance.Options.UseFont = True
        chkOn8.Properties.Caption = ""
        chkOn8.Size = New Size(22, 19)
        chkOn8.TabIndex = 167
        chkOn8.Tag = "8"
        ' 
        ' chkOn7
        ' 
        chkOn7.Location = New Point(66, 214)
        chkOn7.Name = "chkOn7"
        chkOn7.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn7.Properties.Appearance.Options.UseFont = True
        chkOn7.Properties.Caption = ""
        chkOn7.Size = New Size(22, 19)
        chkOn7.TabIndex = 167
        chkOn7.Tag = "7"
        ' 
        ' chkOn6
        ' 
        chkOn6.Location = New Point(66, 186)
        chkOn6.Name = "chkOn6"
        chkOn6.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn6.Properties.Appearance.Options.UseFont = True
        chkOn6.Properties.Caption = ""
        chkOn6.Size = New Size(22, 19)
        chkOn6.TabIndex = 167
        chkOn6.Tag = "6"
        ' 
        ' chkOn5
        ' 
        chkOn5.Location = New Point(66, 158)
        chkOn5.Name = "chkOn5"
        chkOn5.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn5.Properties.Appearance.Options.UseFont = True
        chkOn5.Properties.Caption = ""
        chkOn5.Size = New Size(22, 19)
        chkOn5.TabIndex = 167
        chkOn5.Tag = "5"
        ' 
        ' chkOn4
        ' 
        chkOn4.Location = New Point(66, 131)
        chkOn4.Name = "chkOn4"
        chkOn4.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn4.Properties.Appearance.Options.UseFont = True
        chkOn4.Properties.Caption = ""
        chkOn4.Size = New Size(22, 19)
        chkOn4.TabIndex = 167
        chkOn4.Tag = "4"
        ' 
        ' chkOn3
        ' 
        chkOn3.Location = New Point(66, 104)
        chkOn3.Name = "chkOn3"
        chkOn3.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn3.Properties.Appearance.Options.UseFont = True
        chkOn3.Properties.Caption = ""
        chkOn3.Size = New Size(22, 19)
        chkOn3.TabIndex = 167
        chkOn3.Tag = "3"
        ' 
        ' chkOn2
        ' 
        chkOn2.Location = New Point(66, 77)
        chkOn2.Name = "chkOn2"
        chkOn2.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn2.Properties.Appearance.Options.UseFont = True
        chkOn2.Properties.Caption = ""
        chkOn2.Size = New Size(22, 19)
        chkOn2.TabIndex = 167
        chkOn2.Tag = "2"
        ' 
        ' chkOn1
        ' 
        chkOn1.Location = New Point(66, 50)
        chkOn1.Name = "chkOn1"
        chkOn1.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkOn1.Properties.Appearance.Options.UseFont = True
        chkOn1.Properties.Caption = ""
        chkOn1.Size = New Size(22, 19)
        chkOn1.TabIndex = 167
        chkOn1.Tag = "1"
        ' 
        ' txtNote10
        ' 
        txtNote10.CharacterOnly = False
        txtNote10.Enabled = False
        txtNote10.EnterFocusColor = Color.LemonChiffon
        txtNote10.EnterKey = True
        txtNote10.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote10.ForeColor = Color.Black
        txtNote10.Location = New Point(441, 291)
        txtNote10.Mandatory = False
        txtNote10.MandatoryColor = Color.Empty
        txtNote10.MaxLength = 50
        txtNote10.Name = "txtNote10"
        txtNote10.NumericOnly = False
        txtNote10.ReplaceApostrophe = True
        txtNote10.ReplaceChar = True
        txtNote10.ReplacePeriod = False
        txtNote10.SelectAllText = False
        txtNote10.Size = New Size(475, 23)
        txtNote10.TabIndex = 20
        txtNote10.Tag = "10"
        ' 
        ' txtNote9
        ' 
        txtNote9.CharacterOnly = False
        txtNote9.Enabled = False
        txtNote9.EnterFocusColor = Color.LemonChiffon
        txtNote9.EnterKey = True
        txtNote9.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote9.ForeColor = Color.Black
        txtNote9.Location = New Point(441, 264)
        txtNote9.Mandatory = False
        txtNote9.MandatoryColor = Color.Empty
        txtNote9.MaxLength = 50
        txtNote9.Name = "txtNote9"
        txtNote9.NumericOnly = False
        txtNote9.ReplaceApostrophe = True
        txtNote9.ReplaceChar = True
        txtNote9.ReplacePeriod = False
        txtNote9.SelectAllText = False
        txtNote9.Size = New Size(475, 23)
        txtNote9.TabIndex = 18
        txtNote9.Tag = "9"
        ' 
        ' txtNote8
        ' 
        txtNote8.CharacterOnly = False
        txtNote8.Enabled = False
        txtNote8.EnterFocusColor = Color.LemonChiffon
        txtNote8.EnterKey = True
        txtNote8.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote8.ForeColor = Color.Black
        txtNote8.Location = New Point(441, 238)
        txtNote8.Mandatory = False
        txtNote8.MandatoryColor = Color.Empty
        txtNote8.MaxLength = 50
        txtNote8.Name = "txtNote8"
        txtNote8.NumericOnly = False
        txtNote8.ReplaceApostrophe = True
        txtNote8.ReplaceChar = True
        txtNote8.ReplacePeriod = False
        txtNote8.SelectAllText = False
        txtNote8.Size = New Size(475, 23)
        txtNote8.TabIndex = 16
        txtNote8.Tag = "8"
        ' 
        ' lblNote10
        ' 
        lblNote10.CharacterOnly = False
        lblNote10.Enabled = False
        lblNote10.EnterFocusColor = Color.LemonChiffon
        lblNote10.EnterKey = True
        lblNote10.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote10.ForeColor = Color.Black
        lblNote10.Location = New Point(183, 292)
        lblNote10.Mandatory = False
        lblNote10.MandatoryColor = Color.Empty
        lblNote10.MaxLength = 25
        lblNote10.Name = "lblNote10"
        lblNote10.NumericOnly = False
        lblNote10.ReplaceApostrophe = True
        lblNote10.ReplaceChar = True
        lblNote10.ReplacePeriod = False
        lblNote10.SelectAllText = False
        lblNote10.Size = New Size(223, 23)
        lblNote10.TabIndex = 19
        lblNote10.Tag = "10"
        ' 
        ' txtNote1
        ' 
        txtNote1.CharacterOnly = False
        txtNote1.Enabled = False
        txtNote1.EnterFocusColor = Color.LemonChiffon
        txtNote1.EnterKey = True
        txtNote1.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote1.ForeColor = Color.Black
        txtNote1.Location = New Point(441, 50)
        txtNote1.Mandatory = False
        txtNote1.MandatoryColor = Color.Empty
        txtNote1.MaxLength = 50
        txtNote1.Multiline = True
        txtNote1.Name = "txtNote1"
        txtNote1.NumericOnly = False
        txtNote1.ReplaceApostrophe = True
        txtNote1.ReplaceChar = True
        txtNote1.ReplacePeriod = False
        txtNote1.SelectAllText = False
        txtNote1.Size = New Size(475, 25)
        txtNote1.TabIndex = 2
        txtNote1.Tag = "1"
        ' 
        ' txtNote6
        ' 
        txtNote6.AcceptsReturn = True
        txtNote6.CharacterOnly = False
        txtNote6.Enabled = False
        txtNote6.EnterFocusColor = Color.LemonChiffon
        txtNote6.EnterKey = True
        txtNote6.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote6.ForeColor = Color.Black
        txtNote6.Location = New Point(441, 183)
        txtNote6.Mandatory = False
        txtNote6.MandatoryColor = Color.Empty
        txtNote6.MaxLength = 50
        txtNote6.Name = "txtNote6"
        txtNote6.NumericOnly = False
        txtNote6.ReplaceApostrophe = True
        txtNote6.ReplaceChar = True
        txtNote6.ReplacePeriod = False
        txtNote6.SelectAllText = False
        txtNote6.Size = New Size(475, 23)
        txtNote6.TabIndex = 12
        txtNote6.Tag = "6"
        ' 
        ' lblNote9
        ' 
        lblNote9.CharacterOnly = False
        lblNote9.Enabled = False
        lblNote9.EnterFocusColor = Color.LemonChiffon
        lblNote9.EnterKey = True
        lblNote9.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote9.ForeColor = Color.Black
        lblNote9.Location = New Point(183, 265)
        lblNote9.Mandatory = False
        lblNote9.MandatoryColor = Color.Empty
        lblNote9.MaxLength = 25
        lblNote9.Name = "lblNote9"
        lblNote9.NumericOnly = False
        lblNote9.ReplaceApostrophe = True
        lblNote9.ReplaceChar = True
        lblNote9.ReplacePeriod = False
        lblNote9.SelectAllText = False
        lblNote9.Size = New Size(223, 23)
        lblNote9.TabIndex = 17
        lblNote9.Tag = "9"
        ' 
        ' txtNote7
        ' 
        txtNote7.CharacterOnly = False
        txtNote7.Enabled = False
        txtNote7.EnterFocusColor = Color.LemonChiffon
        txtNote7.EnterKey = True
        txtNote7.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote7.ForeColor = Color.Black
        txtNote7.Location = New Point(441, 211)
        txtNote7.Mandatory = False
        txtNote7.MandatoryColor = Color.Empty
        txtNote7.MaxLength = 50
        txtNote7.Name = "txtNote7"
        txtNote7.NumericOnly = False
        txtNote7.ReplaceApostrophe = True
        txtNote7.ReplaceChar = True
        txtNote7.ReplacePeriod = False
        txtNote7.SelectAllText = False
        txtNote7.Size = New Size(475, 23)
        txtNote7.TabIndex = 14
        txtNote7.Tag = "7"
        ' 
        ' lblNote8
        ' 
        lblNote8.CharacterOnly = False
        lblNote8.Enabled = False
        lblNote8.EnterFocusColor = Color.LemonChiffon
        lblNote8.EnterKey = True
        lblNote8.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote8.ForeColor = Color.Black
        lblNote8.Location = New Point(183, 238)
        lblNote8.Mandatory = False
        lblNote8.MandatoryColor = Color.Empty
        lblNote8.MaxLength = 25
        lblNote8.Name = "lblNote8"
        lblNote8.NumericOnly = False
        lblNote8.ReplaceApostrophe = True
        lblNote8.ReplaceChar = True
        lblNote8.ReplacePeriod = False
        lblNote8.SelectAllText = False
        lblNote8.Size = New Size(223, 23)
        lblNote8.TabIndex = 15
        lblNote8.Tag = "8"
        ' 
        ' lblNote6
        ' 
        lblNote6.CharacterOnly = False
        lblNote6.Enabled = False
        lblNote6.EnterFocusColor = Color.LemonChiffon
        lblNote6.EnterKey = True
        lblNote6.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote6.ForeColor = Color.Black
        lblNote6.Location = New Point(183, 185)
        lblNote6.Mandatory = False
        lblNote6.MandatoryColor = Color.Empty
        lblNote6.MaxLength = 25
        lblNote6.Name = "lblNote6"
        lblNote6.NumericOnly = False
        lblNote6.ReplaceApostrophe = True
        lblNote6.ReplaceChar = True
        lblNote6.ReplacePeriod = False
        lblNote6.SelectAllText = False
        lblNote6.Size = New Size(223, 23)
        lblNote6.TabIndex = 11
        lblNote6.Tag = "6"
        ' 
        ' txtNote5
        ' 
        txtNote5.CharacterOnly = False
        txtNote5.Enabled = False
        txtNote5.EnterFocusColor = Color.LemonChiffon
        txtNote5.EnterKey = True
        txtNote5.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote5.ForeColor = Color.Black
        txtNote5.Location = New Point(441, 156)
        txtNote5.Mandatory = False
        txtNote5.MandatoryColor = Color.Empty
        txtNote5.MaxLength = 50
        txtNote5.Name = "txtNote5"
        txtNote5.NumericOnly = False
        txtNote5.ReplaceApostrophe = True
        txtNote5.ReplaceChar = True
        txtNote5.ReplacePeriod = False
        txtNote5.SelectAllText = False
        txtNote5.Size = New Size(475, 23)
        txtNote5.TabIndex = 10
        txtNote5.Tag = "5"
        ' 
        ' lblNote5
        ' 
        lblNote5.CharacterOnly = False
        lblNote5.Enabled = False
        lblNote5.EnterFocusColor = Color.LemonChiffon
        lblNote5.EnterKey = True
        lblNote5.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote5.ForeColor = Color.Black
        lblNote5.Location = New Point(183, 158)
        lblNote5.Mandatory = False
        lblNote5.MandatoryColor = Color.Empty
        lblNote5.MaxLength = 25
        lblNote5.Name = "lblNote5"
        lblNote5.NumericOnly = False
        lblNote5.ReplaceApostrophe = True
        lblNote5.ReplaceChar = True
        lblNote5.ReplacePeriod = False
        lblNote5.SelectAllText = False
        lblNote5.Size = New Size(223, 23)
        lblNote5.TabIndex = 9
        lblNote5.Tag = "5"
        ' 
        ' txtNote4
        ' 
        txtNote4.CharacterOnly = False
        txtNote4.Enabled = False
        txtNote4.EnterFocusColor = Color.LemonChiffon
        txtNote4.EnterKey = True
        txtNote4.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote4.ForeColor = Color.Black
        txtNote4.Location = New Point(441, 130)
        txtNote4.Mandatory = False
        txtNote4.MandatoryColor = Color.Empty
        txtNote4.MaxLength = 50
        txtNote4.Name = "txtNote4"
        txtNote4.NumericOnly = False
        txtNote4.ReplaceApostrophe = False
        txtNote4.ReplaceChar = False
        txtNote4.ReplacePeriod = False
        txtNote4.SelectAllText = False
        txtNote4.Size = New Size(475, 23)
        txtNote4.TabIndex = 8
        txtNote4.Tag = "4"
        ' 
        ' lblNote7
        ' 
        lblNote7.CharacterOnly = False
        lblNote7.Enabled = False
        lblNote7.EnterFocusColor = Color.LemonChiffon
        lblNote7.EnterKey = True
        lblNote7.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote7.ForeColor = Color.Black
        lblNote7.Location = New Point(183, 211)
        lblNote7.Mandatory = False
        lblNote7.MandatoryColor = Color.Empty
        lblNote7.MaxLength = 25
        lblNote7.Name = "lblNote7"
        lblNote7.NumericOnly = False
        lblNote7.ReplaceApostrophe = True
        lblNote7.ReplaceChar = True
        lblNote7.ReplacePeriod = False
        lblNote7.SelectAllText = False
        lblNote7.Size = New Size(223, 23)
        lblNote7.TabIndex = 13
        lblNote7.Tag = "7"
        ' 
        ' txtNote3
        ' 
        txtNote3.CharacterOnly = False
        txtNote3.Enabled = False
        txtNote3.EnterFocusColor = Color.LemonChiffon
        txtNote3.EnterKey = True
        txtNote3.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote3.ForeColor = Color.Black
        txtNote3.Location = New Point(441, 104)
        txtNote3.Mandatory = False
        txtNote3.MandatoryColor = Color.Empty
        txtNote3.MaxLength = 50
        txtNote3.Name = "txtNote3"
        txtNote3.NumericOnly = False
        txtNote3.ReplaceApostrophe = True
        txtNote3.ReplaceChar = True
        txtNote3.ReplacePeriod = False
        txtNote3.SelectAllText = False
        txtNote3.Size = New Size(475, 23)
        txtNote3.TabIndex = 6
        txtNote3.Tag = "3"
        ' 
        ' lblNote3
        ' 
        lblNote3.CharacterOnly = False
        lblNote3.Enabled = False
        lblNote3.EnterFocusColor = Color.LemonChiffon
        lblNote3.EnterKey = True
        lblNote3.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote3.ForeColor = Color.Black
        lblNote3.Location = New Point(183, 106)
        lblNote3.Mandatory = False
        lblNote3.MandatoryColor = Color.Empty
        lblNote3.MaxLength = 25
        lblNote3.Name = "lblNote3"
        lblNote3.NumericOnly = False
        lblNote3.ReplaceApostrophe = True
        lblNote3.ReplaceChar = True
        lblNote3.ReplacePeriod = False
        lblNote3.SelectAllText = False
        lblNote3.Size = New Size(223, 23)
        lblNote3.TabIndex = 5
        lblNote3.Tag = "3"
        ' 
        ' txtNote2
        ' 
        txtNote2.CharacterOnly = False
        txtNote2.Enabled = False
        txtNote2.EnterFocusColor = Color.LemonChiffon
        txtNote2.EnterKey = True
        txtNote2.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNote2.ForeColor = Color.Black
        txtNote2.Location = New Point(441, 77)
        txtNote2.Mandatory = False
        txtNote2.MandatoryColor = Color.Empty
        txtNote2.MaxLength = 50
        txtNote2.Name = "txtNote2"
        txtNote2.NumericOnly = False
        txtNote2.ReplaceApostrophe = True
        txtNote2.ReplaceChar = True
        txtNote2.ReplacePeriod = False
        txtNote2.SelectAllText = False
        txtNote2.Size = New Size(475, 23)
        txtNote2.TabIndex = 4
        txtNote2.Tag = "2"
        ' 
        ' lblNote4
        ' 
        lblNote4.CharacterOnly = False
        lblNote4.Enabled = False
        lblNote4.EnterFocusColor = Color.LemonChiffon
        lblNote4.EnterKey = True
        lblNote4.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote4.ForeColor = Color.Black
        lblNote4.Location = New Point(183, 131)
        lblNote4.Mandatory = False
        lblNote4.MandatoryColor = Color.Empty
        lblNote4.MaxLength = 25
        lblNote4.Name = "lblNote4"
        lblNote4.NumericOnly = False
        lblNote4.ReplaceApostrophe = True
        lblNote4.ReplaceChar = True
        lblNote4.ReplacePeriod = False
        lblNote4.SelectAllText = False
        lblNote4.Size = New Size(223, 23)
        lblNote4.TabIndex = 7
        lblNote4.Tag = "4"
        ' 
        ' lblNote2
        ' 
        lblNote2.CharacterOnly = False
        lblNote2.Enabled = False
        lblNote2.EnterFocusColor = Color.LemonChiffon
        lblNote2.EnterKey = True
        lblNote2.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote2.ForeColor = Color.Black
        lblNote2.Location = New Point(183, 79)
        lblNote2.Mandatory = False
        lblNote2.MandatoryColor = Color.Empty
        lblNote2.MaxLength = 25
        lblNote2.Name = "lblNote2"
        lblNote2.NumericOnly = False
        lblNote2.ReplaceApostrophe = True
        lblNote2.ReplaceChar = True
        lblNote2.ReplacePeriod = False
        lblNote2.SelectAllText = False
        lblNote2.Size = New Size(223, 23)
        lblNote2.TabIndex = 3
        lblNote2.Tag = "2"
        ' 
        ' lblNote1
        ' 
        lblNote1.CharacterOnly = False
        lblNote1.Enabled = False
        lblNote1.EnterFocusColor = Color.LemonChiffon
        lblNote1.EnterKey = True
        lblNote1.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblNote1.ForeColor = Color.Black
        lblNote1.Location = New Point(183, 52)
        lblNote1.Mandatory = False
        lblNote1.MandatoryColor = Color.Empty
        lblNote1.MaxLength = 25
        lblNote1.Name = "lblNote1"
        lblNote1.NumericOnly = False
        lblNote1.ReplaceApostrophe = True
        lblNote1.ReplaceChar = True
        lblNote1.ReplacePeriod = False
        lblNote1.SelectAllText = False
        lblNote1.Size = New Size(223, 23)
        lblNote1.TabIndex = 1
        lblNote1.Tag = "1"
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 1
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        TableLayoutPanel1.Controls.Add(grpNotes, 0, 1)
        TableLayoutPanel1.Controls.Add(lblSepHorz, 0, 0)
        TableLayoutPanel1.Dock = DockStyle.Fill
        TableLayoutPanel1.Location = New Point(0, 49)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TableLayoutPanel1.Size = New Size(993, 579)
        TableLayoutPanel1.TabIndex = 170
        ' 
        ' lblSepHorz
        ' 
        lblSepHorz.Appearance.BackColor = Color.Gainsboro
        lblSepHorz.Appearance.Options.UseBackColor = True
        lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        lblSepHorz.Dock = DockStyle.Top
        lblSepHorz.Location = New Point(3, 3)
        lblSepHorz.Name = "lblSepHorz"
        lblSepHorz.Size = New Size(987, 2)
        lblSepHorz.TabIndex = 150
        ' 
        ' btnNew
        ' 
        btnNew.Appearance.BackColor = Color.Transparent
        btnNew.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnNew.Appearance.Options.UseBackColor = True
        btnNew.Appearance.Options.UseFont = True
        btnNew.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), Image)
        btnNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnNew.Location = New Point(140, 14)
        btnNew.Name = "btnNew"
        btnNew.Size = New Size(75, 48)
        btnNew.TabIndex = 150
        btnNew.Text = "Clear"
        ' 
        ' barTools
        ' 
        barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Bar1})
        barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        barTools.DockControls.Add(barDockControlTop)
        barTools.DockControls.Add(barDockControlBottom)
        barTools.DockControls.Add(barDockControlLeft)
        barTools.DockControls.Add(barDockControlRight)
        barTools.Form = Me
        barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {btnDone, btnAdd, btnClear, btnHelp, lblScreen})
        barTools.MaxItemId = 19
        barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {RepositoryItemCalcEdit1})
        ' 
        ' Bar1
        ' 
        Bar1.BarName = "barTools"
        Bar1.DockCol = 0
        Bar1.DockRow = 0
        Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnClear, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Bar1.OptionsBar.AllowQuickCustomization = False
        Bar1.OptionsBar.DisableClose = True
        Bar1.OptionsBar.DisableCustomization = True
        Bar1.OptionsBar.DrawDragBorder = False
        Bar1.OptionsBar.UseWholeRow = True
        Bar1.Text = "Tools"
        ' 
        ' lblScreen
        ' 
        lblScreen.Caption = "Notes"
        lblScreen.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        lblScreen.Id = 16
        lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), Image)
        lblScreen.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblScreen.ItemAppearance.Normal.Options.UseFont = True
        lblScreen.Name = "lblScreen"
        lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ' 
        ' btnClear
        ' 
        btnClear.Caption = "Clear"
        btnClear.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnClear.Id = 10
        btnClear.ImageOptions.Image = CType(resources.GetObject("btnClear.ImageOptions.Image"), Image)
        btnClear.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        btnClear.ItemAppearance.Normal.Options.UseFont = True
        btnClear.Name = "btnClear"
        btnClear.Tag = ""
        ' 
        ' btnAdd
        ' 
        btnAdd.Caption = "Add"
        btnAdd.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnAdd.Id = 7
        btnAdd.ImageOptions.Image = CType(resources.GetObject("btnAdd.ImageOptions.Image"), Image)
        btnAdd.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnAdd.ItemAppearance.Normal.Options.UseFont = True
        btnAdd.Name = "btnAdd"
        btnAdd.Tag = ""
        ' 
        ' btnHelp
        ' 
        btnHelp.Caption = "Help"
        btnHelp.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnHelp.Id = 13
        btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), Image)
        btnHelp.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnHelp.ItemAppearance.Normal.Options.UseFont = True
        btnHelp.Name = "btnHelp"
        btnHelp.Tag = ""
        ' 
        ' btnDone
        ' 
        btnDone.Caption = "Done"
        btnDone.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnDone.Id = 2
        btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), Image)
        btnDone.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        btnDone.ItemAppearance.Normal.Options.UseFont = True
        btnDone.Name = "btnDone"
        btnDone.Tag = ""
        ' 
        ' barDockControlTop
        ' 
        barDockControlTop.CausesValidation = False
        barDockControlTop.Dock = DockStyle.Top
        barDockControlTop.Location = New Point(0, 0)
        barDockControlTop.Manager = barTools
        barDockControlTop.Size = New Size(993, 49)
        ' 
        ' barDockControlBottom
        ' 
        barDockControlBottom.CausesValidation = False
        barDockControlBottom.Dock = DockStyle.Bottom
        barDockControlBottom.Location = New Point(0, 628)
        barDockControlBottom.Manager = barTools
        barDockControlBottom.Size = New Size(993, 0)
        ' 
        ' barDockControlLeft
        ' 
        barDockControlLeft.CausesValidation = False
        barDockControlLeft.Dock = DockStyle.Left
        barDockControlLeft.Location = New Point(0, 49)
        barDockControlLeft.Manager = barTools
        barDockControlLeft.Size = New Size(0, 579)
        ' 
        ' barDockControlRight
        ' 
        barDockControlRight.CausesValidation = False
        barDockControlRight.Dock = DockStyle.Right
        barDockControlRight.Location = New Point(993, 49)
        barDockControlRight.Manager = barTools
        barDockControlRight.Size = New Size(0, 579)
        ' 
        ' RepositoryItemCalcEdit1
        ' 
        RepositoryItemCalcEdit1.AutoHeight = False
        RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        ' 
        ' frmNotes
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        AutoScaleMode = AutoScaleMode.None
        ClientSize = New Size(993, 628)
        Controls.Add(TableLayoutPanel1)
        Controls.Add(barDockControlLeft)
        Controls.Add(barDockControlRight)
        Controls.Add(barDockControlBottom)
        Controls.Add(barDockControlTop)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Name = "frmNotes"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Enter Notes"
        CType(grpNotes, ComponentModel.ISupportInitialize).EndInit()
        grpNotes.ResumeLayout(False)
        XtraScrollableControl7.ResumeLayout(False)
        XtraScrollableControl7.PerformLayout()
        ContextMenuStrip1.ResumeLayout(False)
        CType(chkSaveLabels.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn10.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn9.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn8.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkOn1.Properties, ComponentModel.ISupportInitialize).EndInit()
        TableLayoutPanel1.ResumeLayout(False)
        TableLayoutPanel1.PerformLayout()
        CType(barTools, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCalcEdit1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents grpNotes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents txtNote8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote10 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblNote1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents chkSaveLabels As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtNote10 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNote9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents chkOn10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOn1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnClear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
End Class
