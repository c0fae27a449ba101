Imports CADEngine.NET

''' <summary>
''' File-level routines for opening, printing, reprinting, saving and exiting. Each routine works on
''' gActiveCAD, so it must be set before any of them runs.
''' </summary>
Module modFileTools
    Private sMsg As String  'message string to be displayed to user
    ''' <summary>
    ''' This value is shared by every routine in the module and is overwritten by each CustomBox
    ''' call. Read it only right after the prompt that set it.
    ''' </summary>
    Private iResponse As Integer = 0

    '*******************************************************************************************************
    'Subroutine:    OpenDrawing
    '
    'Description:   Shows OpenDrawing dialog to user so they can choose a style file to open.
    '
    'Parameters:    none
    '
    'Returns:       n/a
    '
    'Modification history:
    '
    '   Date        Reason
    '   3/14/2007   Function created
    '   9/11/2014   Code review
    '*******************************************************************************************************
    Friend Sub OpenDrawing()

        Try
            ' An empty or unchanged drawing has nothing to lose, so the open dialog is shown
            ' without asking about saving.
            If gActiveCAD.IsDrawingEmpty Or gbDrawingHasChanged = False Then
                glCurrUserTool = UserTools.gUSER_TOOL_OPEN_DRAWING
                frmOpen.ShowDialog()
                Exit Sub
            End If

            sMsg = My.Resources.str1001
            iResponse = CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_YES_NO_CANCEL)
            ' Yes takes the save path, No opens without saving, and MsgCancel (3) abandons the
            ' open and clears the current tool.
            Select Case iResponse

                Case MsgYes
                    With gActiveCAD
                        ' Erased entities and unused symbol definitions are purged before either
                        ' save path, so they are not written to the file.
                        .PurgeErased()
                        .UnloadUnusedSymbolDefinitions()
                        'save file may or maynot change file name 9/15/06

                        If gsDrawingName = "Drawing1" Then
                            ' An unnamed drawing goes through frmSaveLayout. The tool is set first
                            ' because SaveCADFile shows frmOpen after saving only when
                            ' glCurrUserTool is the open-drawing tool.
                            glCurrUserTool = UserTools.gUSER_TOOL_OPEN_DRAWING
                            frmSaveLayout.ShowDialog()
                        Else
                            'drawing name is not Drawing1 and has already been named
                            'save cad file
                            .SaveLAS(udtGlobal.CurrPath & gsDrawingName)
                            ' The undo index restarts at 0 after a save, so undo cannot step back
                            ' past the saved state.
                            giUndoLevel = 0
                            KillTempFiles()
                            glCurrUserTool = UserTools.gUSER_TOOL_OPEN_DRAWING
                            frmOpen.ShowDialog()
                        End If

                    End With

                Case MsgNo
                    glCurrUserTool = UserTools.gUSER_TOOL_OPEN_DRAWING
                    frmOpen.ShowDialog()
                Case MsgCancel
                    ' Cancel leaves the current drawing untouched and open, with no tool active.
                    glCurrUserTool = menuID.gNO_TOOL
                    Exit Sub
            End Select

        Catch ex As Exception
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcedureName, ex)
        End Try
    End Sub

    '*******************************************************************************************************
    'Subroutine:    PrintCurrentDrawing
    '
    'Description:   prints current screen to hp or epson printer
    '
    'Parameters:    none
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   3/14/2007   Function created
    '   11/12/07    Set tile select and piece select to true
    '*******************************************************************************************************
    Friend Sub PrintCurrentDrawing()

        Dim sLayoutName As String = ""
        Dim bRet As Boolean

        Try

            ' In evaluation mode nothing below runs: no prompts, no temporary file and no tool
            ' reset.
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Printing patterns has been disabled."
                CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_OKAY)
                Return
            End If

            'generate printscreen.htm that displays current measurement charts & body type
            'fix to send echart screen print to printserver 12-20-10
            GeneratePrintScreenHelpHTML()

            If udtPrint.PrintMarks = False Then
                sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
                iResponse = CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_YES_NO)
                ' Yes turns marks on in udtPrint itself, so the choice stays in effect for
                ' later prints as well.
                If iResponse = MsgYes Then
                    udtPrint.PrintMarks = True
                End If
            End If

            If gActiveCAD.IsDrawingEmpty = False Then
                sMsg = "Print yardage requirements on layout?"
                ' The question is always asked, even when the yardage text (layer 15) is already there.
                iResponse = CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_YES_NO)
                ' Text is added only when layer 15 is empty, so answering Yes again does not add a
                ' second copy. Answering No while layer 15 has data calls EraseText instead.
                If frmYardage.CAD1.GetLayerHasData(lyText) = False Then
                    If iResponse = MsgYes Then
                        CurrentLength()
                        AddYardageText()
                    End If
                ElseIf frmYardage.CAD1.GetLayerHasData(lyText) = True And iResponse = MsgNo Then
                    EraseText()
                End If

                sMsg = "Print fabric rectangle on layout?"
                iResponse = CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_YES_NO)
                ' EraseWalls runs on the active drawing, not on the temporary copy saved below.
                If iResponse = MsgNo Then
                    EraseWalls()
                End If

                ' The view is zoomed to all entities before the copy is saved and printed.
                gActiveCAD.ZoomAllTool()
                sLayoutName = GetFileNameWithoutExtension(gsDrawingName)
                Dim sExt As String = ".las"
                ' A temporary .las copy is written under Contents using the drawing name without
                ' its extension. For example, "Coat.lyt" becomes "<system
                ' path>\Contents\Coat.las".
                sLayoutName = gsSystemPath & "\Contents\" & sLayoutName & sExt
                bRet = gActiveCAD.SaveLAS(sLayoutName)
                ' The print scale is forced to 0 before every print, so a scale set during an
                ' earlier print is not reused.
                udtPrint.PrintScale = 0
                If bRet Then
                    'yardage print with data from user tool
                    gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                    gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                    gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                    gActiveCAD.SetPrintHelpFile(gsPrintHelpHTML)
                    gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\YC\")

                    gActiveCAD.SetPrintSetup(True)
                    gActiveCAD.EnablePrintScale(True)
                    gActiveCAD.EnableTileSelect(True)
                    gActiveCAD.EnablePieceSelect(True)
                    If udtPrint.PrintMarks = True Then
                        gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        ' When registration marks are off, -1 is passed as the mark style instead
                        ' of the user's style.
                        gActiveCAD.SetPrintReferenceMarkStyle(-1)
                    End If
                    ' PrintFile receives the temporary copy, not the drawing's own file.
                    gActiveCAD.PrintFile(sLayoutName)
                End If
            End If

            'new yardage is to large to process a redisplay
            If sLayoutName <> "" Then
                ' The temporary copy is deleted after printing. When the drawing is empty no copy
                ' was named, sLayoutName stays "", and nothing is deleted.
                Kill(sLayoutName)
            End If

            glCurrUserTool = menuID.gNO_TOOL
        Catch ex As Exception
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcedureName, ex)
        End Try
    End Sub

    '*******************************************************************************************************
    'Subroutine:    RePrint
    '
    'Description:   hanldes re-prints printstyle messages to user
    '
    'Parameters:    string - printfile name
    '
    'Returns:       n/a
    '
    'Modification history:
    '
    '   Date        Reason
    '   12/06/07    Function created
    '*******************************************************************************************************
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)

        Try

            ' This prompt runs even outside retail mode, although printing below happens only in
            ' retail mode.
            If udtPrint.PrintMarks = False Then
                sMsg = "Registration marks and page numbering are turned off.  Turn registration marks and page numbering on before printing?"
                iResponse = CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_YES_NO)
                If iResponse = MsgYes Then
                    udtPrint.PrintMarks = True
                End If
            End If

            ' The scale is reset to 0 as in PrintCurrentDrawing, so reprints start from the same
            ' scale.
            udtPrint.PrintScale = 0
            If gbRetailMode Then
                gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\YC\")
                gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                gActiveCAD.SetPrintSetup(True)
                gActiveCAD.EnablePrintScale(True)
                gActiveCAD.EnableTileSelect(True)
                gActiveCAD.EnablePieceSelect(True)
                If udtPrint.PrintMarks = True Then
                    gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    gActiveCAD.SetPrintReferenceMarkStyle(-1)
                End If
                ' SetReprint(True) is what separates this path from PrintCurrentDrawing. The file
                ' is printed as given, with no temporary copy and no deletion afterwards.
                gActiveCAD.SetReprint(True)
                gActiveCAD.PrintFile(sPrintFileName)
            End If

        Catch ex As Exception
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcedureName, ex)
        End Try

    End Sub

    '*******************************************************************************************************
    'Subroutine:    ExitPRogram
    '
    'Description:   handles exit process if user selects to exit progarm
    '
    '               1)asks user if they want to save layout
    '               2) Ends Program
    '
    'Parameters:    none
    '
    'Returns:       void
    '
    'Created:       3/14/2007
    '
    'Modified:      9/11/2014
    '               11/14/2014
    '*******************************************************************************************************
    Friend Sub ExitProgram()

        Try

            ' Evaluation mode exits without asking to save.
            If Not gbRetailMode Then
                Application.Exit()
                Exit Sub
            End If

            ' An empty or unchanged drawing exits without a prompt.
            If gActiveCAD.IsDrawingEmpty Or gbDrawingHasChanged = False Then
                Application.Exit()
                Exit Sub
            End If

            sMsg = "Save drawing before closing?"
            ' Yes saves, No discards changes, and any other value, including cancel, keeps the
            ' program open.
            iResponse = CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_YES_NO_CANCEL)
            Select Case iResponse

                Case MsgYes
                    With gActiveCAD
                        ' The purge runs before both save paths, as in OpenDrawing.
                        .PurgeErased()
                        .UnloadUnusedSymbolDefinitions()
                        'save file may or may not change file 9/15/06
                        If gsDrawingName = "Drawing 1" Or gsDrawingName = Nothing Or gsDrawingName = String.Empty Then
                            glCurrUserTool = 2088
                            frmSaveLayout.ShowDialog()
                        Else
                            'drawing name is not Drawing1 and has already been named
                            'save cad file
                            Dim bRet As Boolean = gActiveCAD.SaveLAS(udtGlobal.CurrPath & gsDrawingName)
                            ' The changed flag is cleared only when SaveLAS reports success.
                            If bRet Then
                                gbDrawingHasChanged = False
                            End If
                        End If

                        Application.Exit()
                    End With

                Case MsgNo
                    ' The flag is cleared so that any later check of gbDrawingHasChanged during
                    ' shutdown sees no unsaved changes.
                    gbDrawingHasChanged = False
                    Application.Exit()

                Case Else
                    ' gbCancelExit and gbProgramClosing tell the rest of the program that the
                    ' close was cancelled.
                    gbCancelExit = True
                    gbProgramClosing = False
                    glCurrUserTool = menuID.gNO_TOOL
                    Exit Sub
            End Select

        Catch ex As Exception
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors while exiting are logged without a dialog, unlike the other routines in this
            ' module.
            GeneralErrorNoDialog(strProcedureName, ex)
        End Try

    End Sub

    '*******************************************************************************************************
    'Subroutine:    CreateLayoutBlocks
    '
    'Description:   Groups selected objects together and creates a reference point for that layout block.
    '               Called from the frmSaveLayout form after the user has supplied the drawing name.
    '
    'Parameters:    none
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   8/18/08     SF Cases 00004544, 00004543, and 00004523 - Added subroutine
    '   9/15/14     Code review.
    '*******************************************************************************************************
    Friend Sub CreateLayoutBlocks()

        Try
            Dim bReturn As Boolean
            ' A new unique symbol name is requested even when nothing is selected and no symbol is
            ' made.
            Dim sSymName As String = gActiveCAD.GetNewUniqueSymbolName()
            ' Grouping happens only when something is selected. With no selection the routine goes
            ' straight to the cleanup below.
            If gActiveCAD.IsAnythingSelected() Then
                gActiveCAD.SetLayer(-1, 0)
                bReturn = gActiveCAD.SymbolCreateAutoRefPoint(sSymName)
                ' On failure the user is told, and the cleanup below still runs.
                If bReturn = False Then
                    Dim sMsg As String = "Objects were not grouped.  Please try again."
                    CustomBox(sMsg, CustomBoxStyle.gCUSTOM_BOX_OKAY)
                    glCurrUserTool = menuID.gNO_TOOL
                    'likely extents are to big for symbol creation
                Else
                    gActiveCAD.RedrawTool()
                End If
            End If

            ' Selection, command and tool are cleared on every path: grouped, failed, or nothing
            ' selected.
            gActiveCAD.DeSelectAll()
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            glCurrUserTool = menuID.gNO_TOOL

        Catch ex As Exception
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcedureName, ex)
        End Try

    End Sub

    '*******************************************************************************************************
    'Subroutine:    SaveCADFile
    '
    'Description:   creates thumbnail image 
    '               saves layout file to PATTERN DESIGNER\YP folder
    '
    'Parameters:    ByVal sFileName As String
    '               ByVal sPathName As String
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   11/03/07    added code to draw table div lines and background if needed
    '   03/05/08    Removed most of procedure and put common code in seperate procedure
    '               that handles saving CAD files.
    '   03/04/09    Not changing the layer.
    '   04/01/09    Fix for window lock down
    '   8/23/2013   Fix for SF #133892
    '*******************************************************************************************************
    Friend Sub SaveCADFile(ByVal sFileName As String, ByVal sPathName As String)

        Dim bReturn As Boolean
        Dim bConstructionPoints As Boolean

        Dim lWidth As Long = 0
        Dim lHeight As Long = 0
        ' Layouts are saved with the "lyt" extension, while the print path writes ".las" copies.
        Dim sExt As String = "lyt"

        Try
            ' Pending window messages are processed before the drawing is changed and saved.
            Application.DoEvents()

            bConstructionPoints = gActiveCAD.GetConstructionPoint()

            ' When construction points are shown, they and the handle points are turned off while
            ' the file and thumbnail are written. They are turned back on afterwards.
            If bConstructionPoints Then
                gActiveCAD.SetConstructionPoint(False)
                gActiveCAD.SetHandlePoint(False)
                gActiveCAD.RedrawTool()
            End If

            ' The save result is checked only after the thumbnail and temp-file steps, which run
            ' whether or not the save succeeded.
            bReturn = gActiveCAD.SaveLAS(sPathName & sFileName & "." & sExt)

            'get thumbnail image stored at PM_DESIGNER\Layouts\images SF#
            ' The thumbnail is a .png with the same base name, written to Layouts\Images.
            gActiveCAD.SaveBitmap(gsSystemPath & "\Layouts\Images\" & sFileName & ".png", lWidth, lHeight)

            ' The undo index restarts at 0 after saving, as in OpenDrawing.
            giUndoLevel = 0
            KillTempFiles()

            If bReturn Then
                udtGlobal.LastSavePath = sPathName
                udtGlobal.CurrPath = sPathName

                gsDrawingName = sFileName
                ' The drawing name and status bar caption change only when SaveLAS succeeds.
                frmYardage.sbDrawingName.Caption = "Drawing Name: " & sFileName
                gbLayoutSaved = True
            End If

            If bConstructionPoints Then
                gActiveCAD.SetConstructionPoint(True)
                gActiveCAD.SetHandlePoint(True)
                gActiveCAD.RedrawTool()
            End If

            Settings.UpdateYCLastSavedFile(sPathName, sFileName)

            ' This continues an open that OpenDrawing started on an unsaved, unnamed drawing: the
            ' open dialog follows the save.
            If glCurrUserTool = UserTools.gUSER_TOOL_OPEN_DRAWING Then
                frmOpen.ShowDialog()
            End If

            glCurrUserTool = menuID.gNO_TOOL
            ' The changed flag is cleared here whatever SaveLAS returned.
            gbDrawingHasChanged = False

        Catch ex As Exception
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcedureName, ex)
        End Try

    End Sub

End Module
