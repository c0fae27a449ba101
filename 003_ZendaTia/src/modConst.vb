Option Explicit On

''' <summary>
''' Shared constants and the kind, layer and locate-type numbers the locate tools and the licence
''' reader compare against.
''' </summary>
Friend Module modConst

    Friend Const cZero As Integer = 0
    Friend Const cOne As Integer = 1
    Friend Const sEmpty As String = ""

    ''' <summary>
    ''' Entity kinds as the CAD control's GetKind returns them.
    ''' </summary>
    Friend Enum enumCADObjectType
        Line = 1
        Arc = 8
    End Enum

    ''' <summary>
    ''' The Locate Points frame: 0 one point at a distance, 1 equal divisions, 2 a point on a curve.
    ''' </summary>
    Friend Enum enumLocatePointType
        singlePoint = 0
        multiplePoint = 1
        pointOnCurve = 2
    End Enum

    ''' <summary>
    ''' Pattern layers by number (the grade reference layer of the piece layer scheme).
    ''' </summary>
    Friend Enum enumLayerName
        GradeRule = 4
    End Enum

End Module
