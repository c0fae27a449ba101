' Handles the editor's file commands (open, clear, print, reprint, save and exit) around the
' shared CAD control gActiveCAD. Most commands first check gbDrawingHasChanged and ask through
' CustomBox whether to save, then act, reset glCurrUserTool to 0 and clear the command label.
' Saving runs SaveFileAs, which builds a file name and folder and hands them to SaveCADFile.
' SaveCADFile reads glCurrUserTool to decide whether to show the open dialog afterwards, so
' callers set that tool before calling SaveFileAs. Printing saves a copy to the Contents folder,
' sets the control's print options and prints from that copy.
Imports DevExpress.XtraBars
Imports System.IO

Module modFileTools

    ''' <summary>
    ''' Message text and dialog answer are kept at module level and shared by every command, so each
    ''' command overwrites them before reading them.
    ''' </summary>
    Private sMsg As String
    Private bReturnVal As Boolean
    Private iResponse As Integer = 0

    Friend Sub OpenDrawing()
        Try
            'check current drawing
            If gActiveCAD.IsDrawingEmpty = True Or gbDrawingHasChanged = False Then
                glCurrUserTool = modEnumeratedTypes.Tool.OPEN
                frmOpen.ShowDialog()
            Else
                sMsg = My.Resources.str11083
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                Select Case iResponse
                    Case MsgNo
                        glCurrUserTool = modEnumeratedTypes.Tool.OPEN
                        frmOpen.ShowDialog()
                    Case MsgYes
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        ' 'Drawing 1' is the name a cleared drawing gets, so such a drawing goes
                        ' through Save As. Setting the tool to OPEN first makes SaveCADFile show
                        ' the open dialog once the save is done. If the Save As dialog is
                        ' cancelled, SaveFileAs returns early and the open dialog does not appear.
                        If gsDrawingName = "Drawing 1" Then
                            glCurrUserTool = modEnumeratedTypes.Tool.OPEN
                            SaveFileAs()
                        Else
                            bReturnVal = gActiveCAD.SaveLAS(udtGlobal.CurrPath & gsDrawingName)
                            ' A failed save abandons the open, so the unsaved drawing is not
                            ' replaced.
                            If bReturnVal = False Then
                                glCurrUserTool = 0
                                Exit Sub
                            End If
                            ' After a successful save, the undo level and temp files are reset,
                            ' matching what SaveCADFile does.
                            giUndoLevel = 0
                            KillTempFiles()
                            glCurrUserTool = modEnumeratedTypes.Tool.OPEN
                            frmOpen.ShowDialog()
                        End If
                    Case 3
                        glCurrUserTool = 0
                End Select
            End If
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' When the drawing has content, it is cleared (after a Yes when there are unsaved changes).
    ''' The name then returns to 'Drawing 1', the undo level to 0, and temp files are removed.
    ''' </summary>
    Friend Sub ClearCurrentDrawing()
        Try
            If gActiveCAD.IsDrawingEmpty = False Then
                If gbDrawingHasChanged Then
                    'message
                    sMsg = My.Resources.str410
                    iResponse = CustomBox(sMsg, MsgBoxYesNo)
                    Select Case iResponse
                        Case MsgYes
                            gActiveCAD.ClearDrawing()
                            gActiveCAD.PurgeErased()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()
                            gbDrawingHasChanged = False
                            gsDrawingName = "Drawing 1"
                            frmPatterns.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
                            giUndoLevel = 0
                            KillTempFiles()
                        Case MsgNo
                            ' Answering No skips the resets below, so the drawing, the current
                            ' tool and the command label stay as they were.
                            Exit Sub
                    End Select
                Else
                    gActiveCAD.ClearDrawing()
                    gActiveCAD.PurgeErased()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    gbDrawingHasChanged = False
                    gsDrawingName = "Drawing 1"
                    frmPatterns.sbDrawingName.Caption = "Drawing Name:  " & gsDrawingName
                    giUndoLevel = 0
                    KillTempFiles()
                End If
            End If
            glCurrUserTool = 0
            ' After a clear, giUndoLevel is 0, so this zeroes the first slot of glPrevUndoTool.
            ' For an empty drawing, it zeroes whichever slot the current level points at.
            glPrevUndoTool(giUndoLevel) = 0
            frmPatterns.lblCmd.Text = String.Empty
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub PrintCurrentDrawing()
        Dim sPrintFileName As String = ""
        Try
            Call GeneratePrintScreenHelpHTML()
            'make sure registration marks are turned on before printing
            If udtPrint.PrintMarks = False Then
                sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                If iResponse = MsgYes Then udtPrint.PrintMarks = True
            End If
            Dim sFileName As String
            ' With no block entity in the drawing, the user must answer Yes before printing
            ' continues. With blocks, the same print steps run without that question.
            If CheckBlocks() = False Then
                'Add message before printing
                sMsg = My.Resources.str10040
                Dim sMsgb As String = "  " & My.Resources.str10041
                iResponse = CustomBox(sMsg & sMsgb, MsgBoxYesNo)
                Select Case iResponse
                    Case MsgYes
                        ' Layer 18 is asked about only when it both has data and is displayed. A
                        ' No answer hides and unlocks it before printing.
                        If gActiveCAD.GetLayerHasData(18) And gActiveCAD.GetLayerDisplay(18) Then
                            sMsg = "The grid is currently visible.  Print the grid?"
                            iResponse = CustomBox(sMsg, MsgBoxYesNo)
                            Select Case iResponse
                                Case MsgNo
                                    gActiveCAD.SetLayerLock(18, False)
                                    gActiveCAD.SetLayerDisplay(18, False)
                                    gActiveCAD.RedrawTool()
                            End Select
                        End If
                        ' An empty name falls back to 'tempprint', giving <system
                        ' path>\Contents\tempprint.las. A drawing named dress.las gives <system
                        ' path>\Contents\dress.las.
                        If gsDrawingName = vbNullString Or gsDrawingName = String.Empty Then gsDrawingName = "tempprint"
                        sPrintFileName = GetFileNameWithoutExtension(gsDrawingName)
                        sFileName = ".las"
                        sPrintFileName = gsSystemPath & "\Contents\" & sPrintFileName & sFileName
                        ' PrintFile reads this saved copy, not the drawing open in the control.
                        gActiveCAD.SaveLAS(sPrintFileName)
                        giUndoLevel = 0

                        gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                        gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                        gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                        gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
                        gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\PE\")
                        gActiveCAD.SetPrintSetup(True)
                        gActiveCAD.EnablePrintScale(True)
                        gActiveCAD.EnableTileSelect(True)
                        gActiveCAD.EnablePieceSelect(True)
                        If udtPrint.PrintMarks Then
                            gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                        Else
                            gActiveCAD.SetPrintReferenceMarkStyle(-1)
                        End If
                        gActiveCAD.PrintFile(sPrintFileName)

                    ' Declining exits before any copy is saved, so the Kill below is not reached.
                    Case MsgNo
                        glCurrUserTool = 0
                        Exit Sub
                End Select
            Else
                'has blocks - so set the blocks settings
                If gActiveCAD.GetLayerHasData(18) And gActiveCAD.GetLayerDisplay(18) Then
                    sMsg = "The grid is currently visible.  Print the grid?"
                    iResponse = CustomBox(sMsg, MsgBoxYesNo)
                    Select Case iResponse
                        Case MsgNo
                            gActiveCAD.SetLayerLock(18, False)
                            gActiveCAD.SetLayerDisplay(18, False)
                            gActiveCAD.RedrawTool()
                    End Select
                End If
                If gsDrawingName = vbNullString Or gsDrawingName = String.Empty Then gsDrawingName = "tempprint"
                sPrintFileName = GetFileNameWithoutExtension(gsDrawingName)
                sFileName = ".las"
                sPrintFileName = gsSystemPath & "\Contents\" & sPrintFileName & sFileName
                gActiveCAD.SaveLAS(sPrintFileName)
                giUndoLevel = 0

                gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
                gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\PE\")
                gActiveCAD.SetPrintSetup(True)
                gActiveCAD.EnablePrintScale(True)
                gActiveCAD.EnableTileSelect(True)
                gActiveCAD.EnablePieceSelect(True)
                If udtPrint.PrintMarks Then
                    gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    gActiveCAD.SetPrintReferenceMarkStyle(-1)
                End If
                gActiveCAD.PrintFile(sPrintFileName)

            End If
            ' Deletes the Contents copy once PrintFile returns. Both branches that reach this line
            ' have built sPrintFileName.
            Kill(sPrintFileName)
            glCurrUserTool = 0
            frmPatterns.lblCmd.Text = String.Empty
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub ExitProgram()

        Try
            ' Outside retail mode, the program exits at once without asking to save.
            If gbRetailMode = False Then Application.Exit() : Exit Sub
            If gActiveCAD.IsDrawingEmpty = True Or gbDrawingHasChanged = False Then Application.Exit() : Exit Sub
            sMsg = My.Resources.str11083
            iResponse = CustomBox(sMsg, MsgBoxYesNoCancel)
            Select Case iResponse
                Case MsgYes
                    gActiveCAD.PurgeErased()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    ' An unnamed drawing goes through Save As. SaveCADFile clears
                    ' gbDrawingHasChanged only when its save succeeds, so a cancelled dialog or a
                    ' failed save leaves the flag set, and the check below calls off the exit.
                    If gsDrawingName = "Drawing 1" Or gsDrawingName = vbNullString Or gsDrawingName = String.Empty Then
                        glCurrUserTool = modEnumeratedTypes.Tool.EXIT_PGM
                        SaveFileAs()
                    Else
                        Dim bReturnVal As Boolean = gActiveCAD.SaveLAS(udtGlobal.CurrPath & gsDrawingName)
                        If bReturnVal Then gbDrawingHasChanged = False
                    End If
                    If gbDrawingHasChanged Then
                        ' A called-off exit sets gbCancelExit, clears gbProgramClosing and resets
                        ' the tool, the same as choosing Cancel.
                        gbCancelExit = True
                        gbProgramClosing = False
                        glCurrUserTool = 0
                        Exit Sub
                    End If
                    Application.Exit()
                Case MsgNo
                    ' No discards the changes by clearing the flag before exiting.
                    gbDrawingHasChanged = False
                    Application.Exit()
                Case Else
                    gbCancelExit = True
                    gbProgramClosing = False
                    glCurrUserTool = 0
                    Exit Sub
            End Select
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' Errors during exit are only logged, with no dialog.
            GeneralErrorNoDialog(sFunctionName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Deselects everything, then walks the entities with First and Next, which write the current
    ''' ID into lgID and return False at the end. Returns True at the first valid entity of kind
    ''' BLOCK. An empty drawing, or an exception before a match, gives False.
    ''' </summary>
    Friend Function CheckBlocks() As Boolean
        Dim lgID As Long = -1L
        Dim bGroups As Boolean
        Dim bGotOne As Boolean = False
        Try
            gActiveCAD.DeSelectAll()
            bGroups = gActiveCAD.First(lgID)
            Do While bGroups
                Dim lgTemp As Long = gActiveCAD.GetKind(lgID)
                If gActiveCAD.IsValid(lgID) Then
                    If lgTemp = modEnumeratedTypes.ElementKind.BLOCK Then
                        bGotOne = True
                        Exit Do
                    End If
                End If
                bGroups = gActiveCAD.Next(lgID)
            Loop
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try

        Return bGotOne

    End Function

    ''' <summary>
    ''' Groups the current selection into a new symbol under a unique name from the control. With
    ''' nothing selected, no symbol is made. Either way, the selection, command and tool are cleared
    ''' afterwards.
    ''' </summary>
    Friend Sub CreateLayoutBlocks()
        Dim bReturn As Boolean
        Try
            Dim sBlockName As String = gActiveCAD.GetNewUniqueSymbolName()
            If gActiveCAD.IsAnythingSelected Then
                bReturn = gActiveCAD.SymbolCreateAutoRefPoint(sBlockName)
                If bReturn = False Then
                    Dim msg As String = "Objects were not grouped.  Please try again."
                    CustomBox(msg, MsgBoxOk)
                    glCurrUserTool = 0
                Else
                    gActiveCAD.RedrawTool()
                End If
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            glCurrUserTool = 0

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub SaveFileAs()

        Try

            frmPatterns.SD1.FileName = ""
            frmPatterns.SD1.InitialDirectory = udtGlobal.LastSavePath
            frmPatterns.SD1.Title = "Save As"
            frmPatterns.SD1.Filter = "PatternMaster File (*.las)|*.las|Image File (*.png)|*.png"
            frmPatterns.SD1.OverwritePrompt = True
            frmPatterns.SD1.ShowDialog()
            ' A cancelled dialog leaves FileName empty, so nothing is saved.
            If Len(frmPatterns.SD1.FileName) = 0 Then Exit Sub

            Dim sFileIsNamed As String = New IO.DirectoryInfo(frmPatterns.SD1.FileName).Name
            ' The folder is the full path minus its last segment. For C:\Pat\my dress.las, the
            ' name is my dress.las and the folder is C:\Pat\, which keeps its trailing backslash;
            ' SaveCADFile needs that because it joins folder and file directly.
            Dim sFolder As String = Left$(frmPatterns.SD1.FileName, Len(frmPatterns.SD1.FileName) - Len(New IO.DirectoryInfo(frmPatterns.SD1.FileName).Name))

            Dim sFile As String = frmPatterns.SD1.FileName
            sFile = GetFileNameWithoutExtension(sFile)
            ' The base name goes through ReplaceSpace and ReplaceApostrophe with "_" before an
            ' extension is added.
            sFile = ReplaceSpace(sFile, "_")
            sFile = ReplaceApostrophe(sFile, "_")

            Dim sFileExt As String
            ' FilterIndex is 1-based and follows the filter string, so 2 is the PNG entry. Any
            ' other index saves as .las.
            If frmPatterns.SD1.FilterIndex = 2 Then
                sFile = sFile & ".png"
                sFileExt = "png"
            Else
                sFile = sFile & ".las"
                sFileExt = "las"
            End If

            SaveCADFile(sFile, sFolder, sFileExt)

            Settings.UpdatePELastSavedFile(sFolder, sFile)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the drawing in the format named by sFileExt, then restores the construction display.
    ''' Path, name and the changed flag are updated only when the save reports success.
    ''' </summary>
    Friend Sub SaveCADFile(ByVal sFileName As String, ByVal sPathName As String, ByVal sFileExt As String)
        Try
            Application.DoEvents()
            '******************* MUST HIDE CONST POINT AND HANDLE *******************
            Dim bConstPtDisp As Boolean = gActiveCAD.GetConstructionPoint
            ' The display state is read first so that it is restored only if it was on.
            If bConstPtDisp = True Then
                gActiveCAD.SetConstructionPoint(False)
                gActiveCAD.SetHandlePoint(False)
                gActiveCAD.RedrawTool()
            End If

            Dim bReturn As Boolean
            Dim width As Long
            Dim height As Long

            Select Case sFileExt
                ' This branch leaves bReturn False, so an image save never updates the current
                ' path or name and does not clear gbDrawingHasChanged.
                Case "jpg", "png", "bmp"
                    ''*************ONLY SAVE THE VIEW CONTENTS******************

                    gActiveCAD.SaveBitmap(sPathName & sFileName, width, height)
                    giUndoLevel = 0
                    KillTempFiles()

                Case "dxf"
                    ''*************SAVE THE DXF******************
                    bReturn = gActiveCAD.SaveDXF(sPathName & sFileName)
                    giUndoLevel = 0
                    KillTempFiles()
                Case Else
                    ''*************SAVE THE TEMP FILE******************
                    bReturn = gActiveCAD.SaveLAS(sPathName & sFileName)
                    giUndoLevel = 0
                    KillTempFiles()
            End Select

            If bReturn Then
                udtGlobal.LastSavePath = sPathName
                udtGlobal.CurrPath = sPathName
                gsDrawingName = sFileName
                frmPatterns.sbDrawingName.Caption = "Drawing Name: " & sFileName
            End If

            If bConstPtDisp = True Then
                gActiveCAD.SetConstructionPoint(True)
                gActiveCAD.SetHandlePoint(True)
                gActiveCAD.RedrawTool()
            End If

            ' Callers set glCurrUserTool to OPEN before a Save As so that the open dialog follows
            ' the save. The tool is reset to 0 right after.
            If glCurrUserTool = modEnumeratedTypes.Tool.OPEN Then
                frmOpen.ShowDialog()
            End If

            Settings.UpdateSettings()

            glCurrUserTool = 0
            frmPatterns.lblCmd.Text = String.Empty
            If bReturn Then gbDrawingHasChanged = False
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reprints an existing file with the current print options at scale 0. Printing happens only
    ''' in retail mode, while temp files are removed in either case.
    ''' </summary>
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)

        Try
            'make sure registration marks are turned on before printing
            If udtPrint.PrintMarks = False Then
                sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                If iResponse = MsgYes Then udtPrint.PrintMarks = True
            End If

            ' Scale 0 is stored in udtPrint, so it stays after the reprint and applies to later
            ' prints from PrintCurrentDrawing.
            udtPrint.PrintScale = 0

            If gbRetailMode = True Then
                gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\PE\")
                gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                gActiveCAD.SetPrintSetup(True)
                gActiveCAD.EnablePrintScale(True)
                gActiveCAD.EnableTileSelect(True)
                gActiveCAD.EnablePieceSelect(True)
                If udtPrint.PrintMarks Then
                    gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    gActiveCAD.SetPrintReferenceMarkStyle(-1)
                End If
                ' Unlike PrintCurrentDrawing, this sets the reprint flag and passes no help file.
                gActiveCAD.SetReprint(True)
                gActiveCAD.PrintFile(sPrintFileName)
            End If
            KillTempFiles()
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

End Module
