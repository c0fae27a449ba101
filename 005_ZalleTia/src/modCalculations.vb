''' <summary>
''' Angle and distance helpers used by the drawing and information routines.
''' </summary>
Module modCalculations
    ''' <summary>
    ''' Degrees to radians, e.g. 90 gives PI / 2.
    ''' </summary>
    Friend Function DEG2RAD(ByVal dDegrees As Double) As Double
        Return dDegrees * PI / 180.0#
    End Function

    ''' <summary>
    ''' Radians to degrees, e.g. PI gives 180.
    ''' </summary>
    Friend Function RAD2DEG(ByVal dRadians As Double) As Double
        Return dRadians * 180.0# / PI
    End Function

    ''' <summary>
    ''' Straight distance between two points.
    ''' </summary>
    Friend Function LINELENGTH(ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) As Double
        Return Math.Sqrt((dpP2.X - dpP1.X) ^ 2 + (dpP2.Y - dpP1.Y) ^ 2)
    End Function
End Module
