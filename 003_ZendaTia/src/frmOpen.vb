Imports System.IO

''' <summary>
''' Opens (tool 2086) or merges (tool 2084) a drawing from the last open folder. Open replaces the
''' drawing and starts a new undo chain; merge places the file one unit right of the drawing.
''' </summary>
Friend Class frmOpen

    Private sMsg As String

    Private Sub frmOpen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            If glCurrUserTool = 2084 Then
                Text = udtGlobal.ProgramTitle & ": Merge File"
                btnOpen.Text = "Merge"
            Else
                Text = udtGlobal.ProgramTitle & ": Open File"
                btnOpen.Text = "Open"
            End If
            lblPath.Text = udtGlobal.LastOpenPath
            ' The recent list holds full paths, as WriteRecentFiles keeps them.
            Settings.GetRecentFiles()
            lstRecent.Items.Clear()
            For Each sRecent As String In gsRecentFiles
                If sRecent <> String.Empty AndAlso File.Exists(sRecent) Then lstRecent.Items.Add(sRecent)
            Next
            lstFiles.Items.Clear()
            If Directory.Exists(udtGlobal.LastOpenPath) Then
                For Each sFile As String In Directory.GetFiles(udtGlobal.LastOpenPath)
                    Select Case GetFileExtension(sFile).ToLower
                        Case ".las", ".dxf"
                            lstFiles.Items.Add(Path.GetFileName(sFile))
                    End Select
                Next
            End If
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        OpenFile()
    End Sub

    Private Sub lstFiles_DoubleClick(sender As Object, e As EventArgs) Handles lstFiles.DoubleClick
        OpenFile()
    End Sub

    Private Sub lstRecent_DoubleClick(sender As Object, e As EventArgs) Handles lstRecent.DoubleClick
        OpenFile()
    End Sub

    ''' <summary>
    ''' Picking in one list clears the other, so Open takes the last pick.
    ''' </summary>
    Private Sub lstFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFiles.SelectedIndexChanged
        ' Selecting a row in lstFiles clears the recent list's selection, so OpenFile, which
        ' checks lstRecent first, uses the pick from lstFiles.
        If lstFiles.SelectedIndex >= 0 Then lstRecent.ClearSelected()
    End Sub

    Private Sub lstRecent_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRecent.SelectedIndexChanged
        If lstRecent.SelectedIndex >= 0 Then lstFiles.ClearSelected()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Resetting the tool to 0 means closing the dialog leaves no open or merge tool active.
        glCurrUserTool = 0
        Me.Dispose()
    End Sub

    Private Sub OpenFile()
        Dim bSuccess As Boolean
        Dim dpMin As Point2d, dpMax As Point2d
        Try
            Dim sPathName As String
            Dim sFileName As String
            ' A selection in the recent list takes priority. Each entry is already a full path, so
            ' it is split into a folder and a file name here.
            If lstRecent.SelectedItem IsNot Nothing Then
                Dim sRecent As String = lstRecent.SelectedItem.ToString
                ' The stored paths are built with "\"; the name follows the last separator.
                sPathName = Strings.Left(sRecent, Math.Max(InStrRev(sRecent, "\"), InStrRev(sRecent, "/")))
                sFileName = Mid(sRecent, sPathName.Length + 1)
            ElseIf lstFiles.SelectedItem IsNot Nothing Then
                sPathName = udtGlobal.LastOpenPath
                ' LastOpenPath may lack a trailing separator, and the full name is built by plain
                ' concatenation, so one is added here.
                If sPathName.EndsWith("\") = False Then sPathName &= "\"
                sFileName = lstFiles.SelectedItem.ToString
            Else
                sMsg = "Please select a file."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
            Dim sFullName As String = sPathName & sFileName

            Select Case glCurrUserTool
                Case 2084
                    ' On an empty drawing no extents are read, and the merge point is dpMin
                    ' exactly as it was declared.
                    If gActiveCAD.IsDrawingEmpty = False Then
                        ' Selecting everything and zooming to it makes the view bounds read by
                        ' GetCurrentZoomBP match the drawing's extents.
                        gActiveCAD.SelectAll()
                        gActiveCAD.ZoomSelectedTool()
                        GetCurrentZoomBP(dpMin, dpMax)
                        ' The merged file goes one unit right of the rightmost extent, at the
                        ' bottom extent's Y. For example, if the extents run to X = 50, the
                        ' insertion X becomes 51.
                        dpMin.X = dpMax.X + 1
                    End If
                    gActiveCAD.MergeDXFWithPoint(sFullName, dpMin.X, dpMin.Y)
                    gbDrawingHasChanged = True
                Case Else
                    gActiveCAD.ClearDrawing()
                    ' The extension check is lowercased, so ".DXF" also loads as DXF. Any other
                    ' extension goes to the LAS loader.
                    If GetFileExtension(sFileName).ToLower = ".dxf" Then
                        bSuccess = gActiveCAD.LoadDXF(sFullName)
                    Else
                        bSuccess = gActiveCAD.LoadLAS(sFullName)
                    End If
                    ' A freshly loaded drawing counts as unchanged, unlike a merge, which marks
                    ' the drawing changed.
                    gbDrawingHasChanged = False
                    udtGlobal.CurrPath = sPathName
                    gsDrawingName = sFileName
                    frmPatterns.sbDrawingName.Caption = "Drawing Name: " & sFileName
                    ' CurrPath and the drawing name are set before the settings are saved and the
                    ' full path is added to the recent list.
                    Settings.UpdateSettings()
                    Settings.WriteRecentFiles(sFullName)
            End Select

            ' The undo chain restarts from the drawing as it is now.
            giUndoLevel = 0
            ' These undo steps run after both merge and open. Older temporary files are removed,
            ' and the current drawing is saved as level 0 ("TempUndo0.las" in gsUndoPath).
            KillTempFiles()
            bSuccess = gActiveCAD.SaveLAS(gsUndoPath & "TempUndo" & giUndoLevel & ".las")

            glCurrUserTool = 0
            ' This clears the select-all done for a merge, and the view is then zoomed to the
            ' whole drawing.
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            frmPatterns.lblCmd.Text = String.Empty
            Me.Dispose()
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

End Class
