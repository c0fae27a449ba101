' Runs the user's current tool, held in glCurrUserTool, against the drawing control gActiveCAD,
' and keeps a rotating set of undo snapshots on disk. TrackUndo runs first for each tool. Unless
' the tool is on its no-undo list, it saves the drawing to a numbered TempUndo file and then hands
' off to ProcessCommands. ProcessCommands acts on the tool, usually resets glCurrUserTool to
' gNO_TOOL, and redraws. The selection helpers check the current selection or copy it into shared
' globals such as gTempEHandles, giEntityCount, glEHandle0 and gdpP0. The cleanup routines walk
' every entity, select the bad ones and erase them.
Imports System.IO
Imports DevExpress.XtraBars

Module modCommands
	''' <summary>
	''' Module-level scratch values shared by every routine here. sMsg holds the text for the next
	''' CustomBox, bReturnVal and iResponse keep the last result, and sUndoFileName is rebuilt
	''' before each use.
	''' </summary>
	Dim sMsg As String
	Dim bReturnVal As Boolean
    Dim iResponse As Integer = 0
    Dim sUndoFileName As String = "'"

    ' ****************************************************************************
    ' All User Tools must call these routines in this order: 
    ' First -   TrackUndo... at the beginning of the tool
    ' Then      ProcessCommands...
    ' Last      Redraw
    '
    ' ****************************************************************************
    Friend Sub TrackUndo()

        Try
            ' When no tool is active, nothing is saved and nothing is dispatched.
            If glCurrUserTool <> menuID.gNO_TOOL Then
                Select Case glCurrUserTool
                    ' The first group matches the zoom tools handled by ProcessZoomCommands. The
                    ' second group includes the undo command 2163 itself, so undoing never saves a
                    ' new snapshot.
                    Case 2270, 2271, 2272, 2273, 2274, 2277
                        'No Undos
                    Case 2054, 2080, 2086, 2087, 2088, 2161, 2163, 2210
                        'No Undos
                    Case Else
                        'Undo filename = TempUndo0, TempUndo1, TempUndo2... sequential number each iteration
                        sUndoFileName = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                        ' The snapshot is saved under the level as it is before the increment.
                        ' Starting at level 0, the drawing goes to TempUndo0, the level becomes 1
                        ' and glPrevUndoTool(1) records the tool.
                        bReturnVal = gActiveCAD.SaveLAS(sUndoFileName)
                        ' Levels run from 0 to 25, so glPrevUndoTool is written only at indexes 1
                        ' to 25. After a snapshot is saved at level 25, the level returns to 0 and
                        ' KillTempFiles is called, so numbering starts again at TempUndo0.
                        If giUndoLevel < 25 Then
                            giUndoLevel = giUndoLevel + 1
                            glPrevUndoTool(giUndoLevel) = glCurrUserTool
                        ElseIf giUndoLevel = 25 Then
                            giUndoLevel = 0
                            KillTempFiles()
                        End If
                End Select

                ' The tool is recorded before dispatch, because ProcessCommands often clears
                ' glCurrUserTool.
                glPrevUserTool = glCurrUserTool
                Select Case glCurrUserTool
                    ' Tool 2139 is only cleared and never reaches ProcessCommands.
                    Case 2139
                        glCurrUserTool = menuID.gNO_TOOL
                    Case Else
                        ProcessCommands()
                End Select
            End If

        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' GeneralError both shows a dialog and writes the error log.
            GeneralError(sRoutineName, ex)
        End Try
    End Sub
    Friend Sub ProcessCommands()

        Dim bContinue As Boolean = True
        Dim bReturnValue As Boolean
        Dim bInfo As Boolean = True
        Try
            ' Clears any command left active in the control before the new tool runs.
            gActiveCAD.ClearCommand()

            Select Case glCurrUserTool
                '* Measure Tool Commands
                Case 2030
                    CurrentLength()

                Case 2034
                    ' Construction points and handle points are switched together, based only on
                    ' the current construction-point state.
                    bInfo = gActiveCAD.GetConstructionPoint()
                    If bInfo = False Then
                        gActiveCAD.SetConstructionPoint(True)
                        gActiveCAD.SetHandlePoint(True)
                    Else
                        gActiveCAD.SetConstructionPoint(False)
                        gActiveCAD.SetHandlePoint(False)
                    End If
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = menuID.gNO_TOOL

                Case 2005
                    gActiveCAD.AutoPanTool()
                Case 2070
                    gActiveCAD.EraseTool()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = menuID.gNO_TOOL

                Case 2241          '* Layout Menu - Layout Text
                    sMsg = "Click to place the text insertion point"
                    CustomBox(sMsg, MsgBoxOk)
                    ' glClickCount is reset so the next click in CADMouseDown records the
                    ' insertion point. The control's current tool id is kept in glToolID after
                    ' UserTool(1).
                    glClickCount = 0
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId()

                Case 2054                '* Layout Menu - New Layout
                    ' An empty drawing is left alone with no prompt.
                    If gActiveCAD.IsDrawingEmpty = False Then
                        sMsg = My.Resources.str1000
                        iResponse = CustomBox(sMsg, MsgBoxYesNo)
                        ' On Yes, the drawing, the status labels, the layout sizes and the file
                        ' state return to their starting values: zero sizes, SpreadType -1, no
                        ' drawing name and gbLayoutSet False.
                        If iResponse = MsgYes Then
                            iResetFlag = 1
                            gActiveCAD.ClearDrawing()
                            gActiveCAD.RedrawTool()
                            frmYardage.lblCurrLengthIns.Visibility = BarItemVisibility.Never
                            frmYardage.lblCurrWidth.Visibility = BarItemVisibility.Never
                            frmYardage.lblSpreadType.Visibility = BarItemVisibility.Never

                            gActiveCAD.SetConstructionPoint(True)
                            gActiveCAD.PurgeErased()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()
                            udtLayout.FWidth = 0
                            udtLayout.FLength = 0
                            udtLayout.TopSelvage = 0
                            udtLayout.BottomSelvage = 0
                            udtLayout.SpreadType = -1

                            frmYardage.sbDrawingName.Caption = "Drawing Name: Drawing 1"
                            gsDrawingName = ""
                            gbDrawingHasChanged = False
                            gbStyleSaved = True
                            gbLayoutSet = False
                        End If
                    End If

                Case 2086
                    ' Typed FO and FM are refused in evaluation mode as the File menu's Open and Merge are.
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                        CustomBox(sMsg, MsgBoxOk)
                        ' Exit Sub here and in the other evaluation-mode checks returns before the
                        ' closing RedrawTool.
                        Exit Sub
                    End If
                    OpenDrawing()

                Case 2084
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                        CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    frmOpen.ShowDialog()

                Case 2088
                    '* Layout Menu - Save Layout 
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    ' Erased entities and unused symbol definitions are purged before the
                    ' emptiness check and the save, so they are not written out.
                    gActiveCAD.PurgeErased()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()

                    If gActiveCAD.IsDrawingEmpty = False Then
                        ' Three paths follow. A default or empty name opens the save dialog. A
                        ' name with another extension opens the dialog as tool 2080. A name ending
                        ' in .lyt is saved directly.
                        If gsDrawingName = "Drawing 1" Or gsDrawingName Is Nothing Or gsDrawingName = "" Then
                            ' When a layout is set, the current length and yardage text are added
                            ' and the view is zoomed to all before the dialog opens.
                            If gbLayoutSet = True Then
                                CurrentLength()
                                AddYardageText()
                                gActiveCAD.ZoomAllTool()
                            End If
                            frmSaveLayout.ShowDialog()
                        Else
                            Dim sFileExt As String = GetFileExtension(gsDrawingName)
                            If sFileExt <> ".lyt" Then
                                If gbLayoutSet = True Then
                                    CurrentLength()
                                    AddYardageText()
                                    gActiveCAD.ZoomAllTool()
                                End If
                                ' The dialog opens with glCurrUserTool in the same state as
                                ' choosing case 2080 directly.
                                glCurrUserTool = 2080
                                frmSaveLayout.ShowDialog()
                            Else
                                ' After a direct save, the undo level returns to 0 and
                                ' KillTempFiles is called.
                                bReturnValue = gActiveCAD.SaveLAS(udtGlobal.CurrPath & gsDrawingName)
                                giUndoLevel = 0
                                KillTempFiles()
                                ' The style-record prompt appears only once a fabric width has
                                ' been set.
                                If udtLayout.FWidth > 0 Then
                                    sMsg = "Add yardage details to a style record?"
                                    iResponse = CustomBox(sMsg, MsgBoxYesNo)
                                    If iResponse = MsgYes Then
                                        frmLayoutDetails.ShowDialog()
                                    End If
                                End If
                            End If
                        End If
                    End If

                Case 2080
                    '* Layout Menu - Save Layout
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    If gbLayoutSet = True Then
                        CurrentLength()
                        AddYardageText()
                        gActiveCAD.ZoomAllTool()
                    End If
                    frmSaveLayout.ShowDialog()

                Case 2087    '*Layout Menu and file Menu - Print Layout
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    PrintCurrentDrawing()
                Case 2090
                    '* Layout Menu - Exit
                    ExitProgram()

                Case 2163               '* Undo Menu
                    ' The level is decremented before loading, so the file loaded is the last
                    ' snapshot saved. After two tracked tools the level is 2, and undo sets it to
                    ' 1 and loads TempUndo1, the drawing as it was before the second tool. At
                    ' level 0 nothing happens.
                    If giUndoLevel > 0 Then
                        giUndoLevel = giUndoLevel - 1
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        sUndoFileName = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
                        If File.Exists(sUndoFileName) Then
                            bReturnValue = gActiveCAD.LoadLAS(sUndoFileName)
                            gActiveCAD.DeSelectAll()
                            gActiveCAD.ZoomPreviousTool()
                        End If
                    End If
                    glCurrUserTool = menuID.gNO_TOOL
                Case 2210
                    '* Edit Menu - Select All
                    bReturnValue = gActiveCAD.SelectAll()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = menuID.gNO_TOOL

                Case 1069
                    '* Edit Menu - Color Select: select every object with the color of the
                    ' first selected one
                    Dim lEHandle As Long, lRed As Integer, lGreen As Integer, lBlue As Integer
                    If gActiveCAD.FirstSelected(lEHandle) Then
                        gActiveCAD.GetColorRGB(lEHandle, lRed, lGreen, lBlue)
                        ' The RGB filter is active only for this SelectAll and is switched off
                        ' after the redraw, so a later Select All (2210) is not filtered.
                        gActiveCAD.SetSelectionFilterByRGB(-1, -1, lRed, lGreen, lBlue, -1, -1)
                        gActiveCAD.SetSelectionFilterActive(True)
                        gActiveCAD.SelectAll()
                        gActiveCAD.RedrawTool()
                        gActiveCAD.SetSelectionFilterActive(False)
                    End If
                    glCurrUserTool = menuID.gNO_TOOL

                    '*LAYER DISPLAY MENU
                Case 1082
                    ' The stripes layer is unlocked only while stripes are erased or drawn, then
                    ' locked again.
                    gActiveCAD.SetLayerLock(lyStripes, False)
                    ' gbShowStripePlaid holds the wanted state. Stripes are erased only if the
                    ' layer has data and drawn only if it is empty, so repeating the command does
                    ' not draw them twice.
                    Select Case gbShowStripePlaid
                        Case False
                            If gActiveCAD.GetLayerHasData(lyStripes) Then
                                EraseStripePlaid()
                                gActiveCAD.RedrawTool()
                            End If
                        Case True
                            If gActiveCAD.GetLayerHasData(lyStripes) = False Then
                                If frmSelectStripe.ShowDialog() = DialogResult.OK Then
                                    ShowStripePlaidOnLayout()
                                    gActiveCAD.RedrawTool()
                                Else
                                    ' Cancel: nothing is drawn, so the stripes stay hidden.
                                    gbShowStripePlaid = False
                                    frmYardage.btnShowStripes.Glyph = My.Resources.HideStripe
                                End If
                            End If
                    End Select
                    gActiveCAD.SetLayerLock(lyStripes, True)

                Case 2035     '* Copy Pattern to Active Surface
                    ' And does not short-circuit, so CheckForSelected runs, and may show its
                    ' prompt and clear the tool, even when gbLayoutSet is False. The same holds
                    ' for the three cases below.
                    If gbLayoutSet = True And CheckForSelected() Then CopyPattern()

                Case 2083   '* Flip Pattern Horizontally
                    If gbLayoutSet = True And CheckForSelected() Then FlipHorizontal()

                Case 2089     '* Flip Pattern Vertically
                    If gbLayoutSet = True And CheckForSelected() Then FlipVertical()

                Case 2194
                    ' Passes 45 to RotatePattern.
                    If gbLayoutSet = True And CheckForSelected() Then RotatePattern(45)

                Case 2191
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = menuID.gNO_TOOL

                Case 2100
                    ' Blocks are created only when CheckForGrouping reports no existing grouping.
                    If CheckForGrouping() = False Then
                        CreateLayoutBlocks()
                    Else
                        sMsg = "Pattern piece is already grouped."
                        CustomBox(sMsg, MsgBoxOk)
                    End If

                Case 2101
                    If CheckForSelected() Then
                        sMsg = "This command cannot be undone. Ungroup selected pattern(s)?"
                        iResponse = CustomBox(sMsg, MsgBoxYesNo)
                        Select Case iResponse
                            Case MsgYes
                                ' Ungrouping runs only after the Yes answer, and the explode is
                                ' followed by the same purge and unload as the save path.
                                gActiveCAD.ExplodeTool()
                                gActiveCAD.PurgeErased()
                                gActiveCAD.UnloadUnusedSymbolDefinitions()
                                gActiveCAD.RedrawTool()
                        End Select
                    End If

                Case 2161
                    frmObjectInfo.ShowDialog()
            End Select
            ' Every case that does not exit early ends with a redraw.
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors here go to the log only, without a dialog.
            GeneralErrorNoDialog(sRoutineName, ex)
        End Try

    End Sub

    ' ****************************************************************************
    ' Mouse screen and digitized coordinates
    ' Arguments:    ByVal X, Y
    ' ****************************************************************************
    Friend Sub CADMouseDown(X As Double, Y As Double)

        ' Only tool 2241 reacts to clicks. The first click stores the insertion point in gdpP0 and
        ' opens the text editor. glClickCount is set to 1 only after the editor closes, so later
        ' clicks are ignored until case 2241 in ProcessCommands sets it to 0 again.
        Select Case glCurrUserTool

            Case 2241
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    frmTextEditor.ShowDialog()
                    glClickCount = 1
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Returns True only when something is selected and the tool's extra rule is met. With nothing
    ''' selected, tools 2032, 2035 and 2161 fail silently. Every other tool shows a prompt and has
    ''' glCurrUserTool cleared.
    ''' </summary>
    Friend Function CheckForSelected() As Boolean

        Dim bContinue As Boolean = True
        If gActiveCAD.IsAnythingSelected() = False Then
            Select Case glCurrUserTool
                Case 2032, 2035, 2161
                    bContinue = False
                Case Else
                    bContinue = False
                    sMsg = "Please select object(s) first and then choose the tool."
                    CustomBox(sMsg, MsgBoxOk)
                    glCurrUserTool = menuID.gNO_TOOL
            End Select
        Else
            Select Case glCurrUserTool
                ' Tool 2219 also needs at least two selected objects. With one selected it shows
                ' the prompt and returns False.
                Case 2219
                    Dim iCount As Long = gActiveCAD.GetSelectionCount()
                    If iCount < 2 Then
                        sMsg = "Please select two or more adjoining objects."
                        CustomBox(sMsg, MsgBoxOk)
                        bContinue = False
                        Exit Select
                    End If
            End Select
        End If
        Return bContinue
    End Function
    ''' <summary>
    ''' Counts the text entities in the selection with one pass over FirstSelected and NextSelected.
    ''' When the count is exactly one, a second pass stores that entity's handle in glEHandle0 and
    ''' its point 0 in gdpP0. With two or more text entities, neither global is touched.
    ''' </summary>
    Friend Function GetSelectedTextCount() As Integer

        Dim iCounter As Integer = 0
        Dim ehandle As Long
        Dim iTempCount As Integer
        Try
            Dim iCount As Long = gActiveCAD.GetSelectionCount()
            Dim bFound As Boolean
            Dim lKind As Long

            gActiveCAD.First(ehandle)
            bFound = gActiveCAD.FirstSelected(ehandle)
            Do While bFound = True
                lKind = gActiveCAD.GetKind(ehandle)
                If lKind = objText Then iTempCount = iTempCount + 1
                bFound = gActiveCAD.NextSelected(ehandle)
            Loop
            If iTempCount = 1 Then
                bFound = gActiveCAD.FirstSelected(ehandle)
                Do While bFound = True
                    lKind = gActiveCAD.GetKind(ehandle)
                    If lKind = objText Then
                        glEHandle0 = ehandle
                        GetPointBP(ehandle, 0, gdpP0)
                        Exit Do
                    Else
                        bFound = gActiveCAD.NextSelected(ehandle)
                    End If
                Loop
            End If
            iCounter = iTempCount

        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sRoutineName, ex)
        End Try
        Return iCounter
    End Function
    ''' <summary>
    ''' Copies the handles of the selected entities, in selection order, into gTempEHandles and sets
    ''' giEntityCount to their number.
    ''' </summary>
    Function GetCounter() As Integer

        Dim iCount As Long
        Dim ehandle As Long = -1
        Dim iCounter As Integer = 0

        Try
            iCount = gActiveCAD.GetSelectionCount()
            ' ReDim takes an upper bound. With 3 selected the array has indexes 0 to 3, and only 0
            ' to 2 are filled.
            ReDim gTempEHandles(CInt(iCount))

            If gActiveCAD.FirstSelected(ehandle) = True Then
                Dim i As Long
                For i = 0 To iCount - 1
                    ' GetCurrentEntity reads the handle at the selection cursor that NextSelected
                    ' advances.
                    gActiveCAD.GetCurrentEntity(gTempEHandles(CInt(i)))
                    gActiveCAD.NextSelected(ehandle)
                Next
            End If
            giEntityCount = CInt(iCount)
            iCounter = CInt(iCount)
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sRoutineName, ex)
        End Try
        Return iCounter
    End Function
    ''' <summary>
    ''' Does the same as GetCounter but in the order returned by SortSelected. giEntityCount becomes
    ''' plNumEntries, which SortSelected sets, rather than the selection count.
    ''' </summary>
    Friend Function GetSortedEntityCounter() As Integer

        Dim iCounter As Integer = 0
        Dim count As Long
        Dim plNumEntries As Long = 0
        Dim i As Long
        Try
            count = gActiveCAD.GetSelectionCount()
            ReDim gTempEHandles(CInt(count))
            Dim sortedHandles As ArrayList
            sortedHandles = gActiveCAD.SortSelected(plNumEntries)
            If plNumEntries > 0 Then
                For i = 0 To plNumEntries - 1
                    gTempEHandles(CInt(i)) = CLng(sortedHandles.Item(CInt(i)))
                Next
            End If
            giEntityCount = CInt(plNumEntries)
            iCounter = CInt(plNumEntries)
        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors here are shown at once in a message box and are not written to the error log.
            CustomBox(sRoutineName & " " & ex.Message, MsgBoxOk)
        End Try
        Return iCounter
    End Function

    ' ****************************************************************************
    ' Procedure: ProcessZoomCommands
    ' Purpose:   Process zoom commands
    ' ****************************************************************************
    Friend Sub ProcessZoomCommands()

        ' Uses glCurrZoomTool, which is kept apart from glCurrUserTool, so zooming does not
        ' disturb the active user tool. The zoom tool is cleared to 0 after the redraw.
        Select Case glCurrZoomTool
            Case 2270
                gActiveCAD.ZoomAllTool()
            Case 2271
                gActiveCAD.ZoomInTool()
            Case 2273
                gActiveCAD.ZoomWindowTool()
            Case 2272
                gActiveCAD.ZoomOutTool()
            Case 2274
                gActiveCAD.ZoomPreviousTool()
            Case 2277
                gActiveCAD.ZoomSelectedTool()
        End Select
        gActiveCAD.RedrawTool()
        glCurrZoomTool = 0
    End Sub

    ' ****************************************************************************
    ' Remove invalid objects
    ' Arguments: none
    ' ****************************************************************************
    Friend Sub DeleteInvalidObjects()

        Dim bReturnValue As Boolean
        Dim lEHandle As Long = -1
        Dim lKind As Long
        Dim dpTempLength As Double = 0#
        Dim dpTemp As Point2d
        Dim lNum As Integer = 0

        Try
            bReturnValue = gActiveCAD.First(lEHandle)
            ' Deselecting first means only entities marked in this loop are erased afterwards.
            gActiveCAD.DeSelectAll()
            Do While bReturnValue = True

                lKind = gActiveCAD.GetKind(lEHandle)
                Select Case lKind

                    Case objLines, objCircles, objArcs
                        gActiveCAD.EntityLength(lEHandle, dpTempLength)
                        ' Lines, circles and arcs count as invalid when their length is below 6/40
                        ' = 0.15 or above 10000. A length of 0.1 is erased, and a length of 0.15
                        ' is kept.
                        If dpTempLength < 6 / 40 Or dpTempLength > 10000.0# Then
                            bReturnValue = gActiveCAD.SetSelected(lEHandle, True)
                            lNum += 1
                        End If

                    Case objPoints, objText, objSymbols, objParabola    '* Symbol Kind: 14
                        GetPointBP(lEHandle, 0, dpTemp)
                        ' Points, text, symbols and parabolas count as invalid when the X of their
                        ' point 0 is NaN.
                        If Double.IsNaN(dpTemp.X) Then
                            bReturnValue = gActiveCAD.SetSelected(lEHandle, True)
                            lNum += 1
                        End If
                End Select
                bReturnValue = gActiveCAD.Next(lEHandle)
            Loop

            If gActiveCAD.IsAnythingSelected Then
                bReturnValue = gActiveCAD.EraseSelected()

                gActiveCAD.PurgeErased()

                ' The count is reported only when the user ran tool 1071. Otherwise the cleanup is
                ' silent.
                If glCurrUserTool = 1071 Then
                    If bReturnValue = True Then
                        '* Delete invalid objects (erased)
                        sMsg = CStr(lNum) & " invalid objects erased."
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                End If
                bReturnValue = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Else
                If glCurrUserTool = 1071 Then
                    '* Delete Invalid Objects -> No objects were found/deleted
                    sMsg = "No invalid objects were found."
                    CustomBox(sMsg, MsgBoxOk)
                End If
            End If

        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sRoutineName, ex)
        End Try

    End Sub
    ' ****************************************************************************
    ' Remove empty symbol definitions
    ' Arguments: none
    ' ****************************************************************************
    Friend Sub DeleteEmptySymbolDefinitions()

        ' Erases symbols whose extents have equal minimum and maximum on both axes.
        ' Extents of (0,0) to (0,0) are an example. Unlike DeleteInvalidObjects, this always
        ' reports a successful erase.
        Dim bReturnValue As Boolean
        Dim lEHandle As Long
        Dim lKind As Long
        Dim lNum As Integer = 0
        Dim dpExtMin As Point2d
        Dim dpExtMax As Point2d

        Try
            bReturnValue = gActiveCAD.First(lEHandle)
            ' Uses the same select-then-erase pattern as DeleteInvalidObjects, starting with
            ' nothing selected.
            gActiveCAD.DeSelectAll()

            Do While bReturnValue = True
                lKind = gActiveCAD.GetKind(lEHandle)
                Select Case lKind

                    Case objSymbols
                        gActiveCAD.GetEntityExtents(lEHandle, dpExtMin.X, dpExtMin.Y, dpExtMax.X, dpExtMax.Y)
                        If dpExtMin.X = dpExtMax.X And dpExtMin.Y = dpExtMax.Y Then
                            bReturnValue = gActiveCAD.SetSelected(lEHandle, True)
                            lNum += 1

                        End If
                End Select
                bReturnValue = gActiveCAD.Next(lEHandle)
            Loop

            If gActiveCAD.IsAnythingSelected Then
                bReturnValue = gActiveCAD.EraseSelected()

                gActiveCAD.PurgeErased()
                gActiveCAD.DeSelectAll()
                '* Delete empty symbols (erased)
                If bReturnValue = True Then
                    sMsg = CStr(lNum) & " empty symbols were erased."
                    CustomBox(sMsg, MsgBoxOk)
                End If
            End If

        Catch ex As Exception
            Dim sRoutineName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Unlike DeleteInvalidObjects, errors here show a dialog as well as being logged.
            GeneralError(sRoutineName, ex)
        End Try

    End Sub
End Module
