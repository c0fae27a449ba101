Option Explicit On

''' <summary>
''' Plane geometry on Point2d values for the drafting routines: lengths of lines and 3-point arcs,
''' points located along a line or an arc, line intersections and angles. Angles are in radians.
''' </summary>
Module modCalculations

    ''' <summary>
    ''' Converts degrees to radians.
    ''' </summary>
    Friend Function DEG2RAD(ByVal dDegrees As Double) As Double
        DEG2RAD = dDegrees * Math.PI / 180
    End Function

    ''' <summary>
    ''' The distance between two points.
    ''' </summary>
    Friend Function LINELENGTH(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Double
        LINELENGTH = Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
    End Function

    ''' <summary>
    ''' ReturnPt = the point at dDistance from dpP0 on the line from dpP0 towards dpP1 (a negative
    ''' distance goes the other way).
    ''' </summary>
    Friend Sub Locate(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double, ByRef ReturnPt As Point2d)
        Dim dLength As Double = LINELENGTH(dpP0, dpP1)

        If dLength = 0 Then
            ReturnPt = dpP0
            Exit Sub
        End If
        ReturnPt.X = dpP0.X + (dpP1.X - dpP0.X) * dDistance / dLength
        ReturnPt.Y = dpP0.Y + (dpP1.Y - dpP0.Y) * dDistance / dLength
    End Sub

    ''' <summary>
    ''' ReturnPt = the point at dDistance from dpP0 along the direction dpP0 to dpP1 turned
    ''' counter-clockwise by dAngle (radians); gdRAngle gives the perpendicular.
    ''' </summary>
    Friend Sub LinePt(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double, ByVal dAngle As Double, ByRef ReturnPt As Point2d)
        Dim dDirection As Double = Math.Atan2(dpP1.Y - dpP0.Y, dpP1.X - dpP0.X) + dAngle

        ReturnPt.X = dpP0.X + dDistance * Math.Cos(dDirection)
        ReturnPt.Y = dpP0.Y + dDistance * Math.Sin(dDirection)
    End Sub

    ''' <summary>
    ''' ReturnPt = the midpoint of the line dpP0-dpP1.
    ''' </summary>
    Friend Sub LocateMid(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByRef ReturnPt As Point2d)
        ReturnPt.X = (dpP0.X + dpP1.X) / 2
        ReturnPt.Y = (dpP0.Y + dpP1.Y) / 2
    End Sub

    ''' <summary>
    ''' ReturnPt = the intersection of the line through dpP0 and dpP1 with the line through dpP2 and
    ''' dpP3 (both taken as unbounded). Parallel lines leave ReturnPt as it is.
    ''' </summary>
    Friend Sub FindInt(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d, ByRef ReturnPt As Point2d)
        Dim dDenom As Double = (dpP1.X - dpP0.X) * (dpP3.Y - dpP2.Y) - (dpP1.Y - dpP0.Y) * (dpP3.X - dpP2.X)
        Dim dT As Double

        If Math.Abs(dDenom) < 0.0000000001 Then Exit Sub
        dT = ((dpP2.X - dpP0.X) * (dpP3.Y - dpP2.Y) - (dpP2.Y - dpP0.Y) * (dpP3.X - dpP2.X)) / dDenom
        ReturnPt.X = dpP0.X + dT * (dpP1.X - dpP0.X)
        ReturnPt.Y = dpP0.Y + dT * (dpP1.Y - dpP0.Y)
    End Sub

    ''' <summary>
    ''' The angle (0 to pi) at the vertex dpVertex between the lines to dpP1 and to dpP2.
    ''' </summary>
    Friend Function CalcAngle(ByVal dpVertex As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) As Double
        Dim dA1 As Double = Math.Atan2(dpP1.Y - dpVertex.Y, dpP1.X - dpVertex.X)
        Dim dA2 As Double = Math.Atan2(dpP2.Y - dpVertex.Y, dpP2.X - dpVertex.X)
        Dim dAngle As Double = Math.Abs(dA2 - dA1)

        If dAngle > Math.PI Then dAngle = 2 * Math.PI - dAngle
        CalcAngle = dAngle
    End Function

    ''' <summary>
    ''' The angle (radians) that an arc of length dArcLength subtends on the circle centred on dpP0
    ''' through dpP1.
    ''' </summary>
    Friend Function INCHtoRAD(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dArcLength As Double) As Double
        Dim dRadius As Double = LINELENGTH(dpP0, dpP1)

        If dRadius = 0 Then Return 0
        INCHtoRAD = dArcLength / dRadius
    End Function

    ''' <summary>
    ''' The centre, radius, start angle and signed sweep of the arc from dpP0 through dpP1 to dpP2.
    ''' Returns False when the three points are in line.
    ''' </summary>
    Private Function ArcFromPoints(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByRef dpCenter As Point2d,
                                   ByRef dRadius As Double, ByRef dStart As Double, ByRef dSweep As Double) As Boolean
        Dim dD As Double = 2 * (dpP0.X * (dpP1.Y - dpP2.Y) + dpP1.X * (dpP2.Y - dpP0.Y) + dpP2.X * (dpP0.Y - dpP1.Y))
        Dim dS0 As Double = dpP0.X ^ 2 + dpP0.Y ^ 2
        Dim dS1 As Double = dpP1.X ^ 2 + dpP1.Y ^ 2
        Dim dS2 As Double = dpP2.X ^ 2 + dpP2.Y ^ 2
        Dim dMid As Double
        Dim dEnd As Double

        If Math.Abs(dD) < 0.0000000001 Then Return False
        dpCenter.X = (dS0 * (dpP1.Y - dpP2.Y) + dS1 * (dpP2.Y - dpP0.Y) + dS2 * (dpP0.Y - dpP1.Y)) / dD
        dpCenter.Y = (dS0 * (dpP2.X - dpP1.X) + dS1 * (dpP0.X - dpP2.X) + dS2 * (dpP1.X - dpP0.X)) / dD
        dRadius = LINELENGTH(dpCenter, dpP0)
        dStart = Math.Atan2(dpP0.Y - dpCenter.Y, dpP0.X - dpCenter.X)
        dMid = NormalAngle(Math.Atan2(dpP1.Y - dpCenter.Y, dpP1.X - dpCenter.X) - dStart)
        dEnd = NormalAngle(Math.Atan2(dpP2.Y - dpCenter.Y, dpP2.X - dpCenter.X) - dStart)
        ' Counter-clockwise when the middle point comes before the end point going that way.
        If dMid <= dEnd Then
            dSweep = dEnd
        Else
            dSweep = dEnd - 2 * Math.PI
        End If
        Return True
    End Function

    ''' <summary>
    ''' An angle brought into 0 to 2 pi.
    ''' </summary>
    Private Function NormalAngle(ByVal dAngle As Double) As Double
        While dAngle < 0
            dAngle += 2 * Math.PI
        End While
        While dAngle >= 2 * Math.PI
            dAngle -= 2 * Math.PI
        End While
        Return dAngle
    End Function

    ''' <summary>
    ''' The length of the arc from dpP0 through dpP1 to dpP2 (the two chords when the points are in line).
    ''' </summary>
    Friend Function LENGTHOFARC(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) As Double
        Dim dpCenter As Point2d
        Dim dRadius, dStart, dSweep As Double

        If Not ArcFromPoints(dpP0, dpP1, dpP2, dpCenter, dRadius, dStart, dSweep) Then
            Return LINELENGTH(dpP0, dpP1) + LINELENGTH(dpP1, dpP2)
        End If
        LENGTHOFARC = dRadius * Math.Abs(dSweep)
    End Function

    ''' <summary>
    ''' ReturnPt = the point halfway along the arc from dpP0 through dpP1 to dpP2.
    ''' </summary>
    Friend Sub LocateMidArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByRef ReturnPt As Point2d)
        Dim dpCenter As Point2d
        Dim dRadius, dStart, dSweep As Double

        If Not ArcFromPoints(dpP0, dpP1, dpP2, dpCenter, dRadius, dStart, dSweep) Then
            LocateMid(dpP0, dpP2, ReturnPt)
            Exit Sub
        End If
        ReturnPt.X = dpCenter.X + dRadius * Math.Cos(dStart + dSweep / 2)
        ReturnPt.Y = dpCenter.Y + dRadius * Math.Sin(dStart + dSweep / 2)
    End Sub

    ''' <summary>
    ''' Resets a point to the origin.
    ''' </summary>
    Friend Sub ClearPoint(ByRef dpP0 As Point2d)
        dpP0.X = 0
        dpP0.Y = 0
    End Sub

End Module
