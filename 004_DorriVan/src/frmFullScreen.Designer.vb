<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFullScreen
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
        Me.flpTools = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblCmd = New DevExpress.XtraEditors.LabelControl()
        Me.btnSelectAll = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLineTool = New DevExpress.XtraEditors.SimpleButton()
        Me.btnArcTool = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTrim = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFlipLeftRight = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFlipUpDown = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMovePointTool = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMeasureLengths = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMeasureDistance = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMeasureAngle = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAlignTool = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMirrorLine = New DevExpress.XtraEditors.SimpleButton()
        Me.btnText = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGroupPatterns = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUngroupPattern = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGuideLines = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSnapSelect = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSnapMidpoint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRedraw = New DevExpress.XtraEditors.SimpleButton()
        Me.btnZoomAll = New DevExpress.XtraEditors.SimpleButton()
        Me.btnZoomIn = New DevExpress.XtraEditors.SimpleButton()
        Me.btnZoomOut = New DevExpress.XtraEditors.SimpleButton()
        Me.btnZoomWindow = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDone = New DevExpress.XtraEditors.SimpleButton()
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.CADPocket = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        Me.SuspendLayout()
        '
        'CADAll
        '
        Me.CADAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADAll.Name = "CADAll"
        '
        'flpTools
        '
        Me.flpTools.AutoScroll = True
        Me.flpTools.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpTools.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpTools.Size = New System.Drawing.Size(136, 600)
        Me.flpTools.WrapContents = False
        Me.flpTools.Name = "flpTools"
        '
        'lblCmd
        '
        Me.lblCmd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCmd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCmd.Size = New System.Drawing.Size(1000, 24)
        Me.lblCmd.Name = "lblCmd"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.btnSelectAll.Tag = "SelectAll"
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.Name = "btnSelectAll"
        '
        'btnDelete
        '
        Me.btnDelete.Size = New System.Drawing.Size(110, 24)
        Me.btnDelete.Tag = "Delete"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.Name = "btnDelete"
        '
        'btnLineTool
        '
        Me.btnLineTool.Size = New System.Drawing.Size(110, 24)
        Me.btnLineTool.Tag = "LineTool"
        Me.btnLineTool.Text = "Line"
        Me.btnLineTool.Name = "btnLineTool"
        '
        'btnArcTool
        '
        Me.btnArcTool.Size = New System.Drawing.Size(110, 24)
        Me.btnArcTool.Tag = "ArcTool"
        Me.btnArcTool.Text = "Arc"
        Me.btnArcTool.Name = "btnArcTool"
        '
        'btnTrim
        '
        Me.btnTrim.Size = New System.Drawing.Size(110, 24)
        Me.btnTrim.Tag = "Trim"
        Me.btnTrim.Text = "Trim"
        Me.btnTrim.Name = "btnTrim"
        '
        'btnFlipLeftRight
        '
        Me.btnFlipLeftRight.Size = New System.Drawing.Size(110, 24)
        Me.btnFlipLeftRight.Tag = "FlipLeftRight"
        Me.btnFlipLeftRight.Text = "Flip Left/Right"
        Me.btnFlipLeftRight.Name = "btnFlipLeftRight"
        '
        'btnFlipUpDown
        '
        Me.btnFlipUpDown.Size = New System.Drawing.Size(110, 24)
        Me.btnFlipUpDown.Tag = "FlipUpDown"
        Me.btnFlipUpDown.Text = "Flip Up/Down"
        Me.btnFlipUpDown.Name = "btnFlipUpDown"
        '
        'btnMovePointTool
        '
        Me.btnMovePointTool.Size = New System.Drawing.Size(110, 24)
        Me.btnMovePointTool.Tag = "MovePointTool"
        Me.btnMovePointTool.Text = "Move Point"
        Me.btnMovePointTool.Name = "btnMovePointTool"
        '
        'btnMeasureLengths
        '
        Me.btnMeasureLengths.Size = New System.Drawing.Size(110, 24)
        Me.btnMeasureLengths.Tag = "MeasureLengths"
        Me.btnMeasureLengths.Text = "Measure Lengths"
        Me.btnMeasureLengths.Name = "btnMeasureLengths"
        '
        'btnMeasureDistance
        '
        Me.btnMeasureDistance.Size = New System.Drawing.Size(110, 24)
        Me.btnMeasureDistance.Tag = "MeasureDistance"
        Me.btnMeasureDistance.Text = "Measure Distance"
        Me.btnMeasureDistance.Name = "btnMeasureDistance"
        '
        'btnMeasureAngle
        '
        Me.btnMeasureAngle.Size = New System.Drawing.Size(110, 24)
        Me.btnMeasureAngle.Tag = "MeasureAngle"
        Me.btnMeasureAngle.Text = "Measure Angle"
        Me.btnMeasureAngle.Name = "btnMeasureAngle"
        '
        'btnAlignTool
        '
        Me.btnAlignTool.Size = New System.Drawing.Size(110, 24)
        Me.btnAlignTool.Tag = "AlignTool"
        Me.btnAlignTool.Text = "Align"
        Me.btnAlignTool.Name = "btnAlignTool"
        '
        'btnMirrorLine
        '
        Me.btnMirrorLine.Size = New System.Drawing.Size(110, 24)
        Me.btnMirrorLine.Tag = "MirrorLine"
        Me.btnMirrorLine.Text = "Mirror"
        Me.btnMirrorLine.Name = "btnMirrorLine"
        '
        'btnText
        '
        Me.btnText.Size = New System.Drawing.Size(110, 24)
        Me.btnText.Tag = "Text"
        Me.btnText.Text = "Text"
        Me.btnText.Name = "btnText"
        '
        'btnGroupPatterns
        '
        Me.btnGroupPatterns.Size = New System.Drawing.Size(110, 24)
        Me.btnGroupPatterns.Tag = "GroupPatterns"
        Me.btnGroupPatterns.Text = "Group"
        Me.btnGroupPatterns.Name = "btnGroupPatterns"
        '
        'btnUngroupPattern
        '
        Me.btnUngroupPattern.Size = New System.Drawing.Size(110, 24)
        Me.btnUngroupPattern.Tag = "UngroupPattern"
        Me.btnUngroupPattern.Text = "Ungroup"
        Me.btnUngroupPattern.Name = "btnUngroupPattern"
        '
        'btnGuideLines
        '
        Me.btnGuideLines.Size = New System.Drawing.Size(110, 24)
        Me.btnGuideLines.Tag = "GuideLines"
        Me.btnGuideLines.Text = "Guidelines"
        Me.btnGuideLines.Name = "btnGuideLines"
        '
        'btnSnapSelect
        '
        Me.btnSnapSelect.Size = New System.Drawing.Size(110, 24)
        Me.btnSnapSelect.Tag = "SnapSelect"
        Me.btnSnapSelect.Text = "Snap Select"
        Me.btnSnapSelect.Name = "btnSnapSelect"
        '
        'btnSnapMidpoint
        '
        Me.btnSnapMidpoint.Size = New System.Drawing.Size(110, 24)
        Me.btnSnapMidpoint.Tag = "SnapMidpoint"
        Me.btnSnapMidpoint.Text = "Snap Midpoint"
        Me.btnSnapMidpoint.Name = "btnSnapMidpoint"
        '
        'btnRedraw
        '
        Me.btnRedraw.Size = New System.Drawing.Size(110, 24)
        Me.btnRedraw.Tag = "Redraw"
        Me.btnRedraw.Text = "Redraw"
        Me.btnRedraw.Name = "btnRedraw"
        '
        'btnZoomAll
        '
        Me.btnZoomAll.Size = New System.Drawing.Size(110, 24)
        Me.btnZoomAll.Tag = "ZoomAll"
        Me.btnZoomAll.Text = "Zoom All"
        Me.btnZoomAll.Name = "btnZoomAll"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Size = New System.Drawing.Size(110, 24)
        Me.btnZoomIn.Tag = "ZoomIn"
        Me.btnZoomIn.Text = "Zoom In"
        Me.btnZoomIn.Name = "btnZoomIn"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Size = New System.Drawing.Size(110, 24)
        Me.btnZoomOut.Tag = "ZoomOut"
        Me.btnZoomOut.Text = "Zoom Out"
        Me.btnZoomOut.Name = "btnZoomOut"
        '
        'btnZoomWindow
        '
        Me.btnZoomWindow.Size = New System.Drawing.Size(110, 24)
        Me.btnZoomWindow.Tag = "ZoomWindow"
        Me.btnZoomWindow.Text = "Zoom Window"
        Me.btnZoomWindow.Name = "btnZoomWindow"
        '
        'btnOpen
        '
        Me.btnOpen.Size = New System.Drawing.Size(110, 24)
        Me.btnOpen.Tag = "Open"
        Me.btnOpen.Text = "Open File"
        Me.btnOpen.Name = "btnOpen"
        '
        'btnHelp
        '
        Me.btnHelp.Size = New System.Drawing.Size(110, 24)
        Me.btnHelp.Text = "Help"
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Size = New System.Drawing.Size(110, 24)
        Me.btnDone.Text = "Done"
        Me.btnDone.Name = "btnDone"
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
        Me.Controls.Add(Me.flpTools)
        Me.Controls.Add(Me.lblCmd)
        Me.flpTools.Controls.Add(Me.btnSelectAll)
        Me.flpTools.Controls.Add(Me.btnDelete)
        Me.flpTools.Controls.Add(Me.btnLineTool)
        Me.flpTools.Controls.Add(Me.btnArcTool)
        Me.flpTools.Controls.Add(Me.btnTrim)
        Me.flpTools.Controls.Add(Me.btnFlipLeftRight)
        Me.flpTools.Controls.Add(Me.btnFlipUpDown)
        Me.flpTools.Controls.Add(Me.btnMovePointTool)
        Me.flpTools.Controls.Add(Me.btnMeasureLengths)
        Me.flpTools.Controls.Add(Me.btnMeasureDistance)
        Me.flpTools.Controls.Add(Me.btnMeasureAngle)
        Me.flpTools.Controls.Add(Me.btnAlignTool)
        Me.flpTools.Controls.Add(Me.btnMirrorLine)
        Me.flpTools.Controls.Add(Me.btnText)
        Me.flpTools.Controls.Add(Me.btnGroupPatterns)
        Me.flpTools.Controls.Add(Me.btnUngroupPattern)
        Me.flpTools.Controls.Add(Me.btnGuideLines)
        Me.flpTools.Controls.Add(Me.btnSnapSelect)
        Me.flpTools.Controls.Add(Me.btnSnapMidpoint)
        Me.flpTools.Controls.Add(Me.btnRedraw)
        Me.flpTools.Controls.Add(Me.btnZoomAll)
        Me.flpTools.Controls.Add(Me.btnZoomIn)
        Me.flpTools.Controls.Add(Me.btnZoomOut)
        Me.flpTools.Controls.Add(Me.btnZoomWindow)
        Me.flpTools.Controls.Add(Me.btnOpen)
        Me.flpTools.Controls.Add(Me.btnHelp)
        Me.flpTools.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.CADTorso)
        Me.Controls.Add(Me.CADCollar)
        Me.Controls.Add(Me.CADSleeve)
        Me.Controls.Add(Me.CADPocket)
        Me.Controls.Add(Me.CADLower)
        Me.Controls.Add(Me.CADFacing)
        '
        'frmFullScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "frmFullScreen"
        Me.Text = "Full Screen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CADAll As CADEngine.NET.CADControl
    Friend WithEvents flpTools As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblCmd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSelectAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLineTool As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnArcTool As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTrim As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFlipLeftRight As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFlipUpDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMovePointTool As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMeasureLengths As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMeasureDistance As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMeasureAngle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAlignTool As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMirrorLine As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnText As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnGroupPatterns As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUngroupPattern As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnGuideLines As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSnapSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSnapMidpoint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRedraw As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnZoomAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnZoomIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnZoomOut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnZoomWindow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents CADPocket As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl

End Class
