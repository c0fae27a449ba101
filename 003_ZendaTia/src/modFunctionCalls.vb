' Wraps the CAD control's coordinate calls so callers pass and receive Point2d values instead of
' separate X and Y numbers. The add, select, transform and query wrappers split each point into an
' X/Y pair and forward it to gActiveCAD, so that field must hold a control before any of them
' runs. LocatePtArc, FindArcInt and LocatePtLine instead call CADControl members through the type
' name. Only those three and LocatePt catch exceptions and hand them to GeneralError, so an
' exception raised in any other wrapper reaches its caller.
Option Explicit On

Module modFunctionCalls

    ''' <summary>
    ''' dpP0 is passed twice: once as the arc's first point and again as the point that Distance is
    ''' measured from. The located coordinates come back through ReturnPt's X and Y.
    ''' </summary>
    Friend Sub LocatePtArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal Distance As Double, ByRef ReturnPt As Point2d)
        Dim lReturn As Long

        Try
            lReturn = CADEngine.NET.CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y, Distance, ReturnPt.X, ReturnPt.Y)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)    'Call TEngine Error Handling function
        End Try
    End Sub

    ''' <summary>
    ''' The line runs through LinePt1 and LinePt2, and the arc runs through ArcPt1, ArcPt2 and
    ''' ArcPt3. The intersection coordinates land in Int1 and Int2. iReturnVal takes the control's
    ''' return value unchanged, and it keeps its old value if the call throws before the assignment.
    ''' </summary>
    Friend Sub FindArcInt(ByVal LinePt1 As Point2d, ByVal LinePt2 As Point2d, ByVal ArcPt1 As Point2d,
                          ByVal ArcPt2 As Point2d, ByVal ArcPt3 As Point2d, ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)

        Try

            iReturnVal = CADEngine.NET.CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y, ArcPt1.X, ArcPt1.Y, ArcPt2.X, ArcPt2.Y,
                                                                             ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)    'Call TEngine Error Handling function
        End Try

    End Sub

    Friend Sub AddLineBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub AddPointBP(ByVal dpP0 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AddPoint(dpP0.X, dpP0.Y)
    End Sub

    Friend Sub AddArcBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AddArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    Friend Sub AddCircleBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AddCircle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub AddParabolaBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AddParabola(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    Friend Sub AddSymbolBP(ByVal SymName As String, ByVal CenterPoint As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AddSymbol(SymName, CenterPoint.X, CenterPoint.Y)
    End Sub

    ''' <summary>
    ''' The text is added first and then recolored. Last puts the newest entity's handle in lEntity,
    ''' SetCurrentEntity makes that entity current, and SetColor applies udtText.TextColor. Each
    ''' step runs only when the step before it returned True, so no entity is recolored when the add
    ''' fails.
    ''' </summary>
    Friend Sub AddTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        Dim blnReturn As Boolean
        Dim lEntity As Long

        blnReturn = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
        If blnReturn = True Then
            blnReturn = gActiveCAD.Last(lEntity)
            If blnReturn = True Then
                blnReturn = gActiveCAD.SetCurrentEntity(lEntity)
                If blnReturn = True Then
                    gActiveCAD.SetColor(lEntity, udtText.TextColor)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This makes the same AddText call as AddTextBP but skips the Last, SetCurrentEntity and
    ''' SetColor steps, so the new text is not given udtText.TextColor.
    ''' </summary>
    Friend Sub AddDesignTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
    End Sub

    Friend Sub AlignSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
    End Sub

    ''' <summary>
    ''' This is the only wrapper here that returns the control's Boolean, so callers can react when
    ''' BreakEntity reports failure.
    ''' </summary>
    Friend Function BreakEntityBP(ByVal EHandle As Long, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Boolean
        BreakEntityBP = gActiveCAD.BreakEntity(EHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Function

    ''' <summary>
    ''' The ...Selected wrappers act on the control's current selection. That selection is built
    ''' beforehand with the Select wrappers below, or with SelectAll as DeleteGrid does. NumCopies
    ''' is forwarded unchanged.
    ''' </summary>
    Friend Sub CopySelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal NumCopies As Integer)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)
    End Sub

    ''' <summary>
    ''' dpTrans carries the X and Y offsets. dpScale carries the X and Y scale factors rather than a
    ''' position.
    ''' </summary>
    Friend Sub DuplicateWithTransformBP(ByVal EHandle As Long, ByVal dpTrans As Point2d, ByVal dpScale As Point2d, ByVal Rotation As Double)
        Dim lReturn As Long

        lReturn = gActiveCAD.DuplicateEntityWithTransform(EHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)
    End Sub

    Friend Sub GetEntityExtentsBP(ByVal EHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.GetEntityExtents(EHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)
    End Sub

    Friend Function FindEntityBP(ByRef dpP0 As Point2d) As Long
        FindEntityBP = gActiveCAD.FindEntity(dpP0.X, dpP0.Y)
    End Function

    ''' <summary>
    ''' The arc is read from the handle held in the global glEHandle0, not from a parameter, so
    ''' callers must store the arc's handle there first. The center, radius, start angle and span
    ''' angle come back through the four ByRef parameters.
    ''' </summary>
    Friend Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, ArcRadius, ArcStartAngle, ArcSpanAngle)
    End Sub

    Friend Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)
        gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)
    End Sub

    Friend Sub GetPointBP(ByVal EHandle As Long, ByRef Index As Integer, ByRef dpP0 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.GetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    ''' <summary>
    ''' Exceptions go to GeneralError. dpReturn is left as the control left it, and
    ''' callers cannot tell that a locate failed.
    ''' </summary>
    Friend Sub LocatePt(ByVal EHandle As Long, ByVal StartPt As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        Dim bReturn As Boolean

        Try
            ' Unlike LocatePtLine and LocatePtArc, this goes through gActiveCAD with an existing
            ' entity handle, so the distance is measured along the geometry that EHandle already
            ' has in the drawing.
            bReturn = gActiveCAD.LocatePointAlongAnEntity(EHandle, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)    'Call TEngine Error Handling function
        End Try

    End Sub

    ''' <summary>
    ''' This follows the same pattern as LocatePtArc for a straight segment. StartPt is passed both
    ''' as the line's first end and as the point that dDistance is measured from.
    ''' </summary>
    Friend Sub LocatePtLine(ByVal StartPt As Point2d, ByVal EndPoint As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        Dim lReturn As Long

        Try
            lReturn = CADEngine.NET.CADControl.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y,
                                                                     StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)    'Call TEngine Error Handling function
        End Try
    End Sub

    Friend Sub MirrorSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal MakeCopy As Boolean)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)
    End Sub

    Friend Sub MoveSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    ''' <summary>
    ''' Two points count as coincident when both the X gap and the Y gap are under 0.01, which is a
    ''' square tolerance rather than a circular one. For example, (1.009, 2.009) against (1.0, 2.0)
    ''' gives gaps near 0.009 each, about 0.0127 apart in a straight line, and still returns True.
    ''' (1.0, 2.5) against (1.0, 2.0) gives a Y gap of 0.5 and returns False.
    ''' </summary>
    Friend Function PtIntersect(ByVal PointX As Double, ByVal PointY As Double, ByVal gdpFirstPoint As Point2d) As Boolean

        PtIntersect = False
        Dim dXDiff As Double = Math.Abs(PointX - gdpFirstPoint.X)
        Dim dYDiff As Double = Math.Abs(PointY - gdpFirstPoint.Y)
        If dXDiff < 0.01 And dYDiff < 0.01 Then
            PtIntersect = True
        End If

    End Function

    Friend Sub RotateSelectedBP(ByVal dpP0 As Point2d, ByVal Rotation As Double)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.RotateSelected(dpP0.X, dpP0.Y, Rotation)
    End Sub

    Friend Sub ScaleSelectedBP(ByVal RefPoint As Point2d, ByVal ScalePoint As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.ScaleSelected(RefPoint.X, RefPoint.Y, ScalePoint.X, ScalePoint.Y)
    End Sub

    Friend Sub SelectWindowBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.SelectWindow(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub SelectCrossingBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.SelectCrossing(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub SelectObjectBP(ByVal dpP0 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.SelectObject(dpP0.X, dpP0.Y)
    End Sub

    Friend Sub SetPointBP(ByVal EHandle As Long, ByVal Index As Integer, ByVal dpP0 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.SetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    Friend Sub SetSymbolScaleBP(ByVal EHandle As Long, ByVal dpScale As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.SetSymScale(EHandle, dpScale.X, dpScale.Y)
    End Sub

    Friend Sub SymbolPlaceBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        Dim bReturn As Boolean

        bReturn = gActiveCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub

End Module
