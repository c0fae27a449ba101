' Places construction points on the active drawing and splits its entities, driven by the current
' user tool. Entities are reached through handles: glEHandle0, the first selected entity, or the
' chain held in gTempEHandles, with gdpP0 and gdpP1 as the picked points. Each routine ends by
' clearing the command label and moving glCurrUserTool into glPrevUserTool before resetting it to
' zero, so a tool acts once. LocatePointOnMultipleObjects has no Try of its own, so its errors
' reach the caller, which is LocatePointTool's handler when called from there.
Option Explicit On

Friend Module modLocateTools
    ''' <summary>
    ''' dDistance means different things by mode: a distance along the entity for a single point,
    ''' and the number of points for multiplePoint.
    ''' </summary>
    Friend Sub LocatePointTool(ByVal dDistance As Double, ByVal iLocatePointType As Integer)
        Dim dpReturn As Point2d
        Dim iCount As Integer
        Dim iNumPoints As Integer

        Try
            gdpP0.X = gdpP0.X : gdpP0.Y = gdpP0.Y

            Select Case iLocatePointType
                Case enumLocatePointType.singlePoint
                    ' The size of the sorted selection decides whether the distance is measured
                    ' along glEHandle0 alone or along the chain in gTempEHandles.
                    iCount = GetSortedEntityCounter()
                    'locate a single point
                    If iCount = cOne Then
                        LocatePt(glEHandle0, gdpP0, dDistance, dpReturn)
                    ElseIf iCount > cOne Then
                        'locate a point on multiple objects
                        LocatePointOnMultipleObjects(iCount, dDistance, dpReturn)
                    End If
                    AddPointBP(dpReturn)
                    gActiveCAD.DeSelectAll()
                Case enumLocatePointType.multiplePoint
                    ' CInt rounds to the nearest integer with ties to even, so 2.5 gives 2 points.
                    iNumPoints = CInt(dDistance)
                    LocateMultiplePoints(iNumPoints)
                Case enumLocatePointType.pointOnCurve

            End Select

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

            ' The previous tool is kept only when a tool was actually active, so a reset with no
            ' active tool does not overwrite it with zero.
            If glCurrUserTool <> cZero Then glPrevUserTool = glCurrUserTool
            glCurrUserTool = cZero
            frmPatterns.lblCmd.Text = sEmpty
        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Divides glEHandle0 into iNumPoints + 1 equal parts and adds a point at each interior
    ''' division; for example, 3 points on a line of length 8 land at 2, 4 and 6. Lines are stepped
    ''' by a fixed vector from the start point. Arcs are stepped by a fraction of the sweep,
    ''' starting from the point at the start angle.
    ''' </summary>
    Friend Sub LocateMultiplePoints(ByVal iNumPoints As Integer)
        Dim dpStart As Point2d
        Dim dpEnd As Point2d
        Dim dLength As Double
        Dim dDistance As Double
        Dim iLoop As Integer
        Dim dpReturn As Point2d
        Dim dpCenter As Point2d
        Dim dRadius As Double
        Dim dSA As Double
        Dim dEA As Double
        Dim lHandle As Long
        Dim lKind As Long
        Dim dSweepAngle As Double
        Dim dIncAng As Double
        Dim dpPt1 As Point2d
        Dim dpPt2 As Point2d
        Dim dpNT As Point2d
        Dim dToolDist As Double
        Dim dpArcMid As Point2d

        Try
            ' Turns the point count into an interval count, so the requested points fall strictly
            ' between the two ends.
            iNumPoints += 1

            lKind = gActiveCAD.GetKind(glEHandle0)
            If lKind = enumCADObjectType.Line Then

                GetPointBP(glEHandle0, 0, dpStart)
                GetPointBP(glEHandle0, 1, dpEnd)
                dLength = LINELENGTH(dpStart, dpEnd)
                dDistance = dLength / iNumPoints
                dpReturn = dpStart

                For iLoop = 1 To iNumPoints - 1
                    ' dDistance / dLength times the full delta is one interval along the line, and
                    ' it is added to the previous point on each pass.
                    dpReturn.X = dpReturn.X + (dDistance / dLength * (dpEnd.X - dpStart.X))
                    dpReturn.Y = dpReturn.Y + (dDistance / dLength * (dpEnd.Y - dpStart.Y))
                    AddPointBP(dpReturn) : lHandle = gActiveCAD.GetLastHandle()
                Next

            ElseIf lKind = enumCADObjectType.Arc Then
                GetArcDataBP(dpCenter, dRadius, dSA, dSweepAngle)
                dIncAng = dSweepAngle / iNumPoints
                dToolDist = dIncAng / 2
                'Marks the points on the curve
                For iLoop = 1 To iNumPoints
                    ' The first seed is the point on the circle at the start angle; Math.Cos and
                    ' Math.Sin take radians, so dSA must be in radians.
                    If iLoop = 1 Then
                        dpPt2.X = dpCenter.X + (dRadius * Math.Cos(dSA))
                        dpPt2.Y = dpCenter.Y + (dRadius * Math.Sin(dSA))
                    End If
                    LinePt(dpCenter, dpPt2, dRadius, dIncAng, dpNT)
                    LinePt(dpCenter, dpPt2, dRadius, dToolDist, dpArcMid)
                    AddPointBP(dpNT)
                    ' Each result seeds the next pass, so points are chained one after another
                    ' instead of being measured from the start.
                    dpPt2 = dpNT
                Next
                ' The arc loop adds one point more than requested, and the last one added is
                ' marked erased and redrawn so it does not show.
                lHandle = gActiveCAD.GetLastHandle()
                gActiveCAD.SetCurrentEntity(lHandle)
                gActiveCAD.SetErased(lHandle, True)
                gActiveCAD.Draw(lHandle)
            End If

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

            glPrevUserTool = glCurrUserTool
            glCurrUserTool = cZero
            frmPatterns.lblCmd.Text = sEmpty
        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the first selected line or arc with iNumPoints pieces of equal length. The original
    ''' is marked erased, division points are found with LocatePt at multiples of length /
    ''' iNumPoints, and consecutive points are joined by new lines or arcs. For a line of length 9
    ''' split in 3, LocatePt is called at 3 and 6, and the new lines run 0-3, 3-6 and 6-9.
    ''' </summary>
    Friend Sub SegmentObjects(ByVal iNumPoints As Integer)
        Dim dpStart As Point2d
        Dim dpEnd As Point2d
        Dim dpMid As Point2d
        Dim dLength As Double
        Dim dDistance As Double
        Dim lHandle As Long
        Dim iLoop As Integer
        Dim lKind As Long
        Dim dAccruedLength As Double
        Dim dpPt() As Point2d
        Dim dpMidPtsArc() As Point2d

        Try
            ' Index iNumPoints holds the end point, so the arrays need at least iNumPoints + 1
            ' slots.
            ReDim dpPt(iNumPoints + cOne)
            ReDim dpMidPtsArc(iNumPoints + cOne)

            gActiveCAD.FirstSelected(lHandle)
            lKind = gActiveCAD.GetKind(lHandle)
            If lKind = enumCADObjectType.Line Then

                GetPointBP(lHandle, 0, dpStart)
                GetPointBP(lHandle, 1, dpEnd)

                gActiveCAD.SetErased(lHandle, True)
                dLength = LINELENGTH(dpStart, dpEnd)
                dDistance = dLength / iNumPoints

                'store the first and last pts
                dpPt(0).X = dpStart.X : dpPt(0).Y = dpStart.Y
                dpPt(iNumPoints).X = dpEnd.X : dpPt(iNumPoints).Y = dpEnd.Y
                dAccruedLength = dDistance

                For iLoop = 1 To iNumPoints - 1
                    LocatePt(lHandle, dpStart, dAccruedLength, dpPt(iLoop))
                    dAccruedLength += dDistance
                Next

                For iLoop = 0 To iNumPoints - 1
                    gActiveCAD.AddLine(dpPt(iLoop).X, dpPt(iLoop).Y, dpPt(iLoop + 1).X, dpPt(iLoop + 1).Y)
                Next
            ElseIf lKind = enumCADObjectType.Arc Then
                GetPointBP(lHandle, 0, dpStart)
                GetPointBP(lHandle, 1, dpEnd)
                ' Index 2 is taken as the far end of the arc here, the same index
                ' LocatePointOnMultipleObjects treats as an arc endpoint; index 1 is passed to
                ' LENGTHOFARC as its second point.
                GetPointBP(lHandle, 2, dpMid)

                gActiveCAD.SetErased(lHandle, True)
                dLength = LENGTHOFARC(dpStart, dpEnd, dpMid)
                dDistance = dLength / iNumPoints

                'store the first and last pts
                dpPt(0).X = dpStart.X : dpPt(0).Y = dpStart.Y
                dpPt(iNumPoints).X = dpMid.X : dpPt(iNumPoints).Y = dpMid.Y
                ' Each new arc needs a third point. These are located 0.125 back from each
                ' division point, so length 6 in 3 pieces gives through-points at 1.875 and 3.875;
                ' the last one is taken 0.125 from the end point.
                LocatePt(lHandle, dpMid, 0.125, dpMidPtsArc(iNumPoints))
                dAccruedLength = dDistance

                For iLoop = 1 To iNumPoints - 1
                    LocatePt(lHandle, dpStart, dAccruedLength, dpPt(iLoop))
                    LocatePt(lHandle, dpStart, dAccruedLength - 0.125, dpMidPtsArc(iLoop))
                    dAccruedLength += dDistance
                Next

                For iLoop = 0 To iNumPoints - 1
                    ' Arc i runs from division i to division i + 1 through dpMidPtsArc(i + 1), so
                    ' slot 0 of that array is never read.
                    gActiveCAD.AddArc(dpPt(iLoop).X, dpPt(iLoop).Y, dpMidPtsArc(iLoop + 1).X, dpMidPtsArc(iLoop + 1).Y, dpPt(iLoop + 1).X, dpPt(iLoop + 1).Y)
                Next
            End If

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

            glPrevUserTool = glCurrUserTool
            glCurrUserTool = cZero
            frmPatterns.lblCmd.Text = sEmpty
        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the chain in gTempEHandles to find the point dDistance along it from the picked point
    ''' gdpP0. The pick sets the direction: matching an end of the first entity walks forward, and
    ''' matching an end of the last walks backward. Each entity shorter than the remaining distance
    ''' is consumed, its far end becomes the new start dpT0, and its length is subtracted. The last
    ''' entity in walk order absorbs whatever remains. With lengths 3, 4 and 5 and a distance of 8
    ''' walking forward, 5 remains after the first entity, 1 after the second, and the point lies 1
    ''' along the third.
    ''' </summary>
    Friend Sub LocatePointOnMultipleObjects(ByVal iCount As Integer, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        Dim dpT0 As Point2d
        Dim dpTemp1 As Point2d
        Dim dpTemp2 As Point2d
        Dim dpTempEnd As Point2d
        Dim lKind As Long
        Dim iLoop As Integer
        Dim dLength As Double
        Dim dAcc As Double
        Dim iCase As Short
        Dim dDistToEnd As Double

        dAcc = dDistance
        dpT0.X = gdpP0.X : dpT0.Y = gdpP0.Y

        'get the first selected point
        lKind = gActiveCAD.GetKind(gTempEHandles(0))
        If lKind = enumCADObjectType.Line Then
            GetPointBP(gTempEHandles(0), 0, dpTemp1)
            GetPointBP(gTempEHandles(0), 1, dpTemp2)
        ElseIf lKind = enumCADObjectType.Arc Then
            GetPointBP(gTempEHandles(0), 0, dpTemp1)
            GetPointBP(gTempEHandles(0), 1, dpTempEnd)
            GetPointBP(gTempEHandles(0), 2, dpTemp2)
        End If

        ' Coordinates are compared rounded to three decimals, which tolerates tiny floating-point
        ' differences between the pick and the entity ends.
        If Math.Round(dpTemp1.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpTemp1.Y, 3) = Math.Round(gdpP0.Y, 3) Then
            iCase = 1
        ElseIf Math.Round(dpTemp2.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpTemp2.Y, 3) = Math.Round(gdpP0.Y, 3) Then
            iCase = 1
        Else
            lKind = gActiveCAD.GetKind(gTempEHandles(iCount - 1))
            If lKind = enumCADObjectType.Line Then
                GetPointBP(gTempEHandles(iCount - 1), 0, dpTemp1)
                GetPointBP(gTempEHandles(iCount - 1), 1, dpTemp2)
            ElseIf lKind = enumCADObjectType.Arc Then
                GetPointBP(gTempEHandles(iCount - 1), 0, dpTemp1)
                GetPointBP(gTempEHandles(iCount - 1), 1, dpTempEnd)
                GetPointBP(gTempEHandles(iCount - 1), 2, dpTemp2)
            End If

            If Math.Round(dpTemp1.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpTemp1.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iCase = 2
            ElseIf Math.Round(dpTemp2.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpTemp2.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iCase = 2
            End If
        End If

        'if the point selected is the end of the first entity selected, then we search the points going negative from the
        'end of the point selection set...if the point selected is the end of the last entity in the points selection
        'set then we search positive from the beginning point.

        Select Case iCase
            Case 1
                For iLoop = 0 To iCount - 1

                    lKind = gActiveCAD.GetKind(gTempEHandles(iLoop))
                    If lKind = enumCADObjectType.Line Then
                        GetPointBP(gTempEHandles(iLoop), 0, dpTemp1)
                        GetPointBP(gTempEHandles(iLoop), 1, dpTemp2)
                        dLength = LINELENGTH(dpTemp1, dpTemp2)
                    ElseIf lKind = enumCADObjectType.Arc Then
                        GetPointBP(gTempEHandles(iLoop), 0, dpTemp1)
                        GetPointBP(gTempEHandles(iLoop), 2, dpTemp2)
                        GetPointBP(gTempEHandles(iLoop), 1, dpTempEnd)
                        dLength = LENGTHOFARC(dpTemp1, dpTempEnd, dpTemp2)
                    End If

                    dDistToEnd = dLength
                    If dAcc > dDistToEnd And iLoop < iCount - 1 Then
                        ' Whichever end equals the current start is the near end, so dpT0 moves to
                        ' the other end and follows the chain whichever way each entity was drawn.
                        If Math.Round((dpTemp1.X), 3) = Math.Round(dpT0.X, 3) And Math.Round(dpTemp1.Y, 3) = Math.Round(dpT0.Y, 3) Then
                            dpT0.X = dpTemp2.X
                            dpT0.Y = dpTemp2.Y
                        Else
                            dpT0.X = dpTemp1.X
                            dpT0.Y = dpTemp1.Y
                        End If
                        dAcc -= dLength
                    Else
                        Exit For
                    End If
                Next

            Case 2
                For iLoop = iCount - 1 To 0 Step -1

                    lKind = gActiveCAD.GetKind(gTempEHandles(iLoop))
                    If lKind = enumCADObjectType.Line Then
                        ' Points are read in reverse order so that dpTemp1 is the end facing the
                        ' tail of the chain when walking backward.
                        GetPointBP(gTempEHandles(iLoop), 1, dpTemp1)
                        GetPointBP(gTempEHandles(iLoop), 0, dpTemp2)
                        dLength = LINELENGTH(dpTemp1, dpTemp2)
                    ElseIf lKind = enumCADObjectType.Arc Then
                        GetPointBP(gTempEHandles(iLoop), 2, dpTemp1)
                        GetPointBP(gTempEHandles(iLoop), 0, dpTemp2)
                        GetPointBP(gTempEHandles(iLoop), 1, dpTempEnd)
                        dLength = LENGTHOFARC(dpTemp1, dpTempEnd, dpTemp2)
                    End If

                    dDistToEnd = dLength
                    If dAcc > dDistToEnd And iLoop > 0 Then
                        If Math.Round((dpTemp1.X), 3) = Math.Round(dpT0.X, 3) And Math.Round(dpTemp1.Y, 3) = Math.Round(dpT0.Y, 3) Then
                            dpT0.X = dpTemp2.X
                            dpT0.Y = dpTemp2.Y
                        Else
                            dpT0.X = dpTemp1.X
                            dpT0.Y = dpTemp1.Y
                        End If
                        dAcc -= dLength
                    Else
                        Exit For
                    End If
                Next
        End Select

        ' iLoop is the entity where the walk stopped. When neither end entity matched, iCase is 0
        ' and no loop ran, so iLoop is 0 and the point is located on the first entity from gdpP0.
        LocatePt(gTempEHandles(iLoop), dpT0, dAcc, dpReturn)
        ' Only while tool 2150 is active are the found entity, start point and remaining distance
        ' saved into globals for later steps.
        If glCurrUserTool = 2150 Then
            'during a tool mode, then we save the handle and point found
            gdpP1.X = dpT0.X : gdpP1.Y = dpT0.Y
            glEHandle0 = gTempEHandles(iLoop)
            gdNTDist = dAcc
        End If

        glPrevUserTool = glCurrUserTool
        glCurrUserTool = cZero
        frmPatterns.lblCmd.Text = sEmpty
    End Sub

    ''' <summary>
    ''' Adds a point halfway along the first selected entity by measuring half of its EntityLength
    ''' from the point at index 0.
    ''' </summary>
    Friend Sub LocateMidPoint()
        Dim dLength As Double
        Dim lHandle As Long
        Dim dpStart As Point2d
        Dim dpReturn As Point2d

        Try
            gActiveCAD.FirstSelected(lHandle)
            GetPointBP(lHandle, 0, dpStart)

            gActiveCAD.EntityLength(lHandle, dLength)
            LocatePt(lHandle, dpStart, dLength / 2, dpReturn)
            AddPointBP(dpReturn)

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

            glPrevUserTool = glCurrUserTool
            glCurrUserTool = cZero
            frmPatterns.lblCmd.Text = sEmpty
        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the midpoint of gdpP0 and gdpP1 on the GradeRule layer in the internal-line colour. It
    ''' then restores the layer and colour held in udtObj, so later entities are drawn as before.
    ''' </summary>
    Friend Sub SnapMidTwoPts()
        Dim dpMP As Point2d

        gActiveCAD.SetLayer(-1, enumLayerName.GradeRule)
        gActiveCAD.SetColor(-1, colInternalLine)

        LocateMid(gdpP0, gdpP1, dpMP)
        AddPointBP(dpMP)

        gActiveCAD.SetLayer(-1, udtObj.Layer)
        gActiveCAD.SetColor(-1, udtObj.Color)

        gActiveCAD.RedrawTool()

        glPrevUserTool = glCurrUserTool
        glCurrUserTool = cZero
        frmPatterns.lblCmd.Text = sEmpty
    End Sub
End Module
