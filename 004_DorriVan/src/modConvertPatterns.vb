Imports DevExpress.XtraBars  'Required for BarItemLink
Imports CADEngine.NET  'Required for CADControl

Module modConvertPatterns

#Region "Ungroup Formatted Pieces"

    ''' <summary>
    ''' Explodes the selected pieces into plain objects, then clears out what that leaves behind.
    ''' Nothing happens if nothing is selected. Preview mode is left off on return.
    ''' </summary>
    Friend Sub UngroupPatterns(ByVal gCAD As CADEngine.NET.CADControl)

        'Purpose: Ungroups selected pieces

        gCAD.SetPreviewMode(False)

        gCAD.SetForceExplode(True)

        If gCAD.IsAnythingSelected Then

            gCAD.ExplodeTool()

            Call gCAD.PurgeErased()

            gCAD.UnloadUnusedSymbolDefinitions()

            ' The two sweeps that follow walk the whole drawing, not only the exploded pieces.
            gCAD.DeSelectAll()

            'Check for invalid objects

            Call DeleteInvalidObjects()

            'Check for empty symbol definitions

            Call DeleteEmptySymbolDefinitions()

        End If

    End Sub

    ''' <summary>
    ''' Selects every object on layer lLayerNum, drops text from the selection and mirrors the rest
    ''' across the line from dpP0 to dpP1.
    ''' </summary>
    Friend Sub MirrorPiece(ByVal lLayerNum As Integer, _
     ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        'Purpose: Mirrors the selected pieces

        Try

            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)

            ' The layer filter limits SelectAll to lLayerNum, and it is cleared and switched off
            ' again below. If any step throws, those restore steps are skipped and the error is
            ' only reported.
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)

            gActiveCAD.SetSelectionFilterActive(True)

            Dim bSuccess As Boolean = gActiveCAD.SelectAll()

            'KLUDGE: Need to skip mirroring Text (PMTM generated notes automatically

            '  mirror, and the Foldline on some pieces mirrors to the opposite side

            '  sometimes); just get rid of the ones that don't mirror

            DeselectMirrorText()

            ' bSuccess holds the SelectAll result from before the text was removed, so mirroring
            ' runs even if only text had been selected.
            If bSuccess Then Call MirrorSelectedBP(dpP0, dpP1, True)

            gActiveCAD.ClearSelectionFilter()

            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.DeSelectAll()

            gActiveCAD.ZoomAllTool()

            gActiveCAD.SetPreviewMode(True)

        Catch Ex As Exception

            Dim strProcName As String = _
                System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, Ex)

        End Try

    End Sub

    ''' <summary>
    ''' Walks the current selection. Fold labels in these four exact spellings are erased. Any other
    ''' text is only deselected, so it stays where it is and is not mirrored.
    ''' </summary>
    Friend Sub DeselectMirrorText()

        'Purpose: Deselects Text that is automatically set to mirror

        Dim lHandle As Long = -1, lKind As Long = 0

        Dim strText As String

        Dim bSuccess As Boolean = gActiveCAD.FirstSelected(lHandle)

        Do While bSuccess 'Selected handle must be valid

            lKind = gActiveCAD.GetKind(lHandle)

            ' Objects that are not text stay selected.
            If lKind = eObjectType.Text Then

                strText = gActiveCAD.GetTextString(lHandle)

                If strText = "Foldline" Or strText = "Place On Fold" Or _
                 strText = "Place on Fold" Or strText = "Fold Line" Then

                    gActiveCAD.SetErased(lHandle, True)

                Else

                    'Make sure object is not subsequently reselected

                    gActiveCAD.SetSelected(lHandle, False)

                End If

            End If

            bSuccess = gActiveCAD.NextSelected(lHandle)

        Loop

    End Sub

#End Region

