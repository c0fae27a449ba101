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

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        glCurrUserTool = 0
        Me.Dispose()
    End Sub

    Private Sub OpenFile()
        Dim bSuccess As Boolean
        Dim dpMin As Point2d, dpMax As Point2d
        Try
            If lstFiles.SelectedItem Is Nothing Then
                sMsg = "Please select a file."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            Dim sPathName As String = udtGlobal.LastOpenPath
            If sPathName.EndsWith("\") = False Then sPathName &= "\"
            Dim sFileName As String = lstFiles.SelectedItem.ToString
            Dim sFullName As String = sPathName & sFileName

            Select Case glCurrUserTool
                Case 2084
                    If gActiveCAD.IsDrawingEmpty = False Then
                        gActiveCAD.SelectAll()
                        gActiveCAD.ZoomSelectedTool()
                        GetCurrentZoomBP(dpMin, dpMax)
                        dpMin.X = dpMax.X + 1
                    End If
                    gActiveCAD.MergeDXFWithPoint(sFullName, dpMin.X, dpMin.Y)
                    gbDrawingHasChanged = True
                Case Else
                    gActiveCAD.ClearDrawing()
                    If GetFileExtension(sFileName).ToLower = ".dxf" Then
                        bSuccess = gActiveCAD.LoadDXF(sFullName)
                    Else
                        bSuccess = gActiveCAD.LoadLAS(sFullName)
                    End If
                    gbDrawingHasChanged = False
                    udtGlobal.CurrPath = sPathName
                    gsDrawingName = sFileName
                    frmPatterns.sbDrawingName.Caption = "Drawing Name: " & sFileName
                    Settings.UpdateSettings()
            End Select

            ' The undo chain restarts from the drawing as it is now.
            giUndoLevel = 0
            KillTempFiles()
            bSuccess = gActiveCAD.SaveLAS(gsUndoPath & "TempUndo" & giUndoLevel & ".las")

            glCurrUserTool = 0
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
