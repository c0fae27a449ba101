''' <summary>
''' Reads and writes integer markers in numbered XData slots of CAD entities. Most roles (mirror
''' line, bias line, do-not-copy, flip-only, copy count) share slot 5, with slot 4 holding the copy
''' count, slot 2 the body side, slot 1 the pattern-name marker and slot 0 the file marker. The
''' CheckFor functions share one pattern: turn preview off, filter the selection to one layer, walk
''' the selected entities until the first one whose slot 5 holds the wanted marker, then clear the
''' filter and selection and turn preview back on. CheckForMirrorLine and CheckForBiasGrainLine also
''' copy the found line's two end points into the shared globals gdpP0 and gdpP1, so whichever runs
''' last decides what those hold. CheckForGrainLine walks a symbol's definition section instead of a
''' selection, and IsFileWDFFile scans every entity of any given control.
''' </summary>
Module modConvertXData
    Friend gbWDFInstalled As Boolean
    ''' <summary>
    ''' Marker values that the code compares with GetXData results. They are all distinct, so one
    ''' equality test tells the roles apart. XDataWDF is the only one read from slot 0.
    ''' </summary>
    Friend Const XDataWDF As Integer = 201
    Friend Const XDataMirrorLine As Integer = 202
    Friend Const XDataGrainline As Integer = 203
    Friend Const XDataDoNotCopy As Integer = 204
    Friend Const XDataNumCopies As Integer = 205
    Friend Const XDataPatternName As Integer = 206
    ''' <summary>
    ''' The four side values form one set, but SetBodySideXData stores whatever integer it is given
    ''' in slot 2 and does not check it against them.
    ''' </summary>
    Friend Const XDataSideLeft As Integer = 207
    Friend Const XDataSideRight As Integer = 208
    Friend Const XDataSideBoth As Integer = 209
    Friend Const XDataSideNA As Integer = 210
    Friend Const XDataBiasLine As Integer = 211
    Friend Const XDataFlipOnly As Integer = 212

    ' ****************************************************************
    ' * Procedure: Check for Mirror Line check of grainline on layer
    ' ****************************************************************
    Friend Function CheckForMirrorLine(lLayerNum As Long) As Boolean
        'lLayerNum is current grain line number on BP

        Dim bStatus As Boolean
        Dim iEHandle As Long
        Dim iNumSelected As Long
        Dim lXDataID As Long

        ' A handle of -1 means nothing has been found yet; FirstSelected fills in a real handle
        ' before GetXData reads it.
        iEHandle = -1
        CheckForMirrorLine = False

        ' Preview stays off while the selection is built and walked. The cleanup at the end turns
        ' it back on whether or not a match was found.
        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)

        ' With the filter active, SelectAll below picks only entities that match lLayerNum, so the
        ' loop sees one layer's entities. If SelectAll fails, the result stays False.
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        'select all entities according to selection filter
        bStatus = gActiveCAD.SelectAll
        If (bStatus) Then
            iNumSelected = gActiveCAD.GetSelectionCount
            bStatus = gActiveCAD.FirstSelected(iEHandle)
            While (bStatus)
                ' Only the first entity whose slot 5 equals XDataMirrorLine counts. Later matches
                ' on the same layer are ignored because of Exit While.
                lXDataID = gActiveCAD.GetXData(iEHandle, 5)
                If (lXDataID = XDataMirrorLine) Then
                    CheckForMirrorLine = True
                    ' Points 0 and 1 are written to the globals only on a match. With no match,
                    ' gdpP0 and gdpP1 keep whatever an earlier call left in them.
                    GetPointBP(iEHandle, 0, gdpP0)
                    GetPointBP(iEHandle, 1, gdpP1)
                    Exit While
                End If
                bStatus = gActiveCAD.NextSelected(iEHandle)
            End While
        End If

        ' The filter is cleared and turned off before DeSelectAll, so later selections are not
        ' limited to this layer, and the redraw runs before preview is turned back on.
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    '************************************************************************
    '* Procedure: CheckForFlipOnly
    '************************************************************************
    Friend Function CheckForFlipOnly(lLayerNum As Long) As Boolean
        'lLayerNum is current grain line number on BP

        Dim bStatus As Boolean
        Dim lEHandle As Long
        Dim lXDataID As Long

        lEHandle = -1
        CheckForFlipOnly = False

        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)

        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        'select all entities according to selection filter
        bStatus = gActiveCAD.SelectAll
        If (bStatus) Then
            bStatus = gActiveCAD.FirstSelected(lEHandle)
            While (bStatus)
                ' Works like CheckForMirrorLine but only reports the marker. It leaves gdpP0 and
                ' gdpP1 untouched.
                lXDataID = gActiveCAD.GetXData(lEHandle, 5)
                If (lXDataID = XDataFlipOnly) Then
                    CheckForFlipOnly = True
                    Exit While
                End If
                bStatus = gActiveCAD.NextSelected(lEHandle)
            End While
        End If

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function


    '************************************************************************
    '* Procedure: CheckForBiasGrainLine
    '************************************************************************
    Friend Function CheckForBiasGrainLine(lLayerNum As Long) As Boolean
        'lLayerNum is current grain line number on BP

        Dim bStatus As Boolean
        Dim iEHandle As Long
        Dim iNumSelected As Long
        Dim lXDataID As Long

        iEHandle = -1
        CheckForBiasGrainLine = False

        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)

        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        'select all entities according to selection filter
        bStatus = gActiveCAD.SelectAll
        If (bStatus) Then
            iNumSelected = gActiveCAD.GetSelectionCount
            bStatus = gActiveCAD.FirstSelected(iEHandle)
            While (bStatus)
                lXDataID = gActiveCAD.GetXData(iEHandle, 5)
                If (lXDataID = XDataBiasLine) Then
                    CheckForBiasGrainLine = True
                    ' Writes the same globals as CheckForMirrorLine, so a caller that needs the
                    ' mirror line's points must read them before calling this.
                    GetPointBP(iEHandle, 0, gdpP0)
                    GetPointBP(iEHandle, 1, gdpP1)
                    Exit While
                End If
                bStatus = gActiveCAD.NextSelected(iEHandle)
            End While
        End If

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    Friend Function CheckForDoNotCopy(lLayerNum As Long) As Boolean
        'lLayerNum is current grain line number on BP

        Dim bStatus As Boolean
        Dim iEHandle As Long
        Dim iNumSelected As Long
        Dim lXDataID As Long

        iEHandle = -1
        CheckForDoNotCopy = False

        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)

        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        'select all entities according to selection filter
        bStatus = gActiveCAD.SelectAll
        If (bStatus) Then
            iNumSelected = gActiveCAD.GetSelectionCount
            bStatus = gActiveCAD.FirstSelected(iEHandle)
            While (bStatus)
                lXDataID = gActiveCAD.GetXData(iEHandle, 5)
                ' Only the marker's presence matters. SetDoNotCopyXData writes this value to slot
                ' 5 with no second slot.
                If (lXDataID = XDataDoNotCopy) Then
                    CheckForDoNotCopy = True
                    Exit While
                End If
                bStatus = gActiveCAD.NextSelected(iEHandle)
            End While
        End If

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    Friend Function CheckForNumCopies(lLayerNum As Long, ByRef iNumCopies As Long) As Boolean
        'lLayerNum is current grain line number on BP

        Dim bStatus As Boolean
        Dim iEHandle As Long
        Dim iNumSelected As Long
        Dim lXDataID As Long

        iEHandle = -1
        CheckForNumCopies = False

        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)

        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        'select all entities according to selection filter
        bStatus = gActiveCAD.SelectAll
        If (bStatus) Then
            iNumSelected = gActiveCAD.GetSelectionCount
            bStatus = gActiveCAD.FirstSelected(iEHandle)
            While (bStatus)
                lXDataID = gActiveCAD.GetXData(iEHandle, 5)
                If (lXDataID = XDataNumCopies) Then
                    CheckForNumCopies = True
                    ' The count is read from slot 4 only after slot 5 shows XDataNumCopies,
                    ' matching SetNumCopiesXData. With no match, iNumCopies keeps the caller's
                    ' value.
                    iNumCopies = gActiveCAD.GetXData(iEHandle, 4)
                    Exit While
                End If
                bStatus = gActiveCAD.NextSelected(iEHandle)
            End While
        End If

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Function

    Friend Function CheckForGrainLine(SymHandle As Integer) As Boolean

        Dim bStatus As Boolean
        Dim sName As String
        Dim iEHandle As Long
        Dim iLayerNum As Long
        Dim iXData As Long
        Dim dpTopPoint As Point2d
        Dim dpBot As Point2d
        Dim bVerticalSym As Boolean

        iEHandle = -1

        ' SetDefSection makes First and Next walk the entities inside the named symbol's
        ' definition rather than the drawing's selection.
        sName = gActiveCAD.GetSymbolName(SymHandle)
        gActiveCAD.SetDefSection(sName)
        bStatus = gActiveCAD.First(iEHandle)
        While (bStatus)
            iLayerNum = gActiveCAD.GetLayer(iEHandle)
            iXData = gActiveCAD.GetXData(iEHandle, 5)
            gActiveCAD.GetXData(iEHandle, 0)

            If (iXData = XDataGrainline) Then
                GetPointBP(iEHandle, 0, dpTopPoint)
                GetPointBP(iEHandle, 1, dpBot)
                ' The line counts as vertical only when both end points have exactly the same X.
                ' For example, (10,0) and (10,5) give True, but (10,0) and (10.001,5) give False.
                ' A symbol with no grainline entity also returns False.
                If (dpTopPoint.X = dpBot.X) Then bVerticalSym = True
                Exit While
            End If
            bStatus = gActiveCAD.Next(iEHandle)
        End While

        ' Switches back from the definition section chosen above before returning, so later First
        ' and Next calls do not keep walking the symbol.
        gActiveCAD.SetEntitySection()

        CheckForGrainLine = bVerticalSym

    End Function
    Friend Sub SetMirrorLineXData(lEHandle As Long)
        Dim bStatus As Boolean
        ' Writing a role to slot 5 replaces any role already stored there, so an entity carries at
        ' most one of these slot-5 markers.
        bStatus = gActiveCAD.SetXData(lEHandle, 5, XDataMirrorLine)
        If (bStatus) Then
            ' The colour is changed only when SetXData reports success, so a failed write leaves
            ' the entity's look unchanged.
            gActiveCAD.SetColor(lEHandle, colMirror)
        End If
    End Sub
    Friend Sub SetBiasLineXData(lEHandle As Long)
        Dim bStatus As Boolean
        bStatus = gActiveCAD.SetXData(lEHandle, 5, XDataBiasLine)
        If (bStatus) Then
            gActiveCAD.SetColor(lEHandle, colGrainline)
        End If
    End Sub
    Friend Sub SetDoNotCopyXData(lEHandle As Long)
        gActiveCAD.SetXData(lEHandle, 5, XDataDoNotCopy)
    End Sub
    Friend Sub SetFlipOnlyXData(lEHandle As Long)
        gActiveCAD.SetXData(lEHandle, 5, XDataFlipOnly)
    End Sub
    Friend Sub SetNumCopiesXData(lEHandle As Long, iNumCopies As Integer)
        ' Both slots must be written: CheckForNumCopies looks for this slot-5 marker first and
        ' only then reads the count from slot 4.
        gActiveCAD.SetXData(lEHandle, 5, XDataNumCopies)
        gActiveCAD.SetXData(lEHandle, 4, iNumCopies)
    End Sub
    Friend Sub SetPatternNameXData(lEHandle As Long)
        ' Uses slot 1, which none of the CheckFor functions here read.
        gActiveCAD.SetXData(lEHandle, 1, XDataPatternName)
    End Sub
    Friend Sub SetBodySideXData(lEHandle As Long, iBodySide As Integer)
        gActiveCAD.SetXData(lEHandle, 2, iBodySide)
    End Sub
    Friend Sub GetBodySideXData(lEHandle As Long, ByRef iBodySide As Long)
        ' Returns slot 2 as stored by SetBodySideXData, widened into the caller's Long.
        iBodySide = gActiveCAD.GetXData(lEHandle, 2)
    End Sub
    ''' <summary>
    ''' Takes the control as an argument instead of using gActiveCAD, so any loaded drawing can be
    ''' tested.
    ''' </summary>
    Friend Function IsFileWDFFile(gCAD As CADEngine.NET.CADControl) As Boolean

        Dim bStatus As Boolean
        Dim lEHandle As Long
        Dim lXData As Long

        lEHandle = -1
        IsFileWDFFile = False

        gCAD.SetPreviewMode(False)
        gCAD.DeSelectAll()

        ' No selection filter is set here, so every entity is checked. The return of SelectAll is
        ' not used; FirstSelected failing on an empty selection simply leaves the result False.
        gCAD.SelectAll()
        bStatus = gCAD.FirstSelected(lEHandle)
        While (bStatus)
            ' The first entity whose slot 0 equals XDataWDF is enough to mark the file, and the
            ' loop stops there.
            lXData = gCAD.GetXData(lEHandle, 0)
            If (lXData = XDataWDF) Then
                IsFileWDFFile = True
                Exit While
            End If
            bStatus = gCAD.NextSelected(lEHandle)
        End While

        gCAD.DeSelectAll()
        gCAD.RedrawTool()
        gCAD.SetPreviewMode(True)

    End Function

End Module
