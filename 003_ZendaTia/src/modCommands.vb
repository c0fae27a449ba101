''' <summary>
''' Dispatches numbered commands to a CAD control held in gActiveCAD, and keeps a numbered set of
''' saved drawing snapshots for undo. TrackUndo runs first for the command in glCurrUserTool. It
''' closes the docker for some commands, saves the drawing to TempUndo&lt;level&gt;.las before the
''' others, and then hands off to ProcessCommands. ProcessCommands' Select arms start tools, open
''' forms or the docker, and set the prompt in frmPatterns.lblCmd. The other routines are helpers
''' those arms use: selection checks and counts, handle lists in gTempEHandles, length reports,
''' removal of invalid objects and empty symbols, and entering or leaving trace mode. State is
''' shared through globals such as glCurrUserTool, giUndoLevel, glClickCount and glEHandle0, and
''' many arms set glCurrUserTool back to 0 when they finish at once.
''' </summary>
Friend Module modCommands

    ''' <summary>
    ''' Message buffer reused for each CustomBox call raised in this module.
    ''' </summary>
    Private sMsg As String
    ''' <summary>
    ''' Set to -1 whenever command 2198 or 2053 starts its user tool.
    ''' </summary>
    Private iRotateDirection As Integer
    ''' <summary>
    ''' Set to -1 whenever command 2223 or 2226 starts its user tool.
    ''' </summary>
    Private iSlashDirection As Integer
    ''' <summary>
    ''' Holds CAD call results in TrackUndo and ResetTraceMode. ProcessCommands,
    ''' GetSelectedTextCount and the two delete routines declare their own local of the same name,
    ''' which hides this one.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Snapshot path, built as gsSystemPath\Contents\Undo\TempUndo&lt;level&gt;.las both in
    ''' TrackUndo and in the undo arm of ProcessCommands, so the names written and read agree.
    ''' </summary>
    Private sUndoFileName As String

    ''' <summary>
    ''' Saves an undo snapshot and then runs the command. The snapshot is written under the current
    ''' giUndoLevel before the level is raised, so the file for level N holds the drawing as it was
    ''' before the command that moved the level from N to N+1. Example: at level 3 a drawing command
    ''' writes TempUndo3.las, leaves the level at 4 and records the command in glPrevUndoTool(4).
    ''' Command 2163 then drops the level to 3 and reloads TempUndo3.las.
    ''' </summary>
    Friend Sub TrackUndo() 'Tracks which tool/command was used last
        'for undo purposes

        ' CloseDocker clears glCurrUserTool, so the picked command is put back after each call.
        Dim iPickedTool As Integer = glCurrUserTool

        Try

            ' Zero means no command is pending, so nothing is saved or processed.
            If glCurrUserTool = 0 Then
                Exit Sub
            End If

            Select Case glCurrUserTool 'set commands to skip

                ' These commands take no snapshot and leave the docker as it is, but they still
                ' reach ProcessCommands below.
                Case 1066, 2220, 2221, 2222, 2231, 2270, 2271, 2272, 2273, 2274, 2277

                ' These commands close an open docker but take no snapshot. 2163, which steps the
                ' undo level back, is among them, so stepping back never writes a snapshot of its
                ' own.
                Case 2030, 2034, 2050, 2054, 2080, 2081, 2086, 2087, 2088,
                    2130, 2136, 2161, 2163, 2164, 2210, 2212, 2242

                    If gbShowDocker Then
                        CloseDocker()
                        glCurrUserTool = iPickedTool
                    End If

                ' 2139 neither saves nor closes the docker, and the second Select below clears it
                ' without running ProcessCommands.
                Case 2139

                Case 2160 'dont hide docker for this command as you might want to continue changing settings

                    ' The snapshot is written while the docker stays open, so every repeat of 2160
                    ' (an Apply press in ProcessCommands) stores a fresh state to step back to.
                    sUndoFileName = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                    bReturnVal = gActiveCAD.SaveLAS(sUndoFileName)

                    ' Levels run from 0 to 25. Below 25 the level is raised and the command is
                    ' recorded against the new level. At 25 the snapshot just written as
                    ' TempUndo25.las is followed by a reset to level 0 and KillTempFiles, and the
                    ' undo arm does nothing at level 0.
                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    Else
                        ' The level is never raised past 25 here, so this test only catches the
                        ' top of the range.
                        If giUndoLevel = 25 Then
                            giUndoLevel = 0
                            KillTempFiles()
                        End If
                    End If

                ' Any command not named above both closes the docker and takes a snapshot, so a
                ' command ID is undoable by default unless it is listed in one of the groups
                ' above.
                Case Else 'all other commands

                    If gbShowDocker Then
                        CloseDocker()
                        glCurrUserTool = iPickedTool
                    End If

                    sUndoFileName = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                    bReturnVal = gActiveCAD.SaveLAS(sUndoFileName)

                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    Else
                        If giUndoLevel = 25 Then
                            giUndoLevel = 0
                            KillTempFiles()
                        End If
                    End If
            End Select

            ' Recorded before the dispatch below, because ProcessCommands may set glCurrUserTool
            ' to 0 or to another command such as 1048.
            glPrevUserTool = glCurrUserTool 'set previous tool global to the current tool global. 

            Select Case glCurrUserTool
                ' 2111 was given a snapshot above but is cleared here without being dispatched,
                ' while 2139 gets neither.
                Case 2111, 2139
                    glCurrUserTool = 0
                Case Else
                    ProcessCommands()
            End Select
        Catch ex As Exception
            ' Errors go to GeneralError under this routine's own name, which is read through
            ' reflection.
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the command held in glCurrUserTool. Most arms either start an interactive CAD tool,
    ''' store its ID in glToolID and show a resource prompt, or do a one-shot action and set
    ''' glCurrUserTool back to 0 with an empty prompt. Arms that start UserTool set glClickCount,
    ''' and often glEHandle0, to 0 first. Each arm that does not leave through Exit Sub ends with
    ''' the redraw after the Select.
    ''' </summary>
    Friend Sub ProcessCommands()

        ' Hides the module's bReturnVal, so save and load results stay local to this routine.
        Dim bReturnVal As Boolean
        Dim bResult As Boolean = True
        ' lWidth and lStyle stay at -1 and are passed that way to SaveBitmap. The colour values
        ' start at -1 until GetColorRGB fills them.
        Dim lEhandle As Long = -1
        Dim lRed As Long = -1
        Dim lGreen As Long = -1
        Dim lBlue As Long = -1
        Dim lWidth As Long = -1
        Dim lStyle As Long = -1

        Try

            'turn off Expand dimension when not in use
            gActiveCAD.ClearCommand()

            Dim strFileExtension As String

            Select Case glCurrUserTool
                Case 2244
                    ' gbTraceMode is set before this point. True enters trace mode, and False
                    ' leaves it and restores the attributes that SetTraceMode stored.
                    Select Case gbTraceMode
                        Case True
                            SetTraceMode()
                        Case False
                            ResetTraceMode()
                    End Select
                Case 2005
                    gActiveCAD.AutoPanTool()
                Case 1071
                    ' Because glCurrUserTool is 1071 here, DeleteInvalidObjects reports its result
                    ' in a message box.
                    DeleteInvalidObjects()
                    DeleteEmptySymbolDefinitions()
                Case 1090
                    ' Click counter and first handle are cleared before UserTool(1) starts.
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId()
                Case 1091
                    ShowDocker()
                Case 1067
                    ShowDocker()
                Case 2070
                    ' Erases only when something is selected, but the command is cleared either
                    ' way.
                    If gActiveCAD.IsAnythingSelected = True Then
                        gActiveCAD.EraseTool()
                        gActiveCAD.RedrawTool()
                    End If
                    glCurrUserTool = 0
                    ' frmPatterns.lblCmd is the shared prompt line; one-shot arms blank it when
                    ' they clear glCurrUserTool.
                    frmPatterns.lblCmd.Text = String.Empty
                Case 2086
                    ' Typed FO and FM are refused in evaluation mode as the File menu's Open and Merge are.
                    If gbRetailMode = False Then
                        sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                    OpenDrawing()
                Case 2084
                    If gbRetailMode = False Then
                        sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                    frmOpen.ShowDialog()
                Case 2054
                    ClearCurrentDrawing()
                Case 2088
                    ' In evaluation mode the save is refused, and Exit Sub also skips the closing
                    ' redraw.
                    Select Case gbRetailMode
                        Case False
                            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                            CustomBox(sMsg, 1)
                            Exit Sub
                        Case True
                            ' PETutorial.las is never written over by this command.
                            If gsDrawingName = "PETutorial.las" Then
                                Exit Sub
                            End If
                            ' Erased entities and unused symbol definitions are dropped before the
                            ' emptiness test, so a drawing that holds only erased objects counts
                            ' as empty and is not saved.
                            gActiveCAD.PurgeErased()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()
                            If gActiveCAD.IsDrawingEmpty = False Then
                                ' VB's string = treats Nothing as an empty string, so these tests
                                ' do not throw. An unnamed drawing goes to Save As.
                                If gsDrawingName = "Drawing 1" Or gsDrawingName Is Nothing Or gsDrawingName = String.Empty Then
                                    DeleteInvalidObjects()
                                    SaveFileAs()
                                Else
                                    strFileExtension = GetFileExtension(gsDrawingName)
                                    ' Lowercased so that, for example, .JPG or .Dxf choose the
                                    ' same writer as the lowercase forms.
                                    strFileExtension = strFileExtension.ToLower
                                    DeleteInvalidObjects()
                                    Select Case strFileExtension
                                        Case ".jpg", ".bmp", ".png"
                                            gActiveCAD.SaveBitmap(udtGlobal.CurrPath & gsDrawingName, lWidth, lStyle)
                                            ' After each save the undo level returns to 0 and
                                            ' KillTempFiles runs, so the undo arm cannot step back
                                            ' past a save.
                                            giUndoLevel = 0
                                            KillTempFiles()
                                        Case ".dxf"
                                            bReturnVal = gActiveCAD.SaveDXF(udtGlobal.CurrPath & gsDrawingName)
                                            giUndoLevel = 0
                                            KillTempFiles()
                                        Case Else
                                            bReturnVal = gActiveCAD.SaveLAS(udtGlobal.CurrPath & gsDrawingName)
                                            giUndoLevel = 0
                                            KillTempFiles()
                                    End Select
                                    ' gbDrawingHasChanged is cleared only when bReturnVal is True.
                                    If bReturnVal = True Then gbDrawingHasChanged = False
                                End If
                            End If
                    End Select
                Case 2080
                    Select Case gbRetailMode
                        Case False
                            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                            CustomBox(sMsg, 1)
                            Exit Sub
                        Case True
                            ' Unlike 2088, invalid objects are deleted before the purge, and every
                            ' drawing name goes to Save As.
                            DeleteInvalidObjects()
                            gActiveCAD.PurgeErased()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()
                            If gActiveCAD.IsDrawingEmpty = False Then
                                SaveFileAs()
                            End If
                    End Select
                Case 2087
                    Select Case gbRetailMode
                        Case False
                            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                            CustomBox(sMsg, 1)
                            Exit Sub
                        Case True
                            ' An empty drawing is not printed, and no message is shown.
                            If gActiveCAD.IsDrawingEmpty = False Then
                                PrintCurrentDrawing()
                            End If
                    End Select
                Case 2090
                    ExitProgram()
                Case 2163
                    ' Steps back one level and rebuilds the drawing from TempUndo<level>.las, the
                    ' file TrackUndo wrote before the command that raised the level. At level 0
                    ' nothing changes, but the command and prompt are still cleared.
                    If giUndoLevel > 0 Then
                        giUndoLevel = giUndoLevel - 1
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        sUndoFileName = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                        If System.IO.File.Exists(sUndoFileName) = True Then
                            bReturnVal = gActiveCAD.LoadLAS(sUndoFileName)
                            gActiveCAD.DeSelectAll()
                            gActiveCAD.ZoomPreviousTool()
                        End If
                    End If
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
                Case 2210
                    ' Selecting and redrawing complete the command, so it is cleared at once.
                    bReturnVal = gActiveCAD.SelectAll()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
                Case 2212
                    gActiveCAD.SelectCrossingTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str1220
                ' Selects every entity whose RGB colour matches the first selected entity, through
                ' a filter that is active only for the SelectAll call.
                Case 1069
                    'set selection flag to match 
                    bReturnVal = gActiveCAD.First(lEhandle) 'get FIRST object
                    bReturnVal = gActiveCAD.FirstSelected(lEhandle) 'get current selected object
                    gActiveCAD.GetColorRGB(lEhandle, lRed, lGreen, lBlue) 'get objects RGB color

                    'select objects base on same RGB color 
                    bReturnVal = gActiveCAD.SetSelectionFilterByRGB(-1, -1, lRed, lGreen, lBlue, -1, -1)

                    'apply the selection filter 
                    gActiveCAD.SetSelectionFilterActive(True)

                    'turn selection on
                    gActiveCAD.SelectAll()

                    'redraw the screen
                    gActiveCAD.RedrawTool()

                    'then remove the selection filter
                    gActiveCAD.SetSelectionFilterActive(False)
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
                Case 4004
                    ShowDocker()
                Case 1066
                    ' Swaps which entities are selected, then clears the command.
                    bReturnVal = gActiveCAD.ReverseSelection()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
                Case 2164
                    ShowDocker()
                Case 2120
                    gActiveCAD.LineTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str700
                Case 2040
                    gActiveCAD.ContinuousLineTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                Case 2031
                    gActiveCAD.CurveTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str330
                Case 2039
                    gActiveCAD.ParabolaTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                Case 2004
                    gActiveCAD.ArcTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str120
                Case 2033
                    gActiveCAD.CircleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str310
                Case 2192
                    gActiveCAD.RectangleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str1100
                Case 2218
                    gActiveCAD.LinDimTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str1235
                Case 2181
                    ' Layer 8 and colInternalLine are set as defaults around PointTool, and then
                    ' the user's layer and colour are put back from udtObj.
                    gActiveCAD.SetLayer(-1, 8)
                    gActiveCAD.SetColor(-1, colInternalLine)
                    gActiveCAD.PointTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    gActiveCAD.SetLayer(-1, udtObj.Layer)
                    gActiveCAD.SetColor(-1, udtObj.Color)
                Case 2241
                    ' With nothing selected, a user tool starts. Otherwise the command becomes
                    ' 1048: exactly one selected text entity (kind 7) opens the text editor, and
                    ' any other count opens the docker. GetSelectedTextCount also stores that
                    ' single text's handle in glEHandle0 and its base point in gdpP0.
                    If gActiveCAD.IsAnythingSelected = False Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        lblCmd.Text = My.Resources.str1405
                    Else
                        If GetSelectedTextCount() = 1 Then
                            glCurrUserTool = 1048
                            frmTextEditor.Show()
                        Else
                            glCurrUserTool = 1048
                            ShowDocker()
                        End If
                    End If
                Case 2230
                    ' CheckForSelected sets the prompt when nothing is selected, and the tool is
                    ' started only when it returns True.
                    If CheckForSelected() = True Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmPatterns.lblCmd.Text = My.Resources.str1300
                    End If
                Case 2001
                    If CheckForSelected() = True Then
                        ' GetCounter copies the selected handles into gTempEHandles and sets
                        ' giEntityCount before the user tool starts.
                        GetCounter()
                        glClickCount = 0
                        gActiveCAD.UserTool(4)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmPatterns.lblCmd.Text = My.Resources.str101
                    End If
                Case 2020
                    gActiveCAD.BreakEntityTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str200
                Case 2035
                    If CheckForSelected() = True Then
                        ShowDocker()
                        frmPatterns.lblCmd.Text = My.Resources.str322
                    End If
                Case 2041
                    If CheckForSelected() = True Then
                        ShowDocker()
                        frmPatterns.lblCmd.Text = My.Resources.str950
                    End If
                Case 2219
                    If CheckForSelected() = True Then
                        ShowDocker()
                    End If
                ' 2083 and 2089 make the same call, and glCurrUserTool still holds which of the
                ' two was picked.
                Case 2083
                    If CheckForSelected() = True Then
                        FlipSelected()
                    End If
                Case 2089
                    If CheckForSelected() = True Then
                        FlipSelected()
                    End If
                Case 2121
                    If CheckForSelected() = True Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmPatterns.lblCmd.Text = My.Resources.str710
                    End If
                Case 2124
                    If CheckForSelected() = True Then
                        LocateMidPoint()
                    End If
                Case 2133
                    If CheckForSelected() = True Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmPatterns.lblCmd.Text = My.Resources.str810
                    End If
                Case 2135
                    ' The selection is cleared before MovePointTool starts.
                    gActiveCAD.DeSelectAll()
                    gActiveCAD.MovePointTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str750
                Case 2190
                    If CheckForSelected() = True Then
                        glClickCount = 0
                        gActiveCAD.UserTool(1)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        frmPatterns.lblCmd.Text = My.Resources.str1109
                    End If
                Case 2194
                    If CheckForSelected() = True Then
                        gActiveCAD.RotateTool()
                        glToolID = gActiveCAD.GetCurrentToolId()
                        ' Tool dialogs are turned off after RotateTool starts.
                        gActiveCAD.SetUseToolDialogs(False)
                        frmPatterns.lblCmd.Text = My.Resources.str1116
                    End If
                Case 2198
                    If CheckForSelected() Then
                        glClickCount = 0
                        gActiveCAD.UserTool(2)
                        glToolID = gActiveCAD.GetCurrentToolId()
                        iRotateDirection = -1
                        frmPatterns.lblCmd.Text = My.Resources.str1112
                    End If
                Case 2215
                    If CheckForSelected() Then
                        glClickCount = 0
                        ShowDocker()
                        frmPatterns.lblCmd.Text = My.Resources.str1205
                    End If
                Case 2229
                    If CheckForSelected() Then
                        ' The first selected entity's handle is left in glEHandle0, and its base
                        ' point, scaled by udtGlobal.dUnits, in gdpP0, before the docker opens.
                        bReturnVal = gActiveCAD.FirstSelected(glEHandle0)
                        Call GetPointBP(glEHandle0, 0, gdpP0)
                        gdpP0.X = gdpP0.X * udtGlobal.dUnits
                        gdpP0.Y = gdpP0.Y * udtGlobal.dUnits
                        ShowDocker()
                        frmPatterns.lblCmd.Text = My.Resources.str1201
                    End If
                Case 1072
                    frmCalcScale.Show()
                    frmPatterns.lblCmd.Text = My.Resources.str11152
                Case 2110
                    gActiveCAD.TrimTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str500
                Case 2160
                    ' While the docker is open, a repeat of 2160 presses its Apply button instead
                    ' of reopening it. TrackUndo has already saved a snapshot for that repeat.
                    If gbShowDocker Then
                        frmDocker.cmdOFApply.PerformClick()
                    Else
                        ShowDocker()
                        frmPatterns.lblCmd.Text = My.Resources.str900
                    End If
                Case 2052
                Case 2053
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.UserTool(4)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    iRotateDirection = -1
                    frmPatterns.lblCmd.Text = My.Resources.str400
                Case 2223
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    iSlashDirection = -1
                    frmPatterns.lblCmd.Text = My.Resources.str1250
                Case 2226
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.UserTool(2)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    iSlashDirection = -1
                    frmPatterns.lblCmd.Text = My.Resources.str1240
                Case 2240
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.UserTool(4)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str1401
                Case 2243
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.UserTool(5)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str1410
                Case 2131
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.UserTool(4)
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str800
                Case 2182
                    glClickCount = 0
                    glEHandle0 = 0
                    ShowDocker()
                Case 2228
                    glClickCount = 0
                    glEHandle0 = 0
                    ' Everything is selected before the docker opens.
                    gActiveCAD.SelectAll()
                    ShowDocker()
                    frmPatterns.lblCmd.Text = My.Resources.str1150
                Case 2136
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.MeasureDistanceTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str815
                    ShowDocker()
                Case 2130
                    glClickCount = 0
                    glEHandle0 = 0
                    gActiveCAD.MeasureAngleTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str826
                    ShowDocker()
                Case 2242
                    glCurrUserTool = 2242
                    frmTapeMeas.Show()
                Case 2270
                    gActiveCAD.ZoomAllTool()
                    ' Zoom-all through the user-command path clears glCurrUserTool.
                    ' ProcessZoomCommands does the same for glCurrZoomTool.
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
                Case 2273
                    gActiveCAD.ZoomWindowTool()
                    glToolID = gActiveCAD.GetCurrentToolId()
                    frmPatterns.lblCmd.Text = My.Resources.str1600
                Case 2191
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
                Case 1062
                    glClickCount = 0
                    glEHandle0 = 0
                    ShowDocker()
                Case 2032
                    If CheckForSelected() = True Then
                        ShowDocker()
                    End If
                Case 2034
                    ' Construction points and handle points are toggled together, following the
                    ' current construction-point state: off turns both on, and on turns both off.
                    gbConstPoints = gActiveCAD.GetConstructionPoint()
                    If gbConstPoints = False Then
                        gActiveCAD.SetConstructionPoint(True)
                        gActiveCAD.SetHandlePoint(True)
                    Else
                        gActiveCAD.SetConstructionPoint(False)
                        gActiveCAD.SetHandlePoint(False)
                    End If
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
                Case 2050
                    ShowDocker()
                Case 2030
                    frmCalc.Show()
                Case 2162
                    glCurrUserTool = 2162
                    ShowDocker()
                Case 2161
                    ' The prompt is cleared after the modal dialog closes.
                    If CheckForSelected() = True Then
                        frmObjectInfo.ShowDialog()
                        frmPatterns.lblCmd.Text = String.Empty
                    End If
                Case 2100
                    CreateLayoutBlocks()
                Case 2101
                    ' Symbol definitions left unused by the explode are unloaded.
                    gActiveCAD.ExplodeTool()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    glCurrUserTool = 0
                    frmPatterns.lblCmd.Text = String.Empty
            End Select

            'Redraw screen
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when something is selected, except that command 2219 also needs at least two
    ''' selected entities. With nothing selected, the commands in the first list keep glCurrUserTool
    ''' and show the resource prompt, while any other command gets a fixed prompt and is cleared to
    ''' 0. Example: 2230 with nothing selected returns False and stays current, while 2001 returns
    ''' False and glCurrUserTool becomes 0.
    ''' </summary>
    Friend Function CheckForSelected() As Boolean

        Dim bResult As Boolean = True

        If gActiveCAD.IsAnythingSelected() = False Then 'no selected objects

            Select Case glCurrUserTool
                Case 2032, 2035, 2121, 2124, 2161, 2215, 2230
                    frmPatterns.lblCmd.Text = My.Resources.str2000
                    bResult = False
                Case Else
                    bResult = False
                    frmPatterns.lblCmd.Text = "Please select object(s) first and then choose the tool."
                    glCurrUserTool = 0
            End Select

        Else

            Select Case glCurrUserTool

                Case 2219
                    Dim lCount As Long = gActiveCAD.GetSelectionCount
                    ' Example: one selected entity gives a count of 1, so the message box appears
                    ' and False is returned; two or more pass.
                    If lCount < 2 Then
                        sMsg = "Please select two or more adjoining objects."
                        CustomBox(sMsg, MsgBoxOk)
                        bResult = False
                    End If

            End Select

        End If
        CheckForSelected = bResult
    End Function

    ''' <summary>
    ''' Counts the selected text entities (kind 7) in a first pass. Only when that count is exactly
    ''' 1 does a second pass find that entity and store its handle in glEHandle0 and its base point
    ''' in gdpP0. If an exception occurs before the result is assigned, the function returns 0.
    ''' </summary>
    Friend Function GetSelectedTextCount() As Integer

        Dim iTextCount As Integer = 0

        Try

            Dim lEHandle As Long
            Dim iKind As Integer
            Dim lSelCount As Long
            Dim bReturnVal As Boolean

            'go thru entityblocks and find how many text objects there are
            'if more than one then goto docker edit
            'if = one, then display the quick box for editing text
            lSelCount = gActiveCAD.GetSelectionCount()
            gActiveCAD.First(lEHandle)

            bReturnVal = gActiveCAD.FirstSelected(lEHandle)
            ' FirstSelected and NextSelected return False past the last selected entity, which
            ' ends the loop.
            While bReturnVal = True
                iKind = gActiveCAD.GetKind(lEHandle)
                If iKind = 7 Then
                    iTextCount += 1
                End If
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            End While

            If iTextCount = 1 Then

                bReturnVal = gActiveCAD.FirstSelected(lEHandle)
                While bReturnVal = True
                    iKind = gActiveCAD.GetKind(lEHandle)
                    If iKind = 7 Then
                        glEHandle0 = lEHandle
                        Call GetPointBP(lEHandle, 0, gdpP0)
                        ' The search stops at the first text entity, which the count has shown to
                        ' be the only one.
                        Exit While
                    End If
                    bReturnVal = gActiveCAD.NextSelected(lEHandle)
                End While

            End If

            GetSelectedTextCount = iTextCount

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Copies the handles of the selection into gTempEHandles, stores the count in giEntityCount
    ''' and returns it. ReDim with lSelCount gives indexes 0 to lSelCount, and the loop fills 0 to
    ''' lSelCount - 1. With no selection FirstSelected fails, the loop is skipped and 0 is returned.
    ''' </summary>
    Friend Function GetCounter() As Integer

        'returns the # of selected entities

        Dim lSelCount As Long
        Dim lEHandle As Long

        lSelCount = gActiveCAD.GetSelectionCount()
        ReDim gTempEHandles(lSelCount)

        If gActiveCAD.FirstSelected(lEHandle) = True Then

            For i As Long = 0 To lSelCount - 1
                ' Takes the handle of the entity the selection cursor is on, then moves the cursor
                ' to the next one.
                gActiveCAD.GetCurrentEntity(gTempEHandles(i))
                gActiveCAD.NextSelected(lEHandle)
            Next

        End If

        giEntityCount = lSelCount

        Return lSelCount

    End Function

    ''' <summary>
    ''' Fills gTempEHandles in the order SortSelected returns. giEntityCount and the result are the
    ''' sorted count, while the array is sized from the selection count. Example: if SortSelected
    ''' returns handles 12, 5 and 9 with a count of 3, then gTempEHandles(0..2) hold 12, 5 and 9 and
    ''' 3 is returned. On an exception before the result is set, 0 is returned.
    ''' </summary>
    Friend Function GetSortedEntityCounter() As Integer

        'returns the # of selected entities in a sorted order.
        Try

            Dim lSelCount As Long
            Dim lSortedCount As Long
            Dim alSort As ArrayList
            Dim i As Long

            lSelCount = gActiveCAD.GetSelectionCount()
            ReDim gTempEHandles(lSelCount)
            alSort = gActiveCAD.SortSelected(lSortedCount)
            If lSortedCount > 0 Then
                For i = 0 To lSortedCount - 1
                    ' CLng converts each boxed ArrayList item to a handle.
                    gTempEHandles(i) = CLng(alSort.Item(i))
                Next
            End If
            giEntityCount = lSortedCount
            GetSortedEntityCounter = lSortedCount

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Writes a summary of the selection into frmPatterns.lblCmd. One entity gives its kind and a
    ''' measure, several give the summed length of lines, arcs and parabolas, and none clears the
    ''' label. Lengths are multiplied by udtGlobal.dUnits only when udtGlobal.iUnits is 1.
    ''' </summary>
    Friend Sub GetSelectedObjectProperties()

        'display length of selected objects in mainform
        'if multiple objects display "total length="
        'if 1 object, display obj type, etc...
        Try

            Dim lEHandle As Long
            Dim iKind As Long
            Dim bResult As Boolean
            Dim lLayerIndex As Long
            Dim dPLen As Double = 0, dCLen As Double = 0, dSymLen As Double = 0, dTotLen As Double = 0
            Dim lSelCount As Long
            Dim sType As String
            Dim sMsg As String = String.Empty
            Dim dSymAngle As Double
            Dim sSymName As String
            Dim i As Integer
            Dim udtP0 As Point2d

            'Add a lengh and or count for all objects selected.

            lSelCount = gActiveCAD.GetSelectionCount()
            If lSelCount = 1 Then

                bResult = gActiveCAD.First(lEHandle)
                bResult = gActiveCAD.FirstSelected(lEHandle)

                While bResult = True

                    ' Kinds shown are 1 line, 8 arc, 3 circle, 2 point, 125 raster image, 7 text,
                    ' 102 parabola and 14 symbol. Any other kind leaves the label unchanged.
                    iKind = gActiveCAD.GetKind(lEHandle)
                    lLayerIndex = gActiveCAD.GetLayer(lEHandle)

                    Select Case iKind

                        Case 1
                            sType = "Line"
                            GetObjectType(lLayerIndex)
                            bResult = gActiveCAD.EntityLength(lEHandle, dPLen)
                            If udtGlobal.iUnits = 1 Then
                                dPLen = dPLen * udtGlobal.dUnits
                            End If
                            Dim sMsg1 As String = "Object: " & sType & ", "
                            ' Math.Abs keeps the shown length positive.
                            Dim sMsg2 As String = "Length: " & Math.Abs(RoundNum(dPLen))
                            sMsg = sMsg & sMsg1 & sMsg2
                            frmPatterns.lblCmd.Text = sMsg
                        Case 8
                            sType = "Arc"
                            GetObjectType(lLayerIndex)
                            bResult = gActiveCAD.EntityLength(lEHandle, dPLen)
                            If udtGlobal.iUnits = 1 Then
                                dPLen = dPLen * udtGlobal.dUnits
                            End If
                            Dim sMsg1 As String = "Object: " & sType & ", "
                            Dim sMsg2 As String = "Length: " & Math.Abs(RoundNum(dPLen))
                            sMsg = sMsg & sMsg1 & sMsg2
                            frmPatterns.lblCmd.Text = sMsg
                        Case 3
                            sType = "Circle"
                            GetObjectType(lLayerIndex)
                            bResult = gActiveCAD.EntityLength(lEHandle, dPLen)
                            If udtGlobal.iUnits = 1 Then
                                dPLen = dPLen * udtGlobal.dUnits
                            End If
                            Dim sMsg1 As String = "Object: " & sType & ", "
                            Dim sMsg2 As String = "Circumference: " & Math.Abs(RoundNum(dPLen))
                            sMsg = sMsg & sMsg1 & sMsg2
                            frmPatterns.lblCmd.Text = sMsg
                        Case 2
                            sType = "Point"
                            Dim sMsg1 As String = "Object: " & sType & ", "
                            sMsg = sMsg & sMsg1
                            frmPatterns.lblCmd.Text = sMsg
                        Case 125
                            sType = "Raster Image"
                            Dim sMsg1 As String = "Object: " & sType
                            sMsg = sMsg & sMsg1
                            frmPatterns.lblCmd.Text = sMsg
                        Case 7
                            Dim sMsg1 As String = Nothing
                            Dim dTextHeight As Double
                            Dim sFontName As String
                            ' For text, dCLen holds the text angle, turned from radians into whole
                            ' degrees.
                            dCLen = gActiveCAD.GetTextAngle(lEHandle)
                            dCLen = Math.Round(RAD2DEG(dCLen))
                            dTextHeight = gActiveCAD.GetTextHeight(lEHandle)
                            ' Text height is multiplied by dUnits whatever the value of iUnits.
                            dTextHeight = RoundNum(dTextHeight * udtGlobal.dUnits)
                            sFontName = gActiveCAD.GetTextFont(lEHandle)
                            sType = "Text"
                            sMsg1 = "Object: " & sType & ", Font: " & sFontName & ", Angle: " & dCLen & ", Height: " & dTextHeight
                            sMsg = sMsg1
                            frmPatterns.lblCmd.Text = sMsg
                        Case 102
                            sType = "Parabola"
                            bResult = gActiveCAD.EntityLength(lEHandle, dPLen)
                            If udtGlobal.iUnits = 1 Then
                                dPLen = dPLen * udtGlobal.dUnits
                            End If
                            Dim sMsg1 As String = "Object: " & sType & ", "
                            Dim sMsg2 As String = "Length: " & Math.Abs(RoundNum(dPLen))
                            sMsg = sMsg & sMsg1 & sMsg2
                            frmPatterns.lblCmd.Text = sMsg
                        Case 14
                            sType = "Symbol"
                            Call GetPointBP(lEHandle, 0, udtP0)
                            sSymName = gActiveCAD.GetSymbolName(lEHandle)
                            dSymAngle = gActiveCAD.GetSymAngle(lEHandle)
                            dSymAngle = Math.Round(RAD2DEG(dSymAngle))
                            ' Only one full turn is taken off: 370 shows as 10, and 360 stays 360.
                            If dSymAngle > 360 Then dSymAngle -= 360
                            sMsg = sMsg & "Symbol Name: " & sSymName & ", Angle: " & dSymAngle
                            frmPatterns.lblCmd.Text = sMsg
                        Case Else
                    End Select

                    bResult = gActiveCAD.NextSelected(lEHandle)

                End While

            ElseIf lSelCount > 0 Then

                bResult = gActiveCAD.FirstSelected(lEHandle)
                ' Walks exactly lSelCount entities, starting from the first selected one.
                For i = 0 To lSelCount - 1
                    iKind = gActiveCAD.GetKind(lEHandle)
                    ' Each kind reads its length into its own variable and zeroes the other two,
                    ' so the sum adds only the current entity. Example: a 2.0 line and a 3.0 arc
                    ' give dTotLen = 5.0, and a circle adds nothing because kind 3 is not summed.
                    If iKind = 1 Then
                        bResult = gActiveCAD.EntityLength(lEHandle, dPLen)
                        dCLen = 0
                        dSymLen = 0
                    ElseIf iKind = 8 Then
                        bResult = gActiveCAD.EntityLength(lEHandle, dCLen)
                        dPLen = 0
                        dSymLen = 0
                    ElseIf iKind = 102 Then
                        bResult = gActiveCAD.EntityLength(lEHandle, dSymLen)
                        dCLen = 0
                        dPLen = 0
                    End If
                    If iKind = 1 OrElse iKind = 8 OrElse iKind = 102 Then
                        dTotLen = dTotLen + dPLen + dCLen + dSymLen
                    End If
                    bResult = gActiveCAD.NextSelected(lEHandle)
                Next

                'user to set units: INCH=1 or CM=0
                If udtGlobal.iUnits = 1 Then
                    dTotLen = dTotLen * udtGlobal.dUnits
                End If

                frmPatterns.lblCmd.Text = "Length of selected objects = " & RoundNum(dTotLen)

            ElseIf lSelCount = 0 Then

                frmPatterns.lblCmd.Text = String.Empty

            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Example: layer 49 gives "Fold Line", while an unlisted layer such as 2, 3, 12 or 50 gives an
    ''' empty string.
    ''' </summary>
    Friend Function GetObjectType(ByVal lELayer As Long) As String

        'uses lELayer to determine the type of object
        'and returns the type of object it has determined
        Select Case lELayer
            Case 1
                Return "Cut Line"
            Case 4
                Return "Notch"
            Case 5
                Return "Grade Line"
            Case 6
                Return "Mirror Line"
            Case 7
                Return "Grainline"
            Case 8
                Return "Internal Line"
            Case 9
                Return "Stripe Line"
            Case 10
                Return "Plaid Line"
            Case 11
                Return "Cut Out"
            Case 13
                Return "Drill Hole"
            Case 14
                Return "Sew Line"
            Case 15
                Return "Text"
            Case 40
                Return "Dart Leg"
            Case 49
                Return "Fold Line"
            Case 80
                Return "T Notch"
            Case 81
                Return "Castle Notch"
            Case 82
                Return "Check Notch"
            Case 83
                Return "U Notch"
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Runs the zoom in glCurrZoomTool, which is held apart from glCurrUserTool. One-shot zooms
    ''' clear it to 0 and blank the prompt only when no user command is current, so a running
    ''' command keeps its prompt.
    ''' </summary>
    Friend Sub ProcessZoomCommands()

        Select Case glCurrZoomTool

            Case 2270
                gActiveCAD.ZoomAllTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then
                    frmPatterns.lblCmd.Text = String.Empty
                End If

            ' glCurrZoomTool stays 2273 after the window tool starts, and the str1600 prompt is
            ' shown even during another command.
            Case 2273
                gActiveCAD.ZoomWindowTool()
                frmPatterns.lblCmd.Text = My.Resources.str1600

            Case 2271
                gActiveCAD.ZoomInTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then
                    frmPatterns.lblCmd.Text = String.Empty
                End If

            Case 2272
                gActiveCAD.ZoomOutTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then
                    frmPatterns.lblCmd.Text = String.Empty
                End If

            Case 2274
                gActiveCAD.ZoomPreviousTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then
                    frmPatterns.lblCmd.Text = String.Empty
                End If

            Case 2277
                gActiveCAD.ZoomSelectedTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then
                    frmPatterns.lblCmd.Text = String.Empty
                End If

        End Select

        'redraw screen
        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' Marks entities by selecting them, then erases and purges them in one step. Example: lines of
    ''' length 0.1 or 12000 are erased, while 0.15 and 10000 are kept, because the bounds are
    ''' strict. For kinds 2, 7, 14 and 102, only the X of the base point is tested for NaN.
    ''' </summary>
    Friend Sub DeleteInvalidObjects()

        'go thru entityblock and delete any lines, circles and arcs shorter than 0.15
        'or longer than 10000.  Also remove any objects whose base point is not a number.

        Try
            Dim bReturnVal As Boolean
            Dim udtP0 As Point2d
            Dim lID As Long = -1
            Dim lType As Long
            Dim dLen As Double = 0
            Dim Counter As Integer = 0

            bReturnVal = gActiveCAD.First(lID)
            ' The old selection is dropped first, so only entities marked here are erased.
            gActiveCAD.DeSelectAll()
            Do While bReturnVal = True
                lType = gActiveCAD.GetKind(lID)
                Select Case lType
                    Case 1, 3, 8
                        gActiveCAD.EntityLength(lID, dLen)
                        If dLen < 0.15 Or dLen > 10000 Then
                            bReturnVal = gActiveCAD.SetSelected(lID, True)
                            Counter += 1
                        End If
                    Case 2, 7, 14, 102
                        Call GetPointBP(lID, 0, udtP0)
                        If [Double].IsNaN(udtP0.X) Then
                            bReturnVal = gActiveCAD.SetSelected(lID, True)
                            Counter += 1
                        End If
                End Select
                ' Next returns False after the last entity, which ends the walk. It also
                ' overwrites the bReturnVal that SetSelected set.
                bReturnVal = gActiveCAD.Next(lID)
            Loop

            If gActiveCAD.IsAnythingSelected = True Then
                ' Erased entities are purged at once.
                bReturnVal = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
                ' Results are announced only when glCurrUserTool is 1071. The save and Save As
                ' arms call this routine without any message.
                If glCurrUserTool = 1071 Then
                    If bReturnVal = True Then
                        sMsg = Counter & " invalid objects erased."
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                End If
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Else
                If glCurrUserTool = 1071 Then
                    sMsg = "No invalid objects were found."
                    CustomBox(sMsg, MsgBoxOk)
                End If
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike DeleteInvalidObjects, the count message appears on every call that erases something,
    ''' whatever command is current.
    ''' </summary>
    Friend Sub DeleteEmptySymbolDefinitions()

        'loop thru all symbols and delete any where
        'the Xmin = Xmax and Ymin = Ymax for the extents

        Try

            Dim bReturnVal As Boolean
            Dim lID As Long = -1
            Dim lType As Long
            Dim Counter As Integer = 0
            Dim dpExtMin As Point2d, dpExtMax As Point2d

            bReturnVal = gActiveCAD.First(lID)
            gActiveCAD.DeSelectAll()
            Do While bReturnVal = True
                lType = gActiveCAD.GetKind(lID)
                ' Entities other than kind 14 skip straight to the Next call.
                If lType <> 14 Then GoTo NextLine
                ' The extents are written straight into the two Point2d locals.
                gActiveCAD.GetEntityExtents(lID, dpExtMin.X, dpExtMin.Y, dpExtMax.X, dpExtMax.Y)
                ' A symbol is marked when both of its extent corners agree, a zero-size extent.
                If dpExtMin.X = dpExtMax.X And dpExtMin.Y = dpExtMax.Y Then
                    bReturnVal = gActiveCAD.SetSelected(lID, True)
                    Counter += 1
                End If
