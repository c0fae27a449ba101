Imports CADEngine.NET

''' <summary>
''' Thin wrappers that unpack Point2d values into the separate X and Y arguments the CAD engine
''' takes. Only LocatePtArc and FindArcInt catch errors. Every other wrapper lets exceptions from
''' gActiveCAD reach its caller.
''' </summary>
Module modFunctionCalls

    '*******************************************************************************************************
    'Subroutine:    LocatePtArc
    '
    'Description:   Finds a point along the Arc given starting point & center point of circle, distance to locate the point from startpt.
    '
    'Parameters:    ByVal dpP0 As Point2d - Arc starting point
    '               ByVal dpP1 As Point2d - Arc end point
    '               ByVal dpP2 As Point2d - Arc center point
    '               ByVal Distance As Double
    '               ByRef ReturnPt As Point2d - new Point
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   4/24/09     Fix for window lock down.
    '   9/11/14     Code review
    '*******************************************************************************************************
    Friend Sub LocatePtArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal Distance As Double, ByRef ReturnPt As Point2d)

        ' LocatePointAlongAnArc is called on the CADControl type, not on gActiveCAD, so this
        ' routine does not need an active control.
        Try
            'Changed "LocatePointAlongAnArc" - Patch: R67G - 5/26/05
            CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y, Distance, _
                                            ReturnPt.X, ReturnPt.Y)
        Catch ex As Exception
            ' An error is shown to the user and not rethrown. The caller gets no failure signal,
            ' and ReturnPt may hold stale values.
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            CustomBox(strProcedureName & " " & ex.Message, CustomBoxStyle.gCUSTOM_BOX_OKAY)
        End Try
    End Sub

    '*******************************************************************************************************
    'Subroutine:    FindArcInt
    '
    'Description:   Given straight line pts and endpoints of Arc
    '               Given spanningangle/when to check for parabola intersect
    '               Checks to see if an arc intersects flase if not true if so 
    '               returns two intersect pts if only one intersect pt found the back intersect pt is set to 0.0
    '
    'Parameters:    ByVal LinePt1 As Point2d - line start point
    '               ByVal LinePt2 As Point2d - line end point
    '               ByVal ArcPt1 As Point2d - Arc start point
    '               ByVal ArcPt2 As Point2d - Arc mid point
    '               ByVal ArcPt3 As Point2d - Arc end point 
    '               ByRef dInt1() - new points of intersect
    '               ByRef dInt2() - new points of intersect
    '               ByRef iReturnVal - if value = 2 two points of intersect
    '                                  if value = 1 one point of intersect
    '                                  FALSE if no intersect
    '
    'Returns:       Number of intersect pts
    '
    'Modification history:
    '
    '   Date        Reason
    '   2/5/07      changed last arg to true to include extension of line
    '               found intersect pts
    '   9/15/14     Code review.
    '*******************************************************************************************************
    Friend Sub FindArcInt(ByVal LinePt1 As Point2d, ByVal LinePt2 As Point2d, ByVal ArcPt1 As Point2d, ByVal ArcPt2 As Point2d, ByVal ArcPt3 As Point2d, _
                            ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)

        ' ComputeLineArcIntersection is also called on the CADControl type, so no active control
        ' is needed.
        Try
            'Changed "FindLineArcIntersects" - Patch: R67G - 5/26/05
            'ComputeLineArcIntersection returns number of intersects 10/28/05
            iReturnVal = CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y, ArcPt1.X, ArcPt1.Y, _
               ArcPt2.X, ArcPt2.Y, ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)

        Catch ex As Exception
            ' If the call throws, iReturnVal keeps the value the caller passed in. A caller that
            ' treats 0 as "no intersection" must set it to 0 before calling.
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            CustomBox(strProcedureName & " " & ex.Message, CustomBoxStyle.gCUSTOM_BOX_OKAY)
        End Try

    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddLineBP
    '
    'Description:   adds a line to the cad drawing area
    '
    'Parameters:    ByVal dpP0 As Point2d - line start point
    '               ByVal dpP1 As Point2d - line end point
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '   9/4/2012    Fix for SF #83174 - POM being creted on drawing
    '*******************************************************************************************************
    Friend Sub AddLineBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        ' The engine's return value is discarded, so a failed add is not reported to the caller.
        gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddPointBP
    '
    'Description:   adds a point to the cad drawing area
    '
    'Parameters:    ByVal dpP0 As Point2d - point location
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub AddPointBP(ByVal dpP0 As Point2d)
        ' Adds at the exact coordinates given, and the result is ignored.
        gActiveCAD.AddPoint(dpP0.X, dpP0.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddArcBP
    '
    'Description:   adds an ARC to the active CAD drawing area
    '
    'Parameters:    ByVal dpP0 As Point2d - b=is the Arc start point
    '               ByVal dpP1 As Point2d - the middle Arc data point
    '               ByVal dpP2 As Point2d - the end Arc data point
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub AddArcBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        ' The three points are start, middle and end, passed in that order. Swapping them gives a
        ' different arc.
        gActiveCAD.AddArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddCircleBP
    '
    'Description:   adds a circle to the active CAD drawing area
    '
    'Parameters:    ByVal dpP0 As Point2d - the circle center point
    '               ByVal dpP1 As Point2d - the circle radius distance relative to dpP0
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub AddCircleBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        ' Per the header, dpP1 sets the radius relative to the centre dpP0. It is not a radius
        ' value itself.
        gActiveCAD.AddCircle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddParabolaBP
    '
    'Description:   adds a parabola to the CAD drawing area
    '
    'Parameters:    ByVal dpP0 As Point2d
    '               ByVal dpP1 As Point2d
    '               ByVal dpP2 As Point2d
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub AddParabolaBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        ' The three parabola points are passed in the given order, and the result is ignored.
        gActiveCAD.AddParabola(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddSymbolBP
    '
    'Description:   adds a pre-defined symbol to the cad drawing area
    '
    'Parameters:    ByVal SymName As String
    '               ByVal CenterPoint As Point2d
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '********************************************************************************************************
    Friend Sub AddSymbolBP(ByVal SymName As String, ByVal CenterPoint As Point2d)
        ' The symbol must already be defined under SymName; the engine's result is ignored.
        gActiveCAD.AddSymbol(SymName, CenterPoint.X, CenterPoint.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddTextBP
    '
    'Description:   adds text to the cad drawing area
    '
    'Parameters:    ByVal dpP0 As Point2d - text start point
    '               ByVal TextString as String - string to add to drawing
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '   09/30/13    Problem #s 136653 - Text placed in drawing does not match the text color set by user.
    '*******************************************************************************************************
    Friend Sub AddTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        ' Each step below runs only when the previous one returned True. A failure at any step
        ' leaves the text with the colour AddText gave it.
        Dim bReturn As Boolean
        bReturn = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
        Dim lEHandle As Long
        If bReturn = True Then
            'get handle of last drawn object 
            bReturn = gActiveCAD.Last(lEHandle)

            If bReturn = True Then
                'make the last entity current
                bReturn = gActiveCAD.SetCurrentEntity(lEHandle)

                If bReturn = True Then
                    ' The colour comes from udtText.TextColor, the user's current text colour
                    ' setting.
                    gActiveCAD.SetColor(lEHandle, udtText.TextColor)
                End If
            End If

        End If
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AddDesignTextBP
    '
    'Description:   adds text to the active CAD drawing
    '
    'Parameters:    ByVal dpP0 As Point2d - text start point
    '               ByVal TextString as String - string to add to the drawing
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '   9/4/2012    Fix SF #83190 - text not to be displayed when grainline is being constructed or moved.  
    '*******************************************************************************************************
    Friend Sub AddDesignTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        ' Unlike AddTextBP, no colour is applied, and the AddText result is ignored.
        gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    AlignSelectedBP
    '
    'Description:   aligns or places objects on the layout. Used when creating new fabric rectangle
    '
    'Parameters:    ByVal dpP0 As Point2d
    '               ByVal dpP1 As Point2d
    '               ByVal dpP2 As Point2d
    '               ByVal dpP3 As Point2d
    '
    'Returns:       void
    '*******************************************************************************************************
    Friend Sub AlignSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
        ' All four points are passed through unchanged, in order, to AlignSelected, which acts on
        ' the current selection.
        gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    BreakEntityBP
    '
    'Description:   breaks an existing entity (outside to outside break) by deleteing the original
    '               entity and breaking it into 2 line segments.
    '
    'Parameters:    ByVal lEHandle As Integer - the Handle of the entity to break
    '               ByVal dpP0 As Point2d - the start point for the break
    '               ByVal dpP1 As Point2d - the end point for the break
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Function BreakEntityBP(ByVal lEHandle As Long, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Boolean
        Dim bRet As Boolean
        ' The engine's result is returned unchanged, so False means the break did not happen.
        bRet = gActiveCAD.BreakEntity(lEHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
        Return bRet
    End Function

    '*******************************************************************************************************
    'Subroutine:    CopySelectedBP
    '
    'Description:   copies the selected objects/entities to the active CAD drawing area
    '               the number of copies is determined by the lNumCopies value
    '
    'Parameters:    ByVal dpP0 As Point2d
    '               ByVal dpP1 As Point2d - the off set point relative to dpP0 that the copy is offset from dpP0
    '               ByVal NumCopies As Integer - number of copies made
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub CopySelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal NumCopies As Integer)
        ' dpP1 is the offset point relative to dpP0, and NumCopies copies are made from the
        ' current selection.
        gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)
    End Sub


    '***************************************************************************************
    'Subroutine:    DuplicateWithTransformBP
    'Description:   SCALES,ROTATES AND PLACES A GIVEN ENTITY
    'Parameters:    ByVal lEHandle as Long - the handle for the target entity to transform
    '               ByVal dpTrans As Point2d - NEW COORDS OF THE ENTITIES START POINT
    '               ByVal dpScale As Point2d - SCALE FACTORS IN THE X & Y DIRECTION
    '               ByVal Rotation As Double - ROTATION VALUE IN DEGREES
    'Returns:       void
    'History:       03/15/05 - Changed <ActiveCAD.DuplicateEntityWithTransform(lEHandle, dpTrans.lX, 
    '               dpTrans.lY, dpScale.lX, dpScale.lY, Rotation)> to include ByVal dpScale.lX and 
    '               ByVal dpScale.lY (was DuplicatEntityWithTransform(lEHandle, dpTrans.lX, dpTrans.lY, 
    '               dpScale.lX, Rotation)) 
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '***************************************************************************************

    Friend Sub DuplicateWithTransformBP(ByVal lEHandle As Long, ByVal dpTrans As Point2d, ByVal dpScale As Point2d, ByVal Rotation As Double)
        ' Scale is passed per axis as dpScale.X and dpScale.Y. For example, (2, 1) doubles width
        ' only.
        gActiveCAD.DuplicateEntityWithTransform(lEHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    GetEntityExtentsBP
    '
    'Description:   returns an entity's extents (x min, yMin, xMax, yMax) its boundary box
    '
    'Parameters:    ByVal lEHandle As Long - the handle of the target entity
    '               ByRef dpMin As Point2d - the min x & yvalues for the entity's boundaries
    '               ByRef dpMax As Point2d - the max x & yvalues for the entities boundaries
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub GetEntityExtentsBP(ByVal lEHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)
        ' Both extents are written through dpMin and dpMax; the result is ignored.
        gActiveCAD.GetEntityExtents(lEHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    FindEntityBP
    '
    'Description:   returns the handle for an entity closest to a supplied point
    '
    'Parameters:    ByVal dpP0 As Point2d
    '
    'Returns:       ID of entity if found, 0 if not
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Function FindEntityBP(ByRef dpP0 As Point2d) As Long
        Dim lRet As Long
        ' dpP0 is passed ByRef but only its X and Y are read.
        lRet = gActiveCAD.FindEntity(dpP0.X, dpP0.Y)
        Return lRet
    End Function

    '*******************************************************************************************************
    'Subroutine:    GetArcDataBP
    '
    'Description:   returns the data that is used to make a specific arc. It will not work for other types
    '               of entities
    '
    'Parameters:    ByRef ArcCenterPoint As Point2d - center point of arc
    '               ByRef ArcRadius As Double - radius of arc
    '               ByRef ArcStartAngle As Double - start angle of the arc
    '               ByRef ArcSpanAngle As Double - angle of the arc
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, _
                             ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)
        ' The arc read is always the one in glEHandle0, not a parameter. Set glEHandle0 to the
        ' target arc before calling.
        gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, _
           ArcRadius, ArcStartAngle, ArcSpanAngle)
    End Sub


    '*******************************************************************************************************
    'Subroutine:    GetCurrentZoomBP
    '
    'Description:   returns the ranges for the view port (enquire the min & max values of the visible window)
    '
    'Parameters:    ByRef MinWin As Point2d - the min values (x &y coordinate values of the inside drawing border)
    '               ByRef MaxWin As Point2d - the max values (x & ycoordinate values of the inside drawing border)
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************

    Friend Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)
        ' The visible window's corners are written into MinWin and MaxWin.
        gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    GetPointBP
    '
    'Description:   returns the x & ycoordinates of a point of a speciffic entity
    '
    'Parameters:    ByVal lEHandle As Integer - the handle for the target entity
    '               ByVal iIndex As Integer - the specific point (index) to get on the entity
    '                               starting with 0 as upper-left most point. The order that the points are stored
    '                               is the same order as data is entered by the user using the mouse 
    '               ByRef dpP0 As Point2d - the x & y coordinate values of the selected point
    '
    'Returns:       Void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub GetPointBP(ByVal lEHandle As Long, ByVal iIndex As Integer, ByRef dpP0 As Point2d)
        ' iIndex starts at 0; per the header, points are stored in the order they were entered.
        gActiveCAD.GetPoint(lEHandle, iIndex, dpP0.X, dpP0.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    LocatePt
    '
    'Description:   finds a point along an entity(line, arc, parabola or circle), given the start point, end point, 
    '               point is given (the start point) & the distance in inches along the line to locate the point
    '               This procedure calls the CADEngine.NET.DLL routine(LocatePointAlongAnEntity)
    '
    'Parameters:    ByVal lEHandle As Integer - the handle of the target entity
    '               ByVal StartPt As Point2d - the starting point of the closest line of the target entity
    '               ByVal dDistance As Double - the shortest distance from the target entity from the starting Arc point
    '               ByRef dpReturn As Point2d - the new x and y coordinate values (the new point)
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub LocatePt(ByVal lEHandle As Long, ByVal StartPt As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        'DEV_UP - Patch: R67G - 5/26/05
        gActiveCAD.LocatePointAlongAnEntity(lEHandle, StartPt.X, StartPt.Y, dDistance, _
                                            dpReturn.X, dpReturn.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    LocatePtLine
    '
    'Description:   returns a point located on a line given start and end points, and a distance increment (along the line from the first point)
    '               This procedure calls the CADEngine.NET.DLL routine(LocatePointAlongALine)
    '
    'Parameters:    ByVal StartPt As Point2d
    '               ByVal EndPoint As Point2d
    '               ByVal dDistance As Double
    '               ByRef dpReturn As Point2d
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub LocatePtLine(ByVal StartPt As Point2d, ByVal EndPoint As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        'DEV_UP - Patch: R67G - 5/26/05
        CADControl.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y, _
            StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    MirrorSelectedBP
    '
    'Description:   mirrors the selected entity(s) relative to the line defined by the start and end points
    '
    'Parameters:    ByVal dpP0 As Point2d
    '               ByVal dpP1 As Point2d
    '               ByVal MakeCopy As Boolean - will allow the user to make a copy of the selected entity(s) (True = make a copy of the mirrored item(s))
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub MirrorSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal MakeCopy As Boolean)
        ' When MakeCopy is True the selection is copied and mirrored; when False it is mirrored in
        ' place.
        gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    MoveSelectedBP
    '
    'Description:   moves selected entity(s) from a specified start point, to a specified end point
    '
    'Parameters:    ByVal dpP0 As Point2d - the beginning x & y coordinate values of the target entity
    '               ByVal dpP1 As Point2d - the ending x & y coordinate values of the target entity
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub MoveSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        ' The move is by the vector from dpP0 to dpP1. For example, (1,1) to (3,1) shifts the
        ' selection 2 units in X.
        gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    PtIntersect
    '
    'Description:   checks if supplied point equals the existing point within specified tolerance
    '
    'Parameters:    ByVal PointX As Double - X coordinate of point to be checked
    '               ByVal PointY As Double - Y coordinate of point to be checked
    '               ByVal gdpFirstPoint As Point2d - current position
    '
    'Returns:       Boolean - True if points intersect, False if not
    '
    'Modification history:
    '
    '      Date        Reason
    '      03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Function PtIntersect(ByVal PointX As Double, ByVal PointY As Double, ByVal gdpFirstPoint As Point2d) As Boolean
        Dim xAbs As Double
        Dim yAbs As Double

        ' The tolerance is 0.01 on each axis separately, a square rather than a circle. For
        ' example, offsets of 0.009 and 0.009 match even though the straight-line distance is
        ' about 0.0127.
        xAbs = Math.Abs(PointX - gdpFirstPoint.X)
        yAbs = Math.Abs(PointY - gdpFirstPoint.Y)
        ' The comparison is strict, so an offset of 0.02 on either axis fails, and so does an
        ' offset of exactly 0.01.
        If (xAbs < 0.01 And yAbs < 0.01) Then
            Return True
        Else
            Return False
        End If
    End Function


    '*******************************************************************************************************
    'Subroutine:    RotateSelectedBP
    '
    'Description:   rotates selected entity(s) by the value supplied for rotation.  Calls the DLL routine
    '               which calls the CADEngine.RotateSelected routine
    '
    'Parameters:    ByVal dpP0 As Point2d - the center (x & y coordinate value) to rotate the selected enties
    '               ByVal Rotation As Double - the rotation value (in radians) needed to rotate the entity
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub RotateSelectedBP(ByVal dpP0 As Point2d, ByVal Rotation As Double)
        ' The rotation is about dpP0, and the Rotation value is passed straight through.
        gActiveCAD.RotateSelected(dpP0.X, dpP0.Y, Rotation)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    ScaleSelectedBP
    '
    'Description:   scales the selected entity by a specified refernce point & scale point distribution.
    '               procedure calls the actual scale selected DLL
    '
    'Parameters:    ByVal RefPoint As Point2d - the reference point for the scale
    '               ByVal ScalePoint As Point2d - the scale point for the selected entity
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub ScaleSelectedBP(ByVal RefPoint As Point2d, ByVal ScalePoint As Point2d)
        ' Both points go straight to ScaleSelected, which acts on the current selection.
        gActiveCAD.ScaleSelected(RefPoint.X, RefPoint.Y, ScalePoint.X, ScalePoint.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    SelectWindowBP
    '
    'Description:   this selects only those entities that are completey inside a rectangular window while
    '               de-selecting any items that were previously selected
    '
    'Parameters:    ByVal dpP0 As Point2d - beginning x & y coordinate values for the selecte
    '               ByVal dpP1 As Point2d - ending x & y coordinate values for the target item to be selected
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub SelectWindowBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        ' Only entities wholly inside the window are selected, and any previous selection is
        ' dropped.
        gActiveCAD.SelectWindow(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    SelectCrossingBP
    '
    'Description:   this selects every entity that is completely or partialy within a rectangular window
    '               while de-selecting any previously selected items
    '
    'Parameters:    ByVal dpP0 As Point2d - start point (x & y coordinates) x 2 for window location
    '               ByVal dpP1 As Point2d - end point (x & y coordinates) x 2 for window location
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub SelectCrossingBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        ' Entities wholly or partly inside the window are selected, and any previous selection is
        ' dropped.
        gActiveCAD.SelectCrossing(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    SelectObjectBP
    '
    'Description:   procedure will select an object if a point falls inside or within a selected margin of error
    '               near the outside of the object. Selects an object closest to the supplied point
    '
    'Parameters:    ByVal dpP0 As Point2d - the target point
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub SelectObjectBP(ByVal dpP0 As Point2d)
        ' The entity nearest dpP0 is selected.
        gActiveCAD.SelectObject(dpP0.X, dpP0.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    SetPointBP
    '
    'Description:   sets a selected point on an entity. The procedure only works for a (countable) polygonal
    '               entities which include ptpolygon, surface, polyline & polygon primitives. S
    '
    'Parameters:    ByVal lEHandle As Integer - the specific entity to set the point
    '               ByVal Index As Integer - the point to set the new value on (first point is 0, etc.)
    '               ByVal dpP0 As Point2d - the new point value (x & y coordinates)
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub SetPointBP(ByVal lEHandle As Long, ByVal Index As Integer, ByVal dpP0 As Point2d)
        ' Index starts at 0 and applies only to polygonal entity types.
        gActiveCAD.SetPoint(lEHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    SetSymbolScaleBP
    '
    'Description:   changes the scale of a symbol
    '
    'Parameters:    ByVal lEHandle As Integer - the handle to the symbol whose scale is to be changed
    '               ByVal dpScale - the symbol scale according to the SCALE direction
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub SetSymbolScaleBP(ByVal lEHandle As Long, ByVal dpScale As Point2d)
        'Changed "SetSymbolScale" - Patch: R67G - 5/17/05
        gActiveCAD.SetSymScale(lEHandle, dpScale.X, dpScale.Y)
    End Sub

    '*******************************************************************************************************
    'Subroutine:    SymbolPlaceBP
    '
    'Description:   Places a symbol into the model with the reference point at the supplied point
    '
    'Parameters:    ByVal SymName As String
    '               ByVal dpP0 As Point2d
    '
    'Returns:       void
    '
    'Modification history:
    '
    '   Date        Reason
    '   03/09/09    Removed error reporting this procedure is ***Not Used***
    '*******************************************************************************************************
    Friend Sub SymbolPlaceBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        ' The symbol's reference point lands on dpP0.
        gActiveCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub


End Module
