Option Explicit On

''' <summary>
''' Plane geometry on Point2d for the design, dart, locate and symbol tools. Angles are in radians
''' unless the name says degrees; a positive angle turns counter-clockwise.
''' </summary>
Friend Module clsCMMath

    Friend Function DEG2RAD(ByVal dDegrees As Double) As Double
        Return dDegrees * Math.PI / 180.0
    End Function

    Friend Function RAD2DEG(ByVal dRadians As Double) As Double
        Return dRadians * 180.0 / Math.PI
    End Function

    ''' <summary>
    ''' Straight distance from dpP0 to dpP1.
    ''' </summary>
    Friend Function LINELENGTH(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Double
        Return Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
    End Function

    ''' <summary>
    ''' The point dDistance from dpP0 in the direction of dpP1 (beyond dpP1 when dDistance is longer).
    ''' </summary>
    Friend Sub Locate(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)
        LinePt(dpP0, dpP1, dDistance, 0, dpReturn)
    End Sub

    ''' <summary>
    ''' The point dDistance from dpP0 along the direction dpP0 to dpP1 turned by dAngle.
    ''' </summary>
    Friend Sub LinePt(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dDistance As Double, ByVal dAngle As Double, ByRef dpReturn As Point2d)
        Dim dDir As Double = Math.Atan2(dpP1.Y - dpP0.Y, dpP1.X - dpP0.X) + dAngle
        dpReturn.X = dpP0.X + dDistance * Math.Cos(dDir)
        dpReturn.Y = dpP0.Y + dDistance * Math.Sin(dDir)
    End Sub

    ''' <summary>
    ''' The middle of dpP0 and dpP1.
    ''' </summary>
    Friend Sub LocateMid(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByRef dpMid As Point2d)
        dpMid.X = (dpP0.X + dpP1.X) / 2
        dpMid.Y = (dpP0.Y + dpP1.Y) / 2
    End Sub

    ''' <summary>
    ''' The angle at dpVertex from the ray towards dpP1 to the ray towards dpP2, in -PI to PI.
    ''' </summary>
    Friend Function CalcAngle(ByVal dpVertex As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) As Double
        Dim dAngle As Double = Math.Atan2(dpP2.Y - dpVertex.Y, dpP2.X - dpVertex.X) - Math.Atan2(dpP1.Y - dpVertex.Y, dpP1.X - dpVertex.X)
        If dAngle > Math.PI Then dAngle -= 2 * Math.PI
        If dAngle <= -Math.PI Then dAngle += 2 * Math.PI
        Return dAngle
    End Function

    ''' <summary>
    ''' The turn about the pivot gdpP0 that moves the picked point gdpP1 a straight distance of
    ''' dDistance (the chord of its arc). A distance longer than the arc's diameter gives a half turn.
    ''' </summary>
    Friend Function CalcRotationAngle(ByVal dDistance As Double) As Double
        Dim dRadius As Double = LINELENGTH(gdpP0, gdpP1)
        If dRadius = 0 Then Return 0
        Dim dHalfChord As Double = dDistance / (2 * dRadius)
        If dHalfChord > 1 Then dHalfChord = 1
        If dHalfChord < -1 Then dHalfChord = -1
        Return 2 * Math.Asin(dHalfChord)
    End Function

    ''' <summary>
    ''' Where the line through dpL1P0 and dpL1P1 meets the line through dpL2P0 and dpL2P1. Parallel
    ''' lines leave dpReturn as it was.
    ''' </summary>
    Friend Sub FindInt(ByVal dpL1P0 As Point2d, ByVal dpL1P1 As Point2d, ByVal dpL2P0 As Point2d, ByVal dpL2P1 As Point2d, ByRef dpReturn As Point2d)
        Dim dX1 As Double = dpL1P1.X - dpL1P0.X
        Dim dY1 As Double = dpL1P1.Y - dpL1P0.Y
        Dim dX2 As Double = dpL2P1.X - dpL2P0.X
        Dim dY2 As Double = dpL2P1.Y - dpL2P0.Y
        Dim dDenom As Double = dX1 * dY2 - dY1 * dX2
        If Math.Abs(dDenom) < 0.000000001 Then Exit Sub
        Dim dT As Double = ((dpL2P0.X - dpL1P0.X) * dY2 - (dpL2P0.Y - dpL1P0.Y) * dX2) / dDenom
        dpReturn.X = dpL1P0.X + dT * dX1
        dpReturn.Y = dpL1P0.Y + dT * dY1
    End Sub

    ''' <summary>
    ''' Length of the circular arc from dpStart to dpEnd that passes through dpMid. Three points on a
    ''' line give the straight distance.
    ''' </summary>
    Friend Function LENGTHOFARC(ByVal dpStart As Point2d, ByVal dpEnd As Point2d, ByVal dpMid As Point2d) As Double
        Dim dD As Double = 2 * (dpStart.X * (dpMid.Y - dpEnd.Y) + dpMid.X * (dpEnd.Y - dpStart.Y) + dpEnd.X * (dpStart.Y - dpMid.Y))
        If Math.Abs(dD) < 0.000000001 Then Return LINELENGTH(dpStart, dpEnd)
        Dim dS As Double = dpStart.X ^ 2 + dpStart.Y ^ 2
        Dim dM As Double = dpMid.X ^ 2 + dpMid.Y ^ 2
        Dim dE As Double = dpEnd.X ^ 2 + dpEnd.Y ^ 2
        Dim dpCenter As Point2d
        dpCenter.X = (dS * (dpMid.Y - dpEnd.Y) + dM * (dpEnd.Y - dpStart.Y) + dE * (dpStart.Y - dpMid.Y)) / dD
        dpCenter.Y = (dS * (dpEnd.X - dpMid.X) + dM * (dpStart.X - dpEnd.X) + dE * (dpMid.X - dpStart.X)) / dD
        ' The sweep from start to end, taken the way that passes the middle point.
        Dim dSweep As Double = CalcAngle(dpCenter, dpStart, dpEnd)
        Dim dToMid As Double = CalcAngle(dpCenter, dpStart, dpMid)
        If dSweep < 0 Then dSweep += 2 * Math.PI
        If dToMid < 0 Then dToMid += 2 * Math.PI
        If dToMid > dSweep Then dSweep = 2 * Math.PI - dSweep
        Return LINELENGTH(dpCenter, dpStart) * dSweep
    End Function

End Module