#Region "Create Blocks"

    ''' <summary>
    ''' For each layer from 100 to 300 inclusive that has data, turns all its objects into a symbol
    ''' named after the layer number, so layer 120 gives "120". Each symbol gets an automatic
    ''' reference point. Layers outside that range are left alone.
    ''' </summary>
    Friend Sub CreateBlocks(ByVal gCAD As CADEngine.NET.CADControl)

        'Purpose: Create Symbol Library

        'NOTE: style_Format is activated when Module is run, file pattern layers

        '      are not

        'Created: 10/07/06

        'Layer Numbers should be > 100 (so the Style merge works properly)

        '****Perform multiple checks at the end of the DevelopStyles module***

        'to ensure valid Symbol Library file

        '1) 'List DataSelect.mdf symbols with Insert Code of 1 that don't

        'exist in the file.

        '2)'For file pattern: run 'Check pattern layers for the following:

        'intersecting patterns (use PatternLayersWithIntersections to list

        'these patterns and place in Slayer for Symbol Library)

        '3) Check for patterns in layer 1 9, ...

        Dim bSuccess As Boolean

        Dim lHandle As Long = -1

        Dim iHolder As Integer

        Dim sHolder As String

        Try

            'Create Valid Symbol Library

            For iHolder = 100 To 300

                gCAD.DeSelectAll()

                bSuccess = gCAD.GetLayerHasData(iHolder)

                If bSuccess = True Then

                    gCAD.SetLayer(-1, iHolder)

                    bSuccess = gCAD.SetSelectionFilter(-1, iHolder, -1, -1, -1)

                    gCAD.SetSelectionFilterActive(True)

                    bSuccess = gCAD.SelectAll()

                    gActiveCAD.UnloadUnusedSymbolDefinitions()

                    sHolder = iHolder.ToString

                    bSuccess = gCAD.SymbolCreateAutoRefPoint(sHolder)

                    If bSuccess = True Then

                        gCAD.SetDoNotExplodeDef(sHolder, False) 'Leaves the symbol explodable, for Ungroup

                        ' The last entity is taken to be the insert just created, and it is tagged
                        ' with XData 201 at index 0.
                        bSuccess = gActiveCAD.Last(lHandle)

                        If bSuccess = True Then gActiveCAD.SetXData(lHandle, 0, 201)

                    End If

                    ' The filter is cleared for every layer that had data, whether or not the
                    ' symbol was created.
                    gCAD.ClearSelectionFilter()

                    gCAD.SetSelectionFilterActive(False)

                    gCAD.DeSelectAll()

                End If

            Next iHolder

            gCAD.ZoomAllTool()

        Catch Ex As Exception

            Dim strProcName As String = _
                System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, Ex)

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same steps as one pass of CreateBlocks, for a single layer and with no check on the
    ''' layer number.
    ''' </summary>
    Friend Sub BlockLayer(ByVal lyLayer As Long, ByVal gCAD As CADEngine.NET.CADControl)

        'Purpose: Create Symbol Library

        'NOTE: style_Format is activated when Module is run, file pattern layers

        '      are not

        'Created: 10/07/06, modified from CreateBlocks module

        'Layer Numbers should be > 100 (so the Style merge works properly)

        '****Perform multiple checks at the end of the DevelopStyles module***

        'to ensure valid Symbol Library file

        '1) 'List DataSelect.mdf symbols with Insert Code of 1 that don't

        'exist in the file.

        '2)'For file pattern: run 'Check pattern layers for the following:

        'intersecting patterns (use PatternLayersWithIntersections to list

        'these patterns and place in Slayer for Symbol Library)

        '3) Check for patterns in layer 1 9, ...

        Dim bSuccess As Boolean

        Dim lHandle As Long = -1

        Dim sHolder As String
        Try
            'Create Valid Symbol Library

            gCAD.DeSelectAll()

            bSuccess = gCAD.GetLayerHasData(lyLayer)

            If bSuccess = True Then

                gCAD.SetLayer(-1, lyLayer)

                bSuccess = gCAD.SetSelectionFilter(-1, lyLayer, -1, -1, -1)

                gCAD.SetSelectionFilterActive(True)

                bSuccess = gCAD.SelectAll()

                gActiveCAD.UnloadUnusedSymbolDefinitions()

                sHolder = lyLayer.ToString

                bSuccess = gCAD.SymbolCreateAutoRefPoint(sHolder)

                If bSuccess = True Then

                    gCAD.SetDoNotExplodeDef(sHolder, False) 'Leaves the symbol explodable, for Ungroup

                    bSuccess = gActiveCAD.Last(lHandle)

                    If bSuccess = True Then gActiveCAD.SetXData(lHandle, 0, 201)

                End If

                gCAD.ClearSelectionFilter()

                gCAD.SetSelectionFilterActive(False)

                gCAD.DeSelectAll()

            End If

            gCAD.ZoomAllTool()

        Catch Ex As Exception

            Dim strProcName As String = _
                System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, Ex)

        End Try

    End Sub

    ''' <summary>
    ''' Returns True as soon as one valid object is not an Insert. Returns False when every valid
    ''' object is an Insert or the drawing is empty. The selection is cleared as a side effect.
    ''' </summary>
    Friend Function CheckForAllBlocks(ByVal gCAD As CADEngine.NET.CADControl) As Boolean

        'Purpose: Returns True if any valid objects aren't blocks

        Dim bValid As Boolean

        Dim bSuccess As Boolean

        Dim lHandle As Long = -1

        Dim lKind As Long

        gCAD.DeSelectAll()

        bSuccess = gCAD.First(lHandle)

        Do While bSuccess

            lKind = gCAD.GetKind(lHandle)

            ' Invalid objects are skipped whatever their kind.
            If gCAD.IsValid(lHandle) = True Then

                If lKind <> eObjectType.Insert Then

                    bValid = True

                    Exit Do

                End If

            End If

            bSuccess = gCAD.Next(lHandle)

        Loop

        CheckForAllBlocks = bValid

    End Function

#End Region

#Region "Miscellaneous Pattern Tasks"

    ''' <summary>
    ''' Erases lines, arcs, ellipses and biarc splines shorter than 0.15 drawing units. Every other
    ''' kind is kept whatever its size. The limit is not scaled by udtGlobal.dUnits.
    ''' </summary>
    Friend Sub DeleteInvalidObjects()

        'Purpose: Deletes invalid objects

        'NOTE: Tests whether to erase on Length or not

        Dim bSuccess As Boolean

        Dim lHandle As Long = -1

        Dim dLength As Double

        Dim lKind As Long

        Dim iErased As Integer

        Try

            bSuccess = gActiveCAD.First(lHandle)

            gActiveCAD.DeSelectAll()

            Do While bSuccess = True

                lKind = gActiveCAD.GetKind(lHandle)

                'Only select curves for process

                If lKind = eObjectType.Line Or lKind = eObjectType.Arc Or _
                   lKind = eObjectType.Ellipse Or lKind = eObjectType.BiarcSpline Then

                    gActiveCAD.EntityLength(lHandle, dLength)

                    ' Objects are only marked here, and all erasing happens once after the walk.
                    If dLength < 0.15 Then

                        bSuccess = gActiveCAD.SetSelected(lHandle, True)

                        iErased += 1

                    End If

                End If

                bSuccess = gActiveCAD.Next(lHandle)

            Loop

            ' Only what the loop marked is erased, because the selection was cleared before the
            ' walk.
            If gActiveCAD.IsAnythingSelected Then

                bSuccess = gActiveCAD.EraseSelected

                gActiveCAD.PurgeErased()

                gActiveCAD.DeSelectAll()

            End If

        Catch Ex As Exception

            Dim strProcName As String = _
                System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, Ex)

        End Try

    End Sub

    ''' <summary>
    ''' With nothing selected, the whole drawing is selected and exploded. The selection is left in
    ''' place afterwards.
    ''' </summary>
    Friend Sub ExplodeSymbols()

        gActiveCAD.SetForceExplode(True)

        If gActiveCAD.IsAnythingSelected = False Then gActiveCAD.SelectAll()

        If gActiveCAD.IsAnythingSelected Then

            gActiveCAD.ExplodeTool()

            gActiveCAD.UnloadUnusedSymbolDefinitions()

            gActiveCAD.RedrawTool()

        End If
    End Sub

    ''' <summary>
    ''' Erases Insert objects whose extent corners have equal absolute X and equal absolute Y, which
    ''' covers a symbol with no data.
    ''' </summary>
    Friend Sub DeleteEmptySymbolDefinitions()

        'Purpose: Deletes Symbols with No Data

        'NOTE: Need to check extents because some Symbols have 0 length

        Dim bSuccess As Boolean

        Dim lHandle As Long

        Dim lKind As Long

        Dim iErased As Integer

        Dim PtP0 As Point2d, PtP1 As Point2d

        Try

            bSuccess = gActiveCAD.First(lHandle)

            gActiveCAD.DeSelectAll()

            Do While bSuccess = True

                lKind = gActiveCAD.GetKind(lHandle)

                ' Only Insert objects are tested. Everything else passes through untouched.
                If lKind <> eObjectType.Insert Then

                Else

                    gActiveCAD.GetEntityExtents(lHandle, PtP0.X, PtP0.Y, _
                     PtP1.X, PtP1.Y)

                    If Math.Abs(PtP0.X) = Math.Abs(PtP1.X) And PtP0.X >= PtP1.X And _
                     Math.Abs(PtP0.Y) = Math.Abs(PtP1.Y) And PtP0.Y >= PtP1.Y Then

                        bSuccess = gActiveCAD.SetSelected(lHandle, True)

                        iErased += 1

                    End If

                End If

                bSuccess = gActiveCAD.Next(lHandle)

            Loop

            If gActiveCAD.IsAnythingSelected Then

                bSuccess = gActiveCAD.EraseSelected

                gActiveCAD.PurgeErased()

                gActiveCAD.DeSelectAll()

            End If

        Catch Ex As Exception

            Dim strProcName As String = _
                System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strProcName, Ex)

        End Try

    End Sub

#End Region

End Module
