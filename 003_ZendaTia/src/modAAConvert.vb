' Turns the pattern pieces on layers 100 to 300 of a CAD control into symbol blocks. Before that
' it clears layers 195 to 199, recolors entities by color, mirrors pieces about a tagged mirror
' line, and adds offset, flipped copies on free layers 201 to 300. Pieces are marked by integer
' tags in XData slot 5 of one of their entities, with a copy count in slot 4; the setters near the
' end write these tags and the CheckFor functions read them. CheckForMirrorLine leaves the line's
' end points in the globals gdpP0 and gdpP1, which MirrorPatterns then hands to MirrorPiece, and
' GetEHandles fills gTempEHandles for CopyAndFlip to walk. Most helpers work through the global
' gActiveCAD rather than the control passed in, so the conversion routines act on a single drawing
' only when that control is gActiveCAD.
Option Explicit On



Module modAAConvert

    ''' <summary>
    ''' Three distinct near-black shades look alike on screen but are different values, so
    ''' ChangeSewLineColors can pick out colBlack2 and colBlack3 entities with a color filter while
    ''' colBlack1 is left alone.
    ''' </summary>
    Friend colBlack1 As System.Drawing.Color = System.Drawing.Color.FromArgb(3, 3, 3)
    Friend colBlack2 As System.Drawing.Color = System.Drawing.Color.FromArgb(5, 5, 5)
    Friend colBlack3 As System.Drawing.Color = System.Drawing.Color.FromArgb(7, 7, 7)
    Friend colSeams As System.Drawing.Color = System.Drawing.Color.Black
    Friend colText As System.Drawing.Color = colBlack1
    Friend colMarking As System.Drawing.Color = colBlack1
    Friend colButtonHole As System.Drawing.Color = colBlack1
    Friend colHemline As System.Drawing.Color = colBlack3
    Friend colHemlineSeam As System.Drawing.Color = colSeams
    Friend colMirror As System.Drawing.Color = colBlack2
    Friend colGrainline As System.Drawing.Color = colBlack2
    Friend colSewLines As System.Drawing.Color = System.Drawing.Color.Green
    Friend colPleats As System.Drawing.Color = System.Drawing.Color.Crimson

    ''' <summary>
    ''' Tag values compared against GetXData slot 5 by the CheckFor functions; SetNumCopiesXData
    ''' puts the count itself in slot 4, and SetMFDXData writes its value to slot 4 rather than 5.
    ''' </summary>
    Friend Const XDataMFD As Int32 = 201
    Friend Const XDataMirrorLine As Int32 = 202
    Friend Const XDataGrainline As Int32 = 203
    Friend Const XDataDoNotCopy As Int32 = 204
    Friend Const XDataNumCopies As Int32 = 205
    Friend Const XDataPieceText As Int32 = 206

    ''' <summary>
    ''' Full conversion: clear layers 195 to 199, recolor, mirror tagged pieces, add copies (with
    ''' per-copy flip control), then wrap each populated layer into a symbol and spread the symbols
    ''' apart. Mirroring must come before copying so copies are taken from the already mirrored
    ''' piece.
    ''' </summary>
    Friend Sub ConvertPatterns(ByVal gCAD As CADEngine.NET.CADControl)

        ' Raised for the whole run and lowered at the end; each called step catches its own
        ' exceptions, so a failure inside one of them still reaches the reset.
        gbMFDConvertFlag = True

        EraseSlopers(gCAD)
        ChangeSewLineColors(gCAD)

        MirrorPatterns(gCAD)
        CopyMultiplePatterns(gCAD)

        ' This call receives gActiveCAD while the earlier steps receive gCAD, so all steps act on
        ' one drawing only when the two refer to the same control.
        CreateBlocks(gActiveCAD)

        ' Runs after CreateBlocks because it acts on the symbols just created; ZoomAllTool then
        ' fits the view to the rearranged result.
        gCAD.NonOverlapSymbols(2)

        gCAD.ZoomAllTool()

        gbMFDConvertFlag = False

    End Sub

    ''' <summary>
    ''' Reduced conversion with no mirroring or copying, so each populated layer becomes exactly one
    ''' block.
    ''' </summary>
    Friend Sub ConvertPatterns2D(ByVal gCAD As CADEngine.NET.CADControl)

        EraseSlopers(gCAD)
        ChangeSewLineColors(gCAD)
        CreateBlocks(gCAD)

        gCAD.NonOverlapSymbols(2)

        gCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Same sequence as ConvertPatterns but copies through CopyPatterns, which always flips and
    ''' ignores the copy count for pieces without a mirror line.
    ''' </summary>
    Friend Sub ConvertPatterns3D(ByVal gCAD As CADEngine.NET.CADControl)

        EraseSlopers(gCAD)
        ChangeSewLineColors(gCAD)

        MirrorPatterns(gCAD)
        CopyPatterns(gCAD)

        CreateBlocks(gCAD)

        gCAD.NonOverlapSymbols(2)

        gCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Erases every entity on layers 195 to 199 and purges it, so those layers hold no data when
    ''' CreateBlocks later scans 100 to 300.
    ''' </summary>
    Private Sub EraseSlopers(ByVal gCAD As CADEngine.NET.CADControl)

        Dim bRet As Boolean
        Dim iLayer As Integer
        Dim lNumLayers As Integer
        Dim sMsg As String

        Try

            lNumLayers = 199

            For iLayer = 195 To lNumLayers

                bRet = gCAD.DeSelectAll

                bRet = gCAD.GetLayerHasData(iLayer)
                If bRet = True Then
                    ' The layer number is the second filter argument (ChangeSewLineColors passes a
                    ' color third); -1 in the other slots matches anything. Selection and filter
                    ' are reset before the next layer.
                    bRet = gCAD.SetSelectionFilter(-1, iLayer, -1, -1, -1)
                    gCAD.SetSelectionFilterActive(True)
                    bRet = gCAD.SelectAll()
                    bRet = gCAD.EraseSelected()
                    gCAD.ClearSelectionFilter()
                    gCAD.SetSelectionFilterActive(False)
                    ' Purging after each erase removes the entities for good, so GetLayerHasData
                    ' reports the layer as empty afterwards.
                    gCAD.PurgeErased()
                End If

            Next

        Catch ex As Exception

            sMsg = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Scans layers 100 to 300; for each populated layer whose entities include one tagged
    ''' XDataMirrorLine, the whole layer (minus text) is mirrored about that line.
    ''' </summary>
    Friend Sub MirrorPatterns(ByVal gCAD As CADEngine.NET.CADControl)

        'Mirror all pieces with a mirror line

        Dim bRet As Boolean
        Dim iLayer As Integer
        Dim lNumLayers As Integer
        Dim sMsg As String

        Try

            lNumLayers = 300

            For iLayer = 100 To lNumLayers

                bRet = gCAD.DeSelectAll

                bRet = gCAD.GetLayerHasData(iLayer)

                If bRet = True Then
                    'Check if there is a mirror line
                    If CheckForMirrorLine(iLayer) = True Then
                        ' Relies on CheckForMirrorLine having just stored the line end points in
                        ' gdpP0 and gdpP1 for this layer, so the two calls must stay in this
                        ' order.
                        MirrorPiece(iLayer, gdpP0, gdpP1)
                    End If
                End If

            Next

            gCAD.ZoomAllTool()

        Catch ex As Exception

            sMsg = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' For each layer populated before copying: a mirror-line piece with a NumCopies tag gets that
    ''' many flipped copies; a piece with neither a mirror line nor a DoNotCopy tag gets one flipped
    ''' copy; a mirror-line piece without a count gets none.
    ''' </summary>
    Private Sub CopyPatterns(ByVal gCAD As CADEngine.NET.CADControl)

        'Copy all pieces without a mirror line

        Dim bRet As Boolean
        Dim bCheck As Boolean
        Dim bCheck2 As Boolean
        Dim iLayer As Integer
        Dim lNumLayers As Integer
        Dim sMsg As String
        Dim iNumCopies As Long = 0
        Dim iReps As Integer

        Try

            lNumLayers = 300

            ' Only layers that held data before any copying are visited, so copies are not
            ' copied again.
            Dim bHadData(lNumLayers) As Boolean
            ' The array runs 0 to 300 and is indexed directly by layer number; entries below 100
            ' stay unused.
            For iLayer = 100 To lNumLayers
                bHadData(iLayer) = gCAD.GetLayerHasData(iLayer)
            Next

            For iLayer = 100 To lNumLayers

                bRet = gCAD.DeSelectAll

                bCheck = bHadData(iLayer)

                If bCheck = True Then

                    'Check if there is a mirror line
                    If CheckForMirrorLine(iLayer) = True And _
                    CheckForNumCopies(iLayer, iNumCopies) = True Then
                        ' VB's And evaluates both checks, so CheckForNumCopies runs even without a
                        ' mirror line. Example: count 3 gives iReps 0, 1, 2 and three copies on
                        ' three successive free layers; a count of 0 or less runs the loop zero
                        ' times.
                        For iReps = 0 To iNumCopies - 1
                            CopyAndFlip(iLayer, True)
                        Next
                    Else
                        ' iNumCopies is only written when a count tag is found, but it is only
                        ' read after such a find, so a value left from an earlier layer is never
                        ' used.
                        If CheckForMirrorLine(iLayer) = False And _
                        CheckForDoNotCopy(iLayer) = False Then
                            CopyAndFlip(iLayer, True)
                        End If
                    End If

                End If

            Next

            gCAD.ZoomAllTool()

        Catch ex As Exception

            sMsg = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same rules as CopyPatterns, except that a piece with no mirror line and no DoNotCopy tag
    ''' that carries a NumCopies tag gets that many copies. Whether each copy is flipped then
    ''' depends on its repetition index.
    ''' </summary>
    Private Sub CopyMultiplePatterns(ByVal gCAD As CADEngine.NET.CADControl)

        'Copy all pieces without a mirror line

        Dim bRet As Boolean
        Dim iLayer As Long
        Dim lNumLayers As Long
        Dim sMsg As String
        Dim iNumCopies As Long = 0
        Dim iReps As Integer

        Try

            lNumLayers = 300

            ' Only layers that held data before any copying are visited, so copies are not
            ' copied again.
            Dim bHadData(lNumLayers) As Boolean
            For iLayer = 100 To lNumLayers
                bHadData(iLayer) = gCAD.GetLayerHasData(iLayer)
            Next

            For iLayer = 100 To lNumLayers

                bRet = gCAD.DeSelectAll

                bRet = bHadData(iLayer)

                If bRet = True Then

                    'Check if there is a mirror line
                    If CheckForMirrorLine(iLayer) = True And _
                    CheckForNumCopies(iLayer, iNumCopies) = True Then
                        For iReps = 0 To iNumCopies - 1
                            CopyAndFlip(iLayer, True)
                        Next
                    Else
                        If CheckForMirrorLine(iLayer) = False And _
                        CheckForDoNotCopy(iLayer) = False Then
                            ' Without a count tag this branch falls back to one flipped copy, as
                            ' in CopyPatterns.
                            If CheckForNumCopies(iLayer, iNumCopies) = True Then
                                For iReps = 0 To iNumCopies - 1
                                    ' The flip flag for copy number iReps (0 to count minus 1)
                                    ' comes from IsEvenNum(iReps), so flipping can differ between
                                    ' neighbouring copies.
                                    CopyAndFlip(iLayer, IsEvenNum(iReps))
                                Next
                            Else
                                CopyAndFlip(iLayer, True)
                            End If
                        End If
                    End If

                End If

            Next

            gCAD.ZoomAllTool()

        Catch ex As Exception

            sMsg = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when any entity on the layer carries the XDataMirrorLine tag in slot 5. As a
    ''' side effect it writes that entity's points 0 and 1 into gdpP0 and gdpP1, which MirrorPiece
    ''' consumes. On no match the globals keep their earlier values.
    ''' </summary>
    Private Function CheckForMirrorLine(ByVal lLayerNum As Long) As Boolean

        Dim EHandle As Long = -1
        Dim bRet As Boolean
        Dim bFound As Boolean
        Dim lCount As Long
        Dim lApp As Long
        Dim lTempXData As Long

        bFound = False

        gActiveCAD.SetPreviewMode(False)

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        If bRet = True Then gActiveCAD.SetSelectionFilterActive(True)
        bRet = gActiveCAD.SelectAll()

        If bRet = True Then
            lCount = gActiveCAD.GetSelectionCount
        End If

        bRet = gActiveCAD.FirstSelected(EHandle)

        Do While bRet = True

            lApp = XDataMirrorLine
            ' Slot 5 holds the type tag that the setters below write; slot 4 is reserved for a
            ' companion value.
            lTempXData = gActiveCAD.GetXData(EHandle, 5)

            If lTempXData = XDataMirrorLine Then

                bFound = True
                'Get the mirror line
                GetPointBP(EHandle, 0, gdpP0)
                GetPointBP(EHandle, 1, gdpP1)

                ' Only the first tagged entity found is used; a second mirror line on the same
                ' layer is ignored.
                Exit Do

            End If

            bRet = gActiveCAD.NextSelected(EHandle)

        Loop

        'deselect and release the selection filter
        gActiveCAD.ClearSelectionFilter()
        ' Filter and selection are released before returning so callers that select by another
        ' layer start clean.
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()

        ' Preview mode is switched back on regardless of its state on entry.
        gActiveCAD.SetPreviewMode(True)

        Return bFound

    End Function

    ''' <summary>
    ''' Returns True as soon as any entity on the layer carries the XDataDoNotCopy tag; it reads no
    ''' other data.
    ''' </summary>
    Private Function CheckForDoNotCopy(ByVal lLayerNum As Long) As Boolean

        Dim EHandle As Long = -1
        Dim bRet As Boolean
        Dim bFound As Boolean
        Dim lCount As Long
        Dim lApp As Long
        Dim lTempXData As Long

        bFound = False

        gActiveCAD.SetPreviewMode(False)

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        If bRet = True Then gActiveCAD.SetSelectionFilterActive(True)
        bRet = gActiveCAD.SelectAll()

        If bRet = True Then
            lCount = gActiveCAD.GetSelectionCount
        End If

        bRet = gActiveCAD.FirstSelected(EHandle)

        Do While bRet = True

            lApp = XDataDoNotCopy
            lTempXData = gActiveCAD.GetXData(EHandle, 5)

            If lTempXData = XDataDoNotCopy Then

                bFound = True
                Exit Do

            End If

            bRet = gActiveCAD.NextSelected(EHandle)

        Loop

        'deselect and release the selection filter
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()

        gActiveCAD.SetPreviewMode(True)

        Return bFound

    End Function

    ''' <summary>
    ''' Returns True when an entity on the layer carries the XDataNumCopies tag, and passes its slot
    ''' 4 value back through iNumCopies. When no tag is found, iNumCopies is left unchanged.
    ''' </summary>
    Private Function CheckForNumCopies(ByVal lLayerNum As Long, ByRef iNumCopies As Long) As Boolean

        Dim EHandle As Long = -1
        Dim bRet As Boolean
        Dim bFound As Boolean
        Dim lCount As Long
        Dim lApp As Long
        Dim lTempXData As Long

        bFound = False

        gActiveCAD.SetPreviewMode(False)

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)
        bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        If bRet = True Then gActiveCAD.SetSelectionFilterActive(True)
        bRet = gActiveCAD.SelectAll()

        If bRet = True Then
            lCount = gActiveCAD.GetSelectionCount
        End If

        bRet = gActiveCAD.FirstSelected(EHandle)

        Do While bRet = True

            lApp = XDataNumCopies
            lTempXData = gActiveCAD.GetXData(EHandle, 5)

            If lTempXData = XDataNumCopies Then

                bFound = True
                ' SetNumCopiesXData stores the count in slot 4 alongside the slot 5 tag, so both
                ' are read from the same entity.
                iNumCopies = gActiveCAD.GetXData(EHandle, 4)

                Exit Do

            End If

            bRet = gActiveCAD.NextSelected(EHandle)

        Loop

        'deselect and release the selection filter
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()

        gActiveCAD.SetPreviewMode(True)

        Return bFound

    End Function

    ''' <summary>
    ''' Copies every entity on lLayerNum three units to the right onto the first empty layer in 201
    ''' to 300, then optionally mirrors that whole layer. A later call finds that layer occupied and
    ''' uses the next one, so each call yields one new layer.
    ''' </summary>
    Private Sub CopyAndFlip(ByVal lLayerNum As Long, ByVal bFlip As Boolean)

        Dim bRet As Boolean
        Dim lCount As Long
        Dim iLayer As Long
        Dim iLastLayer As Long = -1
        Dim lNewLayer As Long = -1
        Dim dpPoint As Point2d
        Dim dpNewPoint As Point2d
        Dim EHandle As Long = -1
        Dim iEHCount As Integer

        Try

            gActiveCAD.SetPreviewMode(False)

            'Determine the first empty layer for the copies
            For iLayer = 201 To 300

                ' Example: with 201 and 202 holding data and 203 empty, iLastLayer becomes 203 and
                ' the loop stops. If every layer is occupied, iLastLayer stays -1.
                bRet = gActiveCAD.GetLayerHasData(iLayer)

                If bRet = False Then
                    iLastLayer = iLayer
                    Exit For
                End If

            Next

            gActiveCAD.DeSelectAll()
            bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bRet = gActiveCAD.SelectAll()

            ' The handles are captured before any copying because the loop below changes the
            ' selection one entity at a time and adds new entities.
            lCount = gActiveCAD.GetSelectionCount

            'Store the EHandles of the selected entities
            GetEHandles(lCount)

            'Deselect and release the selection filter
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()

            For iEHCount = 0 To lCount - 1

                EHandle = gTempEHandles(iEHCount)
                GetPointBP(EHandle, 0, dpPoint)

                ' The copy is displaced by the vector from dpPoint to dpNewPoint: an entity whose
                ' point 0 is (10, 4) gets its copy based at (13, 4).
                dpNewPoint.X = dpPoint.X + 3
                dpNewPoint.Y = dpPoint.Y

                'Copy the entity next to the original
                bRet = gActiveCAD.SetSelected(gTempEHandles(iEHCount), True)

                If gActiveCAD.IsAnythingSelected() Then
                    CopySelectedBP(dpPoint, dpNewPoint, 1)
                End If

                'Set the layer of the new piece
                bRet = gActiveCAD.Last(lNewLayer)

                ' The handle returned by Last is moved to iLastLayer, so every copy from this call
                ' ends up on that layer while the originals stay on lLayerNum.
                gActiveCAD.SetLayer(lNewLayer, iLastLayer)
                gActiveCAD.DeSelectAll()

            Next

            'Get all items on layer and Mirror
            If bFlip = True Then
                ' The whole target layer is selected and mirrored as one group, so the copies keep
                ' their positions relative to one another.
                gActiveCAD.DeSelectAll()
                bRet = gActiveCAD.SetSelectionFilter(-1, iLastLayer, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)
                bRet = gActiveCAD.SelectAll()

                If gActiveCAD.IsAnythingSelected() Then
                    FlipVertical()
                End If

            End If

            gActiveCAD.DeSelectAll()

            gActiveCAD.ZoomAllTool()

        Catch ex As Exception

            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Walks the current selection with FirstSelected/NextSelected and stores the first iCount
    ''' handles in gTempEHandles, indices 0 to iCount minus 1.
    ''' </summary>
    Private Sub GetEHandles(ByVal iCount As Integer)

        Dim iNext As Integer
        Dim EHandle As Long = -1

        Try

            ' ReDim with iCount gives indices 0 to iCount, one more slot than is filled. When
            ' nothing is selected, the array stays at default values.
            ReDim gTempEHandles(iCount)

            If gActiveCAD.FirstSelected(EHandle) Then
                For iNext = 0 To iCount - 1
                    gTempEHandles(iNext) = EHandle
                    gActiveCAD.NextSelected(EHandle)
                Next
            End If


        Catch ex As Exception

            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors are reported without a dialog, unlike the other helpers, which use
            ' GeneralError.
            GeneralErrorNoDialog(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the current selection across a vertical line through the center of the view after
    ''' zooming to that selection.
    ''' </summary>
    Private Sub FlipVertical()

        Dim dpLLCorner As Point2d
        Dim dpURCorner As Point2d
        Dim dpCenter As Point2d
        Dim dpP0 As Point2d
        Dim dpP1 As Point2d

        Try

            gActiveCAD.ZoomSelectedTool()
            GetCurrentZoomBP(dpLLCorner, dpURCorner)
            ' Center is the midpoint of the view corners: lower-left (0, 0) and upper-right (10,
            ' 6) give (5, 3).
            dpCenter.X = dpLLCorner.X + ((dpURCorner.X - dpLLCorner.X) / 2)
            dpCenter.Y = dpLLCorner.Y + ((dpURCorner.Y - dpLLCorner.Y) / 2)

            dpP0.X = dpCenter.X
            dpP0.Y = dpCenter.Y

            dpP1.X = dpCenter.X
            dpP1.Y = dpP0.Y + 1

            ' The axis runs from the center to one unit above it, (5, 3) to (5, 4) in the example,
            ' so x values are reflected about the center x while y values keep their positions.
            gActiveCAD.MirrorSelected(dpCenter.X, dpCenter.Y, dpP1.X, dpP1.Y, False)

            gActiveCAD.ZoomAllTool()

        Catch ex As Exception

            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Selects the whole layer, drops fold labels and other text through DeselectMirrorText, and
    ''' mirrors what remains about the line from dpP0 to dpP1.
    ''' </summary>
    Friend Sub MirrorPiece(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim bRet As Boolean

        Try

            gActiveCAD.SetPreviewMode(False)

            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bRet = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bRet = gActiveCAD.SelectAll()
            'Loop through all selected and deselect text
            DeselectMirrorText()

            ' bRet is the SelectAll result taken before DeselectMirrorText, so the mirror still
            ' runs when text removal leaves nothing selected.
            If bRet = True Then
                MirrorSelectedBP(dpP0, dpP1, True)
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()

            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Walks the current selection. Fold-line labels are erased and any other kind-7 entity is
    ''' deselected, so the following mirror leaves that text out.
    ''' </summary>
    Friend Sub DeselectMirrorText()

        Dim EHandle As Long = -1
        Dim lKind As Long
        Dim sText As String
        Dim bNext As Boolean

        'loop through each selected object, erase fold line text
        'and deselect all other text

        bNext = gActiveCAD.FirstSelected(EHandle)
        Do While bNext = True
            lKind = gActiveCAD.GetKind(EHandle)
            ' Only entities whose kind is 7 are examined, and their text string is read; other
            ' kinds stay selected.
            If lKind = 7 Then
                sText = gActiveCAD.GetTextString(EHandle)
                ' Matches only these exact strings, which is why the two capitalisations of the
                ' place-on-fold label are listed separately.
                If sText = "Foldline" Or _
                    sText = "Place On Fold" Or _
                    sText = "Place on Fold" Or _
                    sText = "Fold Line" Then
                    gActiveCAD.SetErased(EHandle, True)
                Else
                    ' Deselecting inside the walk relies on NextSelected continuing from the
                    ' current handle.
                    gActiveCAD.SetSelected(EHandle, False)
                End If
            End If
            bNext = gActiveCAD.NextSelected(EHandle)
        Loop

    End Sub

    ''' <summary>
    ''' Writes the tag that CheckForMirrorLine looks for, and gives the entity colMirror, which
    ''' equals colBlack2.
    ''' </summary>
    Friend Sub MirrorLineXData(ByVal EHandle As Long)

        gActiveCAD.SetXData(EHandle, 5, XDataMirrorLine)
        gActiveCAD.SetColor(EHandle, colMirror)

    End Sub

    Friend Sub DoNotCopyXData(ByVal EHandle As Long)

        gActiveCAD.SetXData(EHandle, 5, XDataDoNotCopy)

    End Sub

    ''' <summary>
    ''' Writes the tag and the count together, in the slot 5 and slot 4 pair that CheckForNumCopies
    ''' reads back.
    ''' </summary>
    Friend Sub SetNumCopiesXData(ByVal EHandle As Long, ByVal iNumCopies As Integer)

        gActiveCAD.SetXData(EHandle, 5, XDataNumCopies)
        gActiveCAD.SetXData(EHandle, 4, iNumCopies)

    End Sub

    ''' <summary>
    ''' Writes to slot 4 rather than the tag slot 5, so it does not affect the CheckFor functions.
    ''' </summary>
    Friend Sub SetMFDXData(ByVal EHandle As Long)

        gActiveCAD.SetXData(EHandle, 4, XDataMFD)

    End Sub

    Friend Sub SetPieceNameXData(ByVal EHandle As Long)

        gActiveCAD.SetXData(EHandle, 5, XDataPieceText)

    End Sub

    ''' <summary>
    ''' Recolors entities pass by pass. Each pass filters by one source color (third filter
    ''' argument), selects all, and sets a new color on every selected entity. Most source colors
    ''' become colSewLines (green), colBlack2 becomes purple and crimson becomes colMarking.
    ''' </summary>
    Private Sub ChangeSewLineColors(ByVal gCAD As CADEngine.NET.CADControl)

        Dim bRet As Boolean
        Dim EHandle As Long = -1
        Dim bNext As Boolean


        Try

            'NOTE: I used purple instead of crimson (also a blue red) 
            'because crimson is used for topstitching. I did not 
            'modify custom line types (blocks) containing purple 
            'because I was not sure I could get all of them.

            'Modified to make the what used to be red a GREENish
            '(for notches, darts, grainline and other objects in red)

            '********************DARK BLUE RED COLORS*********************
            'DARK BLUE RED (used to be BLACK- HARDEST TO DEAL WITH)
            bRet = gCAD.DeSelectAll
            ' None of the target colors (green, purple, colBlack1) is used as a filter color, so
            ' the passes do not feed into one another and their order does not matter. Adding a
            ' pass that filters on a target color would change that.
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkBlue, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK BLUE GREEN (used to be DARK GREEN)
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkGreen, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            bRet = gCAD.DeSelectAll
            ' colBlack2 is also colMirror and colGrainline, so mirror lines and grainlines drawn
            ' in it turn purple.
            bRet = gCAD.SetSelectionFilter(-1, -1, colBlack2, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, Color.Purple)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            bRet = gCAD.DeSelectAll
            ' colBlack3 is also colHemline, so hemlines drawn in it join the sew lines in green.
            bRet = gCAD.SetSelectionFilter(-1, -1, colBlack3, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            '*********************BRICK RED COLORS**********************
            'BRICK RED RED
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkRed, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK VIOLET GREEN
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkOrchid, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'BRICK RED BLUE
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkGoldenrod, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            '********************TRUE BLUE RED COLORS*********************
            'TRUE BLUE RED RED
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.CornflowerBlue, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK SALMON
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkSalmon, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            '*********************OTHER MISSED RED COLORS**********************
            'DARK ORANGE
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkOrange, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK KHAKI
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkKhaki, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'LIGHT BLUE
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.LightBlue, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK SLATE GRAY
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkSlateGray, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK SLATE BLUE
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkSlateBlue, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK SEA GREEN
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkSeaGreen, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK VIOLET
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkViolet, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'DARK CYAN
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.DarkCyan, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'GRAY
            bRet = gCAD.DeSelectAll
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.Gray, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colSewLines)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            'CRIMSON - used to be BLUE for topstitching
            bRet = gCAD.DeSelectAll
            ' Crimson, which is also colPleats, is turned into colMarking (colBlack1), the one
            ' near-black shade no pass filters on.
            bRet = gCAD.SetSelectionFilter(-1, -1, Color.Crimson, -1, -1)
            gCAD.SetSelectionFilterActive(True)
            bRet = gCAD.SelectAll()
            If bRet = True Then
                bNext = gCAD.FirstSelected(EHandle)
                Do While bNext = True
                    gCAD.SetColor(EHandle, colMarking)
                    bNext = gCAD.NextSelected(EHandle)
                Loop
            End If
            gCAD.ClearSelectionFilter()
            gCAD.SetSelectionFilterActive(False)
            bRet = gCAD.DeSelectAll

            gCAD.ZoomAllTool()

        Catch ex As Exception

            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Turns each populated layer from 100 to 300 into one symbol named by a running number, built
    ''' from all entities on that layer. Symbols from layers 195 to 199 are flagged not to explode.
    ''' </summary>
    Friend Sub CreateBlocks(ByVal gCAD As CADEngine.NET.CADControl)

        ' Static keeps the counter across calls, so symbol names stay unique for the life of the
        ' process rather than restarting each conversion.
        Static lSymbolNum As Integer

        Dim bRet As Boolean
        Dim iLayer As Integer
        Dim sSymbol As String

        Try

            If lSymbolNum = 0 Then
                lSymbolNum = 1
            End If

            'loop through each layer and create a block for that layer
            For iLayer = 100 To 300

                bRet = gCAD.DeSelectAll

                bRet = gCAD.GetLayerHasData(iLayer)

                If bRet = True Then

                    gCAD.SetLayer(-1, iLayer)
                    bRet = gCAD.SetSelectionFilter(-1, iLayer, -1, -1, -1)
                    gCAD.SetSelectionFilterActive(True)
                    bRet = gCAD.SelectAll()

                    ' Example: on the first call with layers 100 and 201 populated, the symbols
                    ' are named "1" and "2"; the next call starts at "3".
                    sSymbol = CStr(lSymbolNum)
                    lSymbolNum = lSymbolNum + 1

                    bRet = gCAD.SymbolCreateAutoRefPoint(sSymbol)

                    ' The flag is set on every definition, True only for layers 195 to 199; after
                    ' EraseSlopers those layers are normally empty, so this branch applies only
                    ' when data remains there.
                    Select Case iLayer
                        Case 195 To 199
                            gCAD.SetDoNotExplodeDef(sSymbol, True)
                        Case Else
                            gCAD.SetDoNotExplodeDef(sSymbol, False)
                    End Select

                    gCAD.ClearSelectionFilter()
                    gCAD.SetSelectionFilterActive(False)
                    bRet = gCAD.DeSelectAll()

                End If

            Next

            gCAD.ZoomAllTool()

        Catch ex As Exception

            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)

        End Try

    End Sub

End Module
