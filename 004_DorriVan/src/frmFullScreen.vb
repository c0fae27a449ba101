Imports System.IO
Imports System.Reflection

''' <summary>
''' The full-screen drawing: GarmentToolbars saves the active drawing to Contents\Temp.las and opens
''' this screen, which loads it into CADAll for editing. The left toolbar buttons carry the name of
''' their UserTool in Tag and run it through ProcessCommands; clicks of a user tool (align, mirror)
''' go to CADMouseDown, and lblCmd shows the prompts.
''' </summary>
Public Class frmFullScreen

    Private Sub frmFullScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsHelpFlag = Me.Name
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadFullScreenArrays()

            Dim sTempLASPath As String = gsSystemPath & "\Contents\Temp.las"
            If File.Exists(sTempLASPath) Then
                CADAll.LoadLAS(sTempLASPath)
            End If
            CADAll.DelayZoomAllTool(10)
            lblCmd.Text = String.Empty
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub ToolButtons_Click(sender As Object, e As EventArgs) _
        Handles btnSelectAll.Click, btnDelete.Click, btnLineTool.Click, btnArcTool.Click, btnTrim.Click, _
        btnFlipLeftRight.Click, btnFlipUpDown.Click, btnMovePointTool.Click, btnMeasureLengths.Click, _
        btnMeasureDistance.Click, btnMeasureAngle.Click, btnAlignTool.Click, btnMirrorLine.Click, btnText.Click, _
        btnGroupPatterns.Click, btnUngroupPattern.Click, btnGuideLines.Click, btnSnapSelect.Click, _
        btnSnapMidpoint.Click, btnRedraw.Click, btnZoomAll.Click, btnZoomIn.Click, btnZoomOut.Click, _
        btnZoomWindow.Click, btnOpen.Click

        Try
            glCurrUserTool = CType([Enum].Parse(GetType(UserTool), CStr(DirectCast(sender, Control).Tag)), UserTool)
            ProcessCommands()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub CADAll_UserToolLButtonDown(x As Double, y As Double) Handles CADAll.UserToolLButtonDown
        CADMouseDown(x, y)
    End Sub

    ''' <summary>
    ''' Measure Distance: each segment, in the screen's units, adds to gdObjLength (zeroed when the
    ''' tool starts), and the total shows in the status bar, where Measure Lengths shows its total.
    ''' </summary>
    Private Sub CADAll_MeasureDistanceSegmentLength(dist As Double) Handles CADAll.MeasureDistanceSegmentLength
        gdObjLength = RoundNum(gdObjLength + RoundNum(dist * udtGlobal.dUnits))
        frmMain.sbShowMeas.Caption = gdObjLength & " " & udtGlobal.sUnitsAbr
    End Sub

    Private Sub CADAll_MeasureAngleToolComplete(dAngle As Double) Handles CADAll.MeasureAngleToolComplete
        frmMain.sbShowMeas.Caption = Format(CADAll.ToDegrees(dAngle), "##0.00") & " deg"
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' Back to the garment screen that HideForm hid when the full screen opened.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Try
            glCurrUserTool = UserTool.None
            gbFullScreenFlag = False
            gsFormFlag = gsPrevFormLoadedFlag
            Me.Dispose()
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