NextLine:
                bReturnVal = gActiveCAD.Next(lID)
            Loop

            If gActiveCAD.IsAnythingSelected = True Then
                bReturnVal = gActiveCAD.EraseSelected()
                If bReturnVal = True Then
                    sMsg = Counter & " empty symbols were erased."
                    CustomBox(sMsg, MsgBoxOk)
                End If
                gActiveCAD.PurgeErased()
                gActiveCAD.DeSelectAll()
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Switches the drawing defaults to magenta, width 3, style 0, type 14 and layer 90, after
    ''' storing the user's values in udtTempObj. ResetTraceMode restores from udtTempObj, so this
    ''' routine must run before it for the restore to bring back the user's values. Errors are
    ''' reported without a dialog.
    ''' </summary>
    Private Sub SetTraceMode()

        'Purpose: to set the atts and trace image

        Try

            gbTraceMode = True
            'SAVE THE CURRENT LAYER AND COLOR, ETC IN PLACE FOR THE TRACE MODE
            'SO YOU CAN RESTORE IT LATER
            udtTempObj.Color = udtObj.Color
            udtTempObj.Width = udtObj.Width
            udtTempObj.Style = udtObj.Style
            udtTempObj.Layer = udtObj.Layer
            udtTempObj.Type = udtObj.Type
            ' The style box's change handler loads the named style into udtObj, so the box is set
            ' before the trace attributes, which it would otherwise overwrite.
            sbcboStyles.EditValue = "Trace_Mode"
            'NOW SET TRACE ATTRIBUTES FOR THE TRACE MODE ONLY
            udtObj.Color = Color.Magenta
            udtObj.Width = 3
            udtObj.Style = 0
            udtObj.Type = 14
            udtObj.Layer = 90

            'change text style box & comboboxes to display these settings

            sbColorEdit.EditValue = udtObj.Color
            sbcboWidth.EditValue = udtObj.Width
            ' The line-type combo takes the item at the index GetLineStyle returns.
            sbcboLineType.EditValue = ricboStyle.Items(GetLineStyle())

            ' The same values are passed to the CAD control so new entities use them.
            gActiveCAD.SetColor(-1, udtObj.Color)
            gActiveCAD.SetLineWidth(-1, udtObj.Width)
            gActiveCAD.SetLineType(-1, udtObj.Style)
            gActiveCAD.SetLayer(-1, udtObj.Layer)

            ' Layer 89 is locked only when it holds data.
            If gActiveCAD.GetLayerHasData(89) Then
                gActiveCAD.SetLayerLock(89, True)
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reverses SetTraceMode. It unlocks layer 89, copies udtTempObj back into udtObj, updates the
    ''' controls and CAD defaults, and then asks whether to erase what is on layer 89.
    ''' </summary>
    Private Sub ResetTraceMode()

        If gActiveCAD.GetLayerHasData(89) Then
            gActiveCAD.SetLayerLock(89, False)
        End If

        ' Cleared before the restore below, which the style box's change handler would overwrite.
        sbcboStyles.EditValue = ""
        'RESTORE THE USERS ATTS / LAYER BACK TO WHAT IT WAS
        udtObj.Color = udtTempObj.Color
        udtObj.Width = udtTempObj.Width
        udtObj.Style = udtTempObj.Style
        udtObj.Type = udtTempObj.Type
        udtObj.Layer = udtTempObj.Layer

        'change text style box & comboboxes to display these settings
        sbColorEdit.EditValue = udtObj.Color
        sbcboWidth.EditValue = udtObj.Width
        sbcboLineType.EditValue = ricboStyle.Items(GetLineStyle())

        gActiveCAD.SetColor(-1, udtObj.Color)
        gActiveCAD.SetLineWidth(-1, udtObj.Width)
        gActiveCAD.SetLineType(-1, udtObj.Style)
        gActiveCAD.SetLayer(-1, udtObj.Layer)

        'if the user leaves tracemode, then ask them if they want to delete the "background" image
        'they were trying to trace.  otherwise, this image just sits in the drawing, visible but not
        'editable it seems.

        If gActiveCAD.GetLayerHasData(89) Then

            sMsg = "Delete the image?"
            Dim iResponse As Integer = CustomBox(sMsg, MsgBoxYesNo)

            If iResponse = MsgYes Then 'yes was clicked

                ' A filter on layer 89 limits SelectAll to that layer, so only its entities are
                ' erased. The filter is then cleared and turned off so later selections see every
                ' layer.
                bReturnVal = gActiveCAD.SetSelectionFilter(-1, 89, -1, -1, -1)
                If bReturnVal = True Then
                    gActiveCAD.SetSelectionFilterActive(True)
                End If
                bReturnVal = gActiveCAD.SelectAll()
                ' Erases only when SelectAll reports success.
                If bReturnVal = True Then
                    gActiveCAD.EraseSelected()
                End If
                gActiveCAD.RedrawTool()
                gActiveCAD.ClearSelectionFilter()
                gActiveCAD.SetSelectionFilterActive(False)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sums EntityLength over every selected entity of any kind and returns the total through
    ''' RoundNum, multiplied by udtGlobal.dUnits when udtGlobal.iUnits is 1. dTotalLen is Static but
    ''' is reset to 0 on each call, so no total carries over between calls. Example: lengths 4 and 6
    ''' with iUnits 1 and dUnits 2 give RoundNum(20). On an exception dLen stays 0, so 0 is
    ''' returned.
    ''' </summary>
    Friend Function GetEntityLength() As Double

        Static dTotalLen As Double
        Dim lEHandle As Long
        Dim bResult As Boolean
        Dim dObjLen As Double
        Dim dLen As Double = 0

        Try

            'returns the length of the entirety of all
            'selected objects in pattern units.

            dTotalLen = 0

            bResult = gActiveCAD.First(lEHandle) 'get first handle on the drawing
            ' The walk starts at the first selected entity, and NextSelected returning False ends
            ' the loop.
            bResult = gActiveCAD.FirstSelected(lEHandle) 'then first 'selected' object- i.e. rule lines

            Do While bResult = True 'loop thru all selected objects

                gActiveCAD.EntityLength(lEHandle, dObjLen)
                dTotalLen += dObjLen
                bResult = gActiveCAD.NextSelected(lEHandle)

            Loop

            'user to set units: INCH=1 or CM=0
            Select Case udtGlobal.iUnits
                Case 1 'Inches
                    dLen = RoundNum(dTotalLen * udtGlobal.dUnits)
                Case Else
                    dLen = RoundNum(dTotalLen)
            End Select

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

        GetEntityLength = dLen

    End Function

End Module
