Imports DevExpress.XtraBars

Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm
    'PURPOSE OF CLASS: Contains the majority of the code in the program, such as the events for the menues and other objects on the form.

    ''' <summary>
    ''' This decides whether the application may close. In retail mode a changed, non-empty drawing
    ''' prompts for saving first.
    ''' </summary>
    Private Sub frmPatterns_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'PURPOSE: To prevent exiting of program without saving or canceliing
        Try
            ' Both flags are reset on each close attempt, so a cancel from an earlier attempt does
            ' not carry over.
            gbCancelExit = False
            gbProgramClosing = False

            If gbShowHelp = True Then frmHelp.Dispose()

            ' Evaluation mode closes without a save prompt. The temp undo files are erased below
            ' only when the close is not cancelled.
            If gbRetailMode = False Then
                gbProgramClosing = True
            End If


            If gbRetailMode = True Then
                'Only ask for saving if the drawing is not empty.
                If gActiveCAD.IsDrawingEmpty = True Or gbDrawingHasChanged = False Then
                    ' An empty or unchanged drawing closes without prompting. Settings are stored
                    ' only on paths that go on to close.
                    gbProgramClosing = True
                    UpdateSettings()
                    UpdateConfigSettings()
                Else
                    ExitProgram()
                    ' e.Cancel takes gbCancelExit as ExitProgram leaves it. True keeps the form
                    ' open and skips storing settings.
                    e.Cancel = gbCancelExit 'Prevent exit
                    If gbCancelExit = False Then
                        gbProgramClosing = True
                        UpdateSettings()
                        UpdateConfigSettings()
                    End If
                End If
            End If

            'Erases the temp undo las files from the undo folder
            If gbCancelExit = False Then KillTempFiles()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            'BarManager1 toolbar layout ----------------------------------------------
            sFileName = gsSystemPath & "\Contents\Toolbars\PEToolbarLayout.xml"
            ' This runs in Finally, so the layout is written on every close attempt, including one
            ' the user cancels or one that raised an error.
            BarManager1.SaveLayoutToXml(sFileName)
            ' The application ends only when the user did not cancel and a path above set
            ' gbProgramClosing. After an error in the retail branch the flag can still be False.
            ' Not again inside Application.Exit's own closing: Mono raises FormClosing anew for each call.
            If gbCancelExit = False And gbProgramClosing = True And e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' This loads the style named in udtGlobal, takes an undo snapshot, optionally ungroups all
    ''' groups, then checks the sloper layers.
    ''' </summary>
    Private Sub OpenStyle()
        'PURPOSE: To open an existing las file.
        Dim i As Integer

        Try
            'Add a backslash if it's missing.
            If udtGlobal.LastSavePath.ToLower.EndsWith("\") = False Then udtGlobal.LastSavePath = udtGlobal.LastSavePath & "\"
            ' LastSavePath now ends in a backslash, so the style name is joined without a
            ' separator. Example: "Patterns" and "Skirt" give "Patterns\Skirt.las".
            sFileName = udtGlobal.LastSavePath & udtGlobal.OpenStyleName & ".las"

            'Set drawing name at top of form.
            sbDrawingName.Caption = "Drawing Name: " & sFileName

            ' When the file does not exist nothing is loaded, yet the caption above, gsDrawingName
            ' and the undo snapshot below still use this name.
            If System.IO.File.Exists(sFileName) = True Then
                bReturnVal = CAD1.LoadLAS(sFileName)
            End If
            'Make sure everything is deselected, especially if file was merged.
            If gActiveCAD.IsDrawingEmpty = False Then
                bReturnVal = CAD1.DeSelectAll
            End If

            gsDrawingName = sFileName

            'Save file to undo folder in case of undo is requested immediately.
            sUndoFileName = gsSystemPath + "\Contents\Undo\TempUndo" + CStr(giUndoLevel) + ".las"
            ' The undo snapshot is written before any ungrouping, under the current giUndoLevel,
            ' so an immediate undo returns to the drawing as loaded. bReturnVal is overwritten
            ' here, so the sloper check below depends on this save, or on SelectAll when
            ' ungrouping runs, and not on LoadLAS.
            bReturnVal = gActiveCAD.SaveLAS(sUndoFileName)

            'Check flag for each style opened
            If udtGlobal.UngroupOnOpenFlag = True Then
                'Explode all grouped objects only if blocks (groups) are found.
                If CheckBlocks() = True Then
                    bReturnVal = gActiveCAD.SelectAll
                    gActiveCAD.ExplodeTool()
                    gActiveCAD.DeSelectAll
                    gActiveCAD.UnloadUnusedSymbolDefinitions()

                    giUndoLevel = giUndoLevel + 1
                    ' The undo level always advances, but the tool is recorded only below 25. 2100
                    ' is the id the Group command uses in this form.
                    If giUndoLevel < 25 Then
                        glPrevUndoTool(giUndoLevel) = 2100
                    End If
                End If
            End If
            'Delay zoom all to resolve seams issue in drawing when it first opens, or after ungrouping.
            CAD1.DelayZoomAllTool(100)
            'Check for sloper
            If bReturnVal = True Then
                'Sloper layers can be 43 to 47
                For i = 43 To 47
                    ' The loop stops at the first of layers 43 to 47 that holds data. If none
                    ' does, the sloper stays hidden and the button ends disabled with the show
                    ' glyph.
                    If gActiveCAD.GetLayerHasData(i) = True Then
                        gbSloperExists = True
                        gbShowSloper = True
                        btnShowSloper.Enabled = True
                        btnShowSloper.Glyph = My.Resources.HideSloper
                        Exit For
                    Else
                        gbSloperExists = False
                        gbShowSloper = False
                        btnShowSloper.Enabled = False
                        btnShowSloper.Glyph = My.Resources.ShowSloper
                    End If
                Next i
            End If
            udtGlobal.OpenPE = False
            UpdateSettings()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub frmDrawing_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'PURPOSE: Redraws form when resized.
        If bIsLoading = False Then
            ' Minimizing closes every floating window. Which docker is closed depends on the tool
            ' group, and these id lists must match those in CAD1_EscapeKey.
            Select Case Me.WindowState
                Case FormWindowState.Normal 'Resize to original
                    CAD1.RedrawTool()
                Case FormWindowState.Maximized
                    CAD1.RedrawTool()
                Case FormWindowState.Minimized
                    If frmCalc.Created = True Then frmCalc.Dispose()
                    Select Case glCurrUserTool
                        Case 1056, 1067, 1073, 1091, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4004
                            If frmDockerOB.Created = True Then frmDockerOB.Dispose()
                        Case 2050, 2130, 2136, 2138, 2260
                            If frmDockerMS.Created = True Then frmDockerMS.Dispose()
                        Case Else
                            If frmDocker.Created = True Then frmDocker.Dispose()
                    End Select
                    If frmHelp.Created = True Then frmHelp.Dispose()
                    If frmTextEditor.Created = True Then frmTextEditor.Dispose()
                    If frmOpen.Created = True Then frmOpen.Dispose()
            End Select
        End If
    End Sub


    Private Sub CalculatorMenu_Click(sender As Object, e As EventArgs) Handles btnCalculator.ItemClick
        'PURPOSE: To open a calculator for the user
        glCurrUserTool = 2030
        ' Each command handler stores its tool id in glCurrUserTool before calling TrackUndo.
        ' CAD1_SelectObject and CAD1_ToolComplete branch on that id later.
        TrackUndo()
    End Sub

    ''' <summary>
    ''' This toggles between inches (iUnits 0, factor 1, 3 decimals) and centimetres (iUnits 1,
    ''' factor 2.54, 1 decimal). The engine works in inches, so 10 engine units show as 25.4 in cm
    ''' mode.
    ''' </summary>
    Private Sub Units_Click(sender As Object, e As EventArgs) Handles btnUnits.ItemClick
        'PURPOSE: To toggle between Us or metric units
        If udtGlobal.iUnits = 0 Then
            udtGlobal.iUnits = 1
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            btnUnits.Caption = "Units: CM"
        Else
            udtGlobal.iUnits = 0
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            btnUnits.Caption = "Units: IN"
        End If
    End Sub


    Private Sub NewMenu_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        'PURPOSE: To begin a new doc
        glCurrUserTool = 2054
        TrackUndo()
    End Sub


    Private Sub OpenMenu_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        'PURPOSE: To open a pattern doc
        Dim blRetail As Boolean

        ' In evaluation mode Open, Merge, Save, Save As and Print only show a message and leave
        ' the current tool unchanged.
        blRetail = gbRetailMode

        Select Case blRetail
            Case False 'Eval mode
                sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                CustomBox(sMsg, 1)
            Case True 'Normal retail mode
                glCurrUserTool = 2086
                TrackUndo()
        End Select
    End Sub

    Private Sub MergeMenu_Click(sender As Object, e As EventArgs) Handles btnMerge.ItemClick
        'PURPOSE: To merge an existing pattern las file to the pattern currently open in the CAD tool.
        Dim blRetail As Boolean

        blRetail = gbRetailMode

        Select Case blRetail
            Case False 'Eval mode
                sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                CustomBox(sMsg, 1)
            Case True 'Normal retail mode
                glCurrUserTool = 2084
                TrackUndo()
        End Select
    End Sub

    Private Sub SaveMenu_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        'PURPOSE: To save a pattern
        Dim blRetail As Boolean

        blRetail = gbRetailMode
        Select Case blRetail
            Case False 'Eval mode
                sMsg = "This program is running in evaluation mode. Saving files has been disabled."
                CustomBox(sMsg, 1)
            Case True 'Normal retail mode
                glCurrUserTool = 2088
                TrackUndo()
        End Select
    End Sub

    Private Sub SaveAsMenu_Click(sender As Object, e As EventArgs) Handles btnSaveAs.ItemClick
        'PURPOSE: To save a pattern with a new name
        Dim blRetail As Boolean

        blRetail = gbRetailMode

        Select Case blRetail
            Case False 'Eval mode
                sMsg = "This program is running in evaluation mode. Saving files has been disabled."
                CustomBox(sMsg, 1)
            Case True 'Normal retail mode
                glCurrUserTool = 2080
                TrackUndo()
        End Select
    End Sub

    Private Sub PrintMenu_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        'PURPOSE: To print the pattern(s) on screen.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Printing files has been disabled."
            CustomBox(sMsg, 1)
        Else
            glCurrUserTool = 2087
            TrackUndo()
        End If
    End Sub

    Private Sub ExitMenu_Click(sender As Object, e As EventArgs) Handles btnExit.ItemClick
        'PURPOSE: To exit the pattern editor
        glCurrUserTool = 2090
        TrackUndo()
    End Sub

    Private Sub UndoMenu_Click(sender As Object, e As EventArgs) Handles btnUndo.ItemClick
        'PURPOSE: To save each command line step
        glCurrUserTool = 2163
        TrackUndo()
    End Sub

    Private Sub SelectAllMenu_Click(sender As Object, e As EventArgs) Handles btnSelectAll.ItemClick
        'PURPOSE: To select all objects in the drawing.
        glCurrUserTool = 2210
        TrackUndo()
    End Sub


    Private Sub SelectCrossingMenu_Click(sender As Object, e As EventArgs) Handles btnSelectCrossing.ItemClick
        'PURPOSE: To allow user to manually select start and end points of an object.
        glCurrUserTool = 2212
        TrackUndo()
    End Sub

    Private Sub ColorSelectMenu_Click(sender As Object, e As EventArgs) Handles btnColorSelect.ItemClick
        'PURPOSE: To select objects based on a pen color.
        glCurrUserTool = 1069
        TrackUndo()
    End Sub

    Private Sub ChangeColorMenu_Click(sender As Object, e As EventArgs) Handles btnChange.ItemClick
        'PURPOSE: To change the pen color of seleted objects.
        glCurrUserTool = 2032
        TrackUndo()
    End Sub

    Private Sub LineMenu_Click(sender As Object, e As EventArgs) Handles btnLine.ItemClick
        'PURPOSE: To draw a straight line.
        glCurrUserTool = 2120
        TrackUndo()
    End Sub

    Private Sub ArcMenu_Click(sender As Object, e As EventArgs) Handles btnArc.ItemClick
        'PURPOSE: To draw an arc.
        glCurrUserTool = 2004
        TrackUndo()
    End Sub

    Private Sub CircleMenu_Click(sender As Object, e As EventArgs) Handles btnCircle.ItemClick
        'PURPOSE: To draw a circle
        glCurrUserTool = 2033
        TrackUndo()
    End Sub

    Private Sub Point_Click(sender As Object, e As ItemClickEventArgs) Handles btnPoint.ItemClick
        'PURPOSE: To add a point at the end of line or on a line.
        glCurrUserTool = 2181
        TrackUndo()
    End Sub

    Private Sub RectangleMenu_Click(sender As Object, e As EventArgs) Handles btnRectangle.ItemClick
        'PURPOSE: To draw a rectangle.
        glCurrUserTool = 2192
        TrackUndo()
    End Sub

    Private Sub TextMenu_Click(sender As Object, e As EventArgs) Handles btnText.ItemClick
        'PURPOSE: To add text to the drawing.
        glCurrUserTool = 2241
        TrackUndo()
    End Sub

    Private Sub CurveMenu_Click(sender As Object, e As EventArgs) Handles btnCurve.ItemClick
        'PURPOSE: To draw a curve with a dart end.
        glCurrUserTool = 2039
        TrackUndo()
    End Sub

    Private Sub SpecificationMenu_Click(sender As Object, e As EventArgs) Handles btnSpec.ItemClick
        'PURPOSE: To draw a specification.
        glCurrUserTool = 2218
        TrackUndo()
    End Sub


    Private Sub AlignMenu_Click(sender As Object, e As EventArgs) Handles btnAlign.ItemClick
        'PURPOSE: To align endpoints or points on a line.
        glCurrUserTool = 2001
        TrackUndo()
    End Sub

    Private Sub CopyMenu_Click(sender As Object, e As EventArgs) Handles btnCopy.ItemClick
        'PURPOSE: To copy a selected object in the drawing.
        glCurrUserTool = 2035
        TrackUndo()
    End Sub

    Private Sub FlipHMenu_Click(sender As Object, e As EventArgs) Handles btnFlipH.ItemClick
        'PURPOSE: To flip a selected object in the drawing horizontally.
        glCurrUserTool = 2083
        TrackUndo()
    End Sub

    Private Sub FlipVMenu_Click(sender As Object, e As EventArgs) Handles btnFlipV.ItemClick
        'PURPOSE: To flip a selected object in the drawing vertically.
        glCurrUserTool = 2089
        TrackUndo()
    End Sub

    Private Sub IntersectMenu_Click(sender As Object, e As EventArgs) Handles btnIntersect.ItemClick
        'PURPOSE: To locate an intersection point of two lines.
        glCurrUserTool = 2110
        TrackUndo()
    End Sub

    Private Sub LocateMidPointMenu_Click(sender As Object, e As EventArgs) Handles btnLocateMid.ItemClick
        'PURPOSE: To locate a midpoint between two points.
        glCurrUserTool = 2124
        TrackUndo()
    End Sub

    Private Sub LocatePointsMenu_Click(sender As Object, e As EventArgs) Handles btnLocatePt.ItemClick
        'PURPOSE: To locate a point at a specific x,y location on the drawing grid.
        glCurrUserTool = 2121
        TrackUndo()
    End Sub

    Private Sub MirrorMenu_Click(sender As Object, e As EventArgs) Handles btnMirror.ItemClick
        'PURPOSE: To flip a selected object in the drawing along a selected axis.
        glCurrUserTool = 2133
        TrackUndo()
    End Sub

    Private Sub MovePointMenu_Click(sender As Object, e As EventArgs) Handles btnMovePoint.ItemClick
        'PURPOSE: To move a point in the drawing.
        glCurrUserTool = 2135
        TrackUndo()
    End Sub

    Private Sub OffsetMenu_Click(sender As Object, e As EventArgs) Handles btnOffset.ItemClick
        'PURPOSE: To offset a line by a selected distance.
        glCurrUserTool = 2160
        TrackUndo()
    End Sub

    Private Sub RotateMenu_Click(sender As Object, e As EventArgs) Handles btnRotate.ItemClick
        'PURPOSE: To rotate a selected object in the drawing.
        glCurrUserTool = 2194
        TrackUndo()
    End Sub

    Private Sub RotateAngleMenu_Click(sender As Object, e As EventArgs) Handles btnRotateAngle.ItemClick
        'PURPOSE: To rotate a selected object by a selected amount in the drawing.
        glCurrUserTool = 2190
        TrackUndo()
    End Sub

    Private Sub RotateUnitsMenu_Click(sender As Object, e As EventArgs) Handles btnRotateUnits.ItemClick
        'PURPOSE: To rotate a selected unit amount object by the number entered.
        glCurrUserTool = 2198
        TrackUndo()
    End Sub

    Private Sub ScaleMenu_Click(sender As Object, e As EventArgs) Handles btnScale.ItemClick
        'PURPOSE: To scale a selected object in the drawing.
        glCurrUserTool = 2229
        TrackUndo()
    End Sub

    Private Sub ScissorsMenu_Click(sender As Object, e As EventArgs) Handles btnScissors.ItemClick
        'PURPOSE: To scissor cut an object.
        glCurrUserTool = 2020
        TrackUndo()
    End Sub

    Private Sub SegmentMenu_Click(sender As Object, e As EventArgs) Handles btnSegment.ItemClick
        'PURPOSE: To determine the length of a segment in an object.
        glCurrUserTool = 2215
        TrackUndo()
    End Sub

    Private Sub SquareLineMenu_Click(sender As Object, e As EventArgs) Handles btnSquareLine.ItemClick
        'PURPOSE: To construct a line perpendicular to another selectded line.
        glCurrUserTool = 2230
        TrackUndo()
    End Sub

    Private Sub DartTransferMenu_Click(sender As Object, e As EventArgs) Handles btnDartTransfer.ItemClick
        'PURPOSE: To set the origin and terminus dart points of a line.
        glCurrUserTool = 2053
        TrackUndo()
    End Sub

    Private Sub SlashSpreadMenu_Click(sender As Object, e As EventArgs) Handles btnSlashSpread.ItemClick
        'PURPOSE: To spred a selected amount at multiple locations starting from the origin point.
        glCurrUserTool = 2223
        TrackUndo()
    End Sub

    Private Sub SlashPivotMenu_Click(sender As Object, e As EventArgs) Handles btnSlashPivot.ItemClick
        'PURPOSE: To spread a selected amount at multiple locations starting from the terminus point.
        glCurrUserTool = 2226
        TrackUndo()
    End Sub

    Private Sub TrueDartMenu_Click(sender As Object, e As EventArgs) Handles btnTrueDart.ItemClick
        'PURPOSE: To translate a selecte dart or point to a point.
        glCurrUserTool = 2240
        TrackUndo()
    End Sub

    Private Sub TruePleatsMenu_Click(sender As Object, e As EventArgs) Handles btnTruePleat.ItemClick
        'PURPOSE: To translate a selected line or point set to a point.
        glCurrUserTool = 2243
        TrackUndo()
    End Sub

    Private Sub MoveDartPointMenu_Click(sender As Object, e As EventArgs) Handles btnMoveDart.ItemClick
        'PURPOSE: To translate a selected line or point set to a point.
        glCurrUserTool = 2131
        TrackUndo()
    End Sub

    Private Sub PlaceSymbolMenu_Click(sender As Object, e As EventArgs) Handles btnPlaceSymbol.ItemClick
        'PURPOSE: To place a symbol in the drawing on top of existing line.
        glCurrUserTool = 2182
        TrackUndo()
    End Sub

    Private Sub ZoomAllMenu_Click(sender As Object, e As EventArgs) Handles btnZoomAll.ItemClick
        'PURPOSE: To zoom into the drawing
        glCurrZoomTool = 2270
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomWindowMenu_Click(sender As Object, e As EventArgs) Handles btnZoomWindow.ItemClick
        glCurrZoomTool = 2273
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomInMenu_Click(sender As Object, e As EventArgs) Handles btnZoomIn.ItemClick
        'PURPOSE: To zoom in on a particular object once selected
        glCurrZoomTool = 2271
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomOutMenu_Click(sender As Object, e As EventArgs) Handles btnZoomOut.ItemClick
        'PURPOSE: To zoom out on a particular object once selected
        glCurrZoomTool = 2272
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomPreviousMenu_Click(sender As Object, e As EventArgs) Handles btnZoomPrevious.ItemClick
        'PURPOSE: To zoom to the prev screen view on the drawing after a zoom has been performed
        glCurrZoomTool = 2274
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomSelectedMenu_Click(sender As Object, e As EventArgs) Handles btnZoomSelected.ItemClick
        'PURPOSE: To zoom to an object once selected
        glCurrZoomTool = 2277
        ProcessZoomCommands()
    End Sub

    Private Sub MeasureDistanceMenu_Click(sender As Object, e As EventArgs) Handles btnMeasure.ItemClick
        'PURPOSE: To add an object measuring tool to the CAD tool
        glCurrUserTool = 2136
        TrackUndo()
    End Sub

    Private Sub MeasureAngleMenu_Click(sender As Object, e As EventArgs) Handles btnMeasureAngle.ItemClick
        'PURPOSE: To measure the angle between two points in the drawing.
        glCurrUserTool = 2130
        TrackUndo()
    End Sub

    Private Sub TapeMeasureMenu_Click(sender As Object, e As EventArgs) Handles btnTapeMeasure.ItemClick
        'PURPOSE: To measure a  circumference of a tape measure when placed against an object.
        glCurrUserTool = 2242
        TrackUndo()
    End Sub


    Private Sub ConstPointsMenu_Click(sender As Object, e As EventArgs) Handles btnConstPt.ItemClick
        'PURPOSE: To draw a construction point on the drawing
        glCurrUserTool = 2034
        TrackUndo()
    End Sub

    Private Sub DecimalMenu_Click(sender As Object, e As EventArgs) Handles btnDecimalChart.ItemClick
        'PURPOSE: To switch the units of the FM tool to decimals and the negative sign.
        glCurrUserTool = 2050
        TrackUndo()
    End Sub

    Private Sub GroupMenu_Click(sender As Object, e As EventArgs) Handles btnGroup.ItemClick
        'PURPOSE: To group multiple objects in the drawing.
        glCurrUserTool = 2100
        TrackUndo()
    End Sub

    Private Sub UngroupMenu_Click(sender As Object, e As EventArgs) Handles btnUngroup.ItemClick
        'PURPOSE: To ungroup multiple objects in the drawing.
        glCurrUserTool = 2101
        TrackUndo()
    End Sub

    Private Sub ContentsMenu_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        'PURPOSE: To display help.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub PrintMarksMenu_Click(sender As Object, e As EventArgs) Handles btnPrintMarks.ItemClick
        'PURPOSE: To toggle Print Marks between on and off.
        udtPrint.PrintMarks = Not (udtPrint.PrintMarks)
        ' A mark style of -1 is replaced by 0 when marks are turned on, so marks are never on with
        ' style -1.
        If udtPrint.PrintMarks = True Then
            If udtPrint.PrintMarkStyle = -1 Then
                udtPrint.PrintMarkStyle = 0
            End If
            sMsg = "Printing registration marks has been turned on."
            CustomBox(sMsg, MsgBoxOk)
        Else
            sMsg = "Printing registration marks has been turned off."
            CustomBox(sMsg, MsgBoxOk)
        End If
        btnPrintMarks.Caption = "Print Registration Marks - " & GetOnOff(udtPrint.PrintMarks)
    End Sub

    Private Sub FillSymbolMenu(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        'PURPOSE: To fill symbol in drawing
        glCurrUserTool = 1062
        ProcessCommands()
    End Sub

    Private Sub ObjectInfoMenu(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnObjectInfo.ItemClick
        'PURPOSE: Opens the object information tool.
        glCurrUserTool = 2161
        ' This command goes through ProcessCommands rather than TrackUndo.
        ProcessCommands()
    End Sub

#Region "CAD Events"
    Private Sub CAD1_DeSelectAllEvent() Handles CAD1.DeSelectAllEvent
        'PURPOSE: To deselect objects.
        CAD1.RedrawTool()
        lblCmd.Text = String.Empty
        ' With the tool cleared, later mouse-downs are ignored until a new tool is picked.
        glCurrUserTool = 0
    End Sub

    Private Sub CAD1_SelectObject() Handles CAD1.SelectObjectEvent
        'PURPOSE: When an object is selected, check to see if properties need to be updated.
        glPrevUserTool = glCurrUserTool
        ' The tool is copied before branching, so the space bar repeats it after the selection.
        gbSelectFlag = True

        Select Case glCurrUserTool
            ' These tools act on the selected object and go through TrackUndo at selection time.
            ' Merge (2084) and Open (2086) skip the property lookup.
            Case 2032, 2035, 2121, 2124, 2161, 2215, 2230
                TrackUndo()
            Case 2084, 2086
                'Do nothing

            Case Else
                GetSelectedObjectProperties()
        End Select
    End Sub

    Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey
        'PURPOSE: To delete objects from the drawing
        If CAD1.IsAnythingSelected = True Then
            ' This acts only when something is selected. 2070 is the delete tool id passed to
            ' TrackUndo.
            glCurrUserTool = 2070
            If glCurrUserTool > 0 Then TrackUndo()
        End If
    End Sub

    ''' <summary>
    ''' The engine length is converted to display units and rounded before the docker shows it.
    ''' Example: 10 becomes 25.4 in cm mode.
    ''' </summary>
    Private Sub CAD1_DimDistInput(d As Double) Handles CAD1.DimDistInput
        'PURPOSE: To measure the distance on the grid
        gdDimLength = RoundNum(d * udtGlobal.dUnits)
        ShowDocker()
    End Sub

    Private Sub CAD1_EscapeKey() Handles CAD1.EscapeKey
        'PURPOSE: To escape a step or deselect an object.
        Try

            gbShowDocker = False
            gsCmdLine = String.Empty
            lblCmd.Text = String.Empty

            'Save Form Location
            Select Case glCurrUserTool
                ' The docker position is stored before the docker is disposed, so it can be shown
                ' at the same place next time. These id lists must match those in
                ' frmDrawing_Resize.
                Case 1056, 1067, 1073, 1091, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4004
                    If frmDockerOB.Visible = True Then
                        udtGlobal.formDockerPt.X = frmDockerOB.Location.X
                        udtGlobal.formDockerPt.Y = frmDockerOB.Location.Y
                        UpdateSettings()
                        frmDockerOB.Dispose()
                    End If
                Case 2050, 2130, 2136, 2138, 2260

                    If frmDockerMS.Visible = True Then
                        udtGlobal.formDockerPt.X = frmDockerMS.Location.X
                        udtGlobal.formDockerPt.Y = frmDockerMS.Location.Y
                        UpdateSettings()
                        frmDockerMS.Dispose()
                    End If
                Case Else  'All other userTools
                    If frmDocker.Visible = True Then
                        udtGlobal.formDockerPt.X = frmDocker.Location.X
                        udtGlobal.formDockerPt.Y = frmDocker.Location.Y
                        UpdateSettings()
                        frmDocker.Dispose()
                    End If
            End Select

            Select Case glCurrUserTool 'tools that should be exited
                ' These tools abort their pending operation and are kept as the previous tool, so
                ' the space bar can restart them. Other tools are dropped without updating
                ' glPrevUserTool.
                Case 2053, 2082, 2121, 2131, 2136, 2150, 2223, 2226, 2240, 2241, 2243
                    gActiveCAD.AbortOperation()
                    'Undo last click.
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                Case Else
                    glCurrUserTool = 0
            End Select
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            gActiveCAD.RedrawTool()
            ' The second redraw follows DeSelectAll, so the screen shows no selection.
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub CAD1_MeasureDistanceSegmentLength(dist As Double) Handles CAD1.MeasureDistanceSegmentLength
        Try
            ' The running total restarts only while the docker total still reads "00.00".
            ' Otherwise each segment adds to the previous sum.
            If frmDockerMS.lblMSDist1.Text = "00.00" Then
                TotalDist = 0
            End If

            lblCmd.Text = My.Resources.str816

            dist = RoundNum(dist * udtGlobal.dUnits)
            ' Each segment is converted and rounded before it is added. Example: two 3 in segments
            ' in cm mode give 7.62 each and a total of 15.24.
            TotalDist = RoundNum(TotalDist + dist)
            ' gdPasteLength holds the running total, not the last segment.
            gdPasteLength = TotalDist 'set to total length so that value can be used for "Paste Length" option
            frmDockerMS.lblMSDist0.Text = dist.ToString & " " & udtGlobal.sUnits
            frmDockerMS.lblMSDist1.Text = TotalDist.ToString & " " & udtGlobal.sUnits
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub CAD1_MeasureAngleToolComplete(dAngle As Double) Handles CAD1.MeasureAngleToolComplete
        Try
            ' The engine angle is converted to degrees and cut to two decimals through a formatted
            ' string, so 45.678 becomes 45.68. gdPasteLength receives the angle, so after this
            ' tool the paste option pastes degrees.
            dAngle = gActiveCAD.ToDegrees(dAngle)
            dAngle = CDbl(Format(dAngle, "##0.00"))
            gdPasteLength = dAngle 'set to total length so that value can be used for "Paste Length" option
            frmDockerMS.lblMSDist4.Text = CStr(dAngle) & " deg"

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub CAD1_ToolMeasureXYComplete(x As Double, y As Double) Handles CAD1.ToolMeasureXYComplete
        Try
            ' The value is multiplied by dUnits and rounded to the decimal count of the current
            ' unit, like the distance handler.
            x = Math.Round(x * udtGlobal.dUnits, udtGlobal.RoundUnits)
            y = Math.Round(y * udtGlobal.dUnits, udtGlobal.RoundUnits)
            frmDockerMS.lblMSDist2.Text = x.ToString
            frmDockerMS.lblMSDist3.Text = y.ToString
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub CAD1_DirectDistance(d As Double) Handles CAD1.DirectDistance
        'Put value in inches in CAD engine as d
        If udtGlobal.iUnits = 1 Then
            ' This uses the literal 2.54 rather than dUnits, so the two values must stay equal.
            ' Example: 25.4 typed in cm mode reaches the engine as 10.
            d = d / 2.54
        End If


        CAD1.SetDirectDistancePoint(d)

    End Sub

    Private Sub CAD1_NewCommandLine() Handles CAD1.NewCommandLine
        gsCmdLine = gActiveCAD.GetCommandLine

        'Skip the first mouse click from the Command line menu.
        If gsCmdLine <> lblCmd.Text Then
            ' The comparison is with the upper-cased label. A prompt that holds lowercase letters
            ' therefore always counts as new, and the next mouse message is ignored.
            gActiveCAD.SetIgnoreNextMouseMessage(1)
        End If

        ' An empty command line leaves the previous prompt on the label.
        If gsCmdLine <> String.Empty Then lblCmd.Text = gsCmdLine.ToUpper
    End Sub

    Private Sub CAD1_DrawingModified() Handles CAD1.DrawingModified
        'PURPOSE: The drawing has been modified-- enable save operation
        gbDrawingHasChanged = True
    End Sub

    Private Sub CAD1_SpaceBar() Handles CAD1.SpaceBar
        'PURPOSE: To repeat the tool last selected.
        glCurrUserTool = glPrevUserTool
        ' glPrevUserTool is set on selection and by Escape for some tools. A value of 0 means
        ' there is nothing to repeat.
        If glCurrUserTool > 0 Then TrackUndo()
    End Sub

    Private Sub CAD1_ToolComplete(id As Integer) Handles CAD1.ToolComplete
        'PURPOSE: To complete the tool
        'NOTE:  glCurrUserTool is set by mnu* event before current tool is completed
        '       iTool is never set more than 10000 in CAD control
        If id = 2139 Then glCurrUserTool = 2139
        ' Completion ids 2139 and 2111 replace the current tool so they reach TrackUndo below.
        ' While Offset (2160) is active, the id passed on is forced to 2160.
        If id = 2111 Then glCurrUserTool = 2111
        If glCurrUserTool = 2160 Then id = 2160

        ' Tools in the first two lists get no further action here. All others go to
        ' CADToolComplete with the id as rewritten above.
        Select Case glCurrUserTool
            Case 2121, 2130, 2136, 2137, 2138, 2150, 2182, 2190, 2195, 2198, 2229, 2230
                'Do nothing
            Case 2053, 2082, 2131, 2219, 2223, 2226, 2240, 2243
                'Do nothing
            Case 2111, 2139
                TrackUndo()
            Case Else
                CADToolComplete(id)
        End Select
    End Sub

    Private Sub CAD1_UserToolLButtonDown(x As Double, y As Double) Handles CAD1.UserToolLButtonDown
        ' Mouse-downs are ignored while no tool is active (0), for example after Escape or a
        ' deselect.
        Select Case glCurrUserTool
            Case Is <> 0
                CADMouseDown(x, y)
        End Select
    End Sub

    Private Sub CAD1_XY(x As Double, y As Double) Handles CAD1.XY
        'PURPOSE: To change x, y points to selected units.

        Select Case udtGlobal.iUnits
            Case 0 'inches
                'Do nothing, just take pixels and feed that point into the X, Y position on screen
            Case 1  'cm
                'Take x and divide it by the CM value per pixel
                x = x / udtGlobal.dUnits
                y = y / udtGlobal.dUnits
        End Select

        ' In cm mode x and y were divided by dUnits above, so 25.4, 50.8 is passed on as 10, 20.
        ' Inch mode passes them unchanged.
        CAD1.SetXYPoint(x, y)
    End Sub

    Private Sub CAD1_NewMessage() Handles CAD1.NewMessage
        'PURPOSE: NA
        CADNewMessage()
    End Sub

    Private Sub CAD1_NewCommand(id As Integer) Handles CAD1.NewCommand
        'PURPOSE: Track current Zoom Tool to execute it after completion
        Select Case id
            ' Zoom ids only change glCurrZoomTool, so the active drawing tool stays set through a
            ' zoom. These ids match the zoom toolbar buttons.
            Case 2270, 2271, 2272, 2273, 2274, 2277
                glCurrZoomTool = id
                ProcessZoomCommands()
            Case 2244
                ' Typed TR toggles the Trace Mode item, as choosing it from the Utilities menu does.
                chkTR.Checked = Not chkTR.Checked
            Case Else
                ' Any other command id from the engine becomes the current tool as if it had been
                ' picked from the toolbar.
                glCurrUserTool = id
                TrackUndo()
        End Select
    End Sub

    Private Sub CAD1_EnterKey() Handles CAD1.EnterKey
        'PURPOSE: To track the key pressed after telling the CAD tool to clear the command lines.
        'If leading 0 shows up during digit entry, press ENTER.
        On Error Resume Next
        ' Under On Error Resume Next a failure in ProcessEnterKey is ignored, and the label and
        ' flags below are still reset.
        CAD1.ProcessEnterKey()

        lblCmd.Text = String.Empty
        bCmdLineCleared = True
        bDirectDistanceEntry = False
    End Sub

#End Region
End Class
