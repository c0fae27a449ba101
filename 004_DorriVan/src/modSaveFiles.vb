''' <summary>
''' Saves the open style's main drawing, and its front and back view symbol drawings, as .las files
''' under the garment's pattern folder. It then reloads the views and updates the saved flags,
''' settings and recent-file list.
''' </summary>
Module modSaveFiles
    Private bReturnVal As Boolean
    Private sFile As String

    Friend Sub SavePatterns()
        Try

            Dim sFileMe As String
            Dim sFileExt As String = ".las"

            udtGlobal.LastSavePath = GetGarmentTypeForPatterns(giGarmentType) & "\"
            sFile = udtGlobal.LastSavePath & udtStyle.StyleName & sFileExt

            bReturnVal = CADAll.SaveLAS(sFile)
            If bReturnVal Then gbTorsoFile = True
            ' Kept apart because bReturnVal is reused by the two view saves below. Only the main
            ' save decides gbPatternsSaved and the recent-file entry.
            Dim bMainSaved As Boolean = bReturnVal

            'purge and save symbol symbols
            CAD2.PurgeErased()
            ' Erased items and unused symbol definitions are purged before saving, so the view
            ' files hold only what is drawn.
            CAD2.UnloadUnusedSymbolDefinitions()
            CAD3.PurgeErased()
            CAD3.UnloadUnusedSymbolDefinitions()

            'Save Front symbols
            sFileMe = udtGlobal.LastSavePath & "\Images\" & udtStyle.StyleName & "_FrontView" & sFileExt
            bReturnVal = CAD2.SaveLAS(sFileMe)
            sFileMe = udtGlobal.LastSavePath & "\Images\" & udtStyle.StyleName & "_BackView" & sFileExt
            bReturnVal = CAD3.SaveLAS(sFileMe)

            'redraw symbols to show in style - if any symbols get erased for SolteLix they are still here
            CAD2.ClearDrawing()
            CAD3.ClearDrawing()

            LoadDrawingSymbolFiles()

            If bMainSaved Then gbPatternsSaved = True
            udtGlobal.OpenStyleName = udtStyle.StyleName
            UpdateSettings()
            If bMainSaved Then WriteYCRecentFiles(sFile)

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub
End Module
