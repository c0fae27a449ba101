Option Explicit On

Friend Module modDesignTools
  Dim iSlashCount As Integer

  ''' <summary>
  ''' Rotates the selection about gdpP1 by a percentage of the angle CalcAngle gives for P1, P2 and
  ''' P3. For example, 30 degrees at 50 percent turns 15 degrees. There is no Try here, so errors
  ''' reach the caller.
  ''' </summary>
  Friend Sub DartTransfer(dPercentVal As Double, iRotateDirection As Integer)

    Dim dhalfangle As Double

    dhalfangle = CalcAngle(gdpP1, gdpP2, gdpP3)
    ' The sign is dropped so that direction comes only from iRotateDirection: 1 negates the angle,
    ' any other value keeps it positive.
    If dhalfangle < 0 Then dhalfangle = -dhalfangle
    dhalfangle = dhalfangle * (dPercentVal / 100.0)

    If iRotateDirection = 1 Then dhalfangle = -dhalfangle

    'make the rotation
    RotateSelectedBP(gdpP1, dhalfangle)

    gActiveCAD.RedrawTool()

  End Sub

  ''' <summary>
  ''' Directions 0 to 3 mean above, right, below and left; dDistance 2 with direction 3 moves by
  ''' (-2, 0). Any other value leaves dpDistance at zero, so nothing moves but the view still
  ''' redraws.
  ''' </summary>
  Friend Sub SlashMove(dDistance As Double, iSlashDirection As Integer)

    Dim dpDistance As Point2d
    Dim dpMoveMid As Point2d

    Try

      If iSlashDirection = 0 Then 'above
        dpDistance.X = 0
        dpDistance.Y = dDistance
      ElseIf iSlashDirection = 2 Then 'below
        dpDistance.X = 0
        dpDistance.Y = -dDistance
      ElseIf iSlashDirection = 1 Then 'right
        dpDistance.X = dDistance
        dpDistance.Y = 0
      ElseIf iSlashDirection = 3 Then 'left
        dpDistance.X = -dDistance
        dpDistance.Y = 0
      End If

      'make the move
      MoveSelectedBP(dpMoveMid, dpDistance)

      gActiveCAD.RedrawTool()

    Catch ex As Exception

      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  ''' <summary>
  ''' Rotates the selection about gdpP0 by the angle CalcRotationAngle derives from dDistance.
  ''' Direction 0 keeps the sign and 1 negates it; any other direction leaves the angle at 0.
  ''' </summary>
  Friend Sub SlashPivot(dDistance As Double, iSlashDirection As Integer)

    Dim dhalfangle As Double = 0

    Try

      If iSlashDirection = 0 Then 'counterclockwise
        dhalfangle = CalcRotationAngle(dDistance)
      ElseIf iSlashDirection = 1 Then 'clockwise
        dhalfangle = CalcRotationAngle(dDistance)
        dhalfangle = -dhalfangle
      End If

      'make the rotation
      RotateSelectedBP(gdpP0, dhalfangle)

      gActiveCAD.RedrawTool()

    Catch ex As Exception

      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  Friend Sub CreateFoldOut(OffsetDist As Double, iFoldDirection As Integer)

    Dim dpLine0P0 As Point2d
    Dim dpLine0P1 As Point2d
    Dim dpLine1P0 As Point2d
    Dim dpLine1P1 As Point2d
    Dim dpLine2P0 As Point2d
    Dim dpLine2P1 As Point2d
    Dim dpLoc1 As Point2d
    Dim dpTest As Point2d
    Dim dpNewPoint3 As Point2d
    Dim dpNewPoint5 As Point2d
    Dim dAngle As Double

    GetPointBP(glEHandle0, 0, dpLine0P0)
    GetPointBP(glEHandle0, 1, dpLine0P1)
    GetPointBP(glEHandle1, 0, dpLine1P0)
    GetPointBP(glEHandle1, 1, dpLine1P1)
    GetPointBP(glEHandle2, 0, dpLine2P0)
    GetPointBP(glEHandle2, 1, dpLine2P1)

    ' Rounding to 3 places lets ends read from different entities compare equal with =; for
    ' example, 2.0000001 and 1.9999998 both become 2. Values that straddle a rounding boundary
    ' still differ, and Math.Round rounds halves to even by default.
    dpLine0P0.X = Math.Round(dpLine0P0.X, 3)
    dpLine0P0.Y = Math.Round(dpLine0P0.Y, 3)
    dpLine0P1.X = Math.Round(dpLine0P1.X, 3)
    dpLine0P1.Y = Math.Round(dpLine0P1.Y, 3)
    dpLine1P0.X = Math.Round(dpLine1P0.X, 3)
    dpLine1P0.Y = Math.Round(dpLine1P0.Y, 3)
    dpLine1P1.X = Math.Round(dpLine1P1.X, 3)
    dpLine1P1.Y = Math.Round(dpLine1P1.Y, 3)
    dpLine2P0.X = Math.Round(dpLine2P0.X, 3)
    dpLine2P0.Y = Math.Round(dpLine2P0.Y, 3)
    dpLine2P1.X = Math.Round(dpLine2P1.X, 3)
    dpLine2P1.Y = Math.Round(dpLine2P1.Y, 3)

    ' Directions 0 and 1 share one path, as do 2 and 3. Any other value draws nothing but still
    ' redraws.
    Select Case iFoldDirection
      Case 0, 1 'left/right where the non-moving key point is on the x axis

        If dpLine1P0.X = dpLine0P0.X And dpLine1P0.Y = dpLine0P0.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P0, dpLine1P1, OffsetDist, dpLoc1)
          'locate a point that is left of the keypoint
          dpTest.X = dpLine0P0.X - OffsetDist
          dpTest.Y = dpLine0P0.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'create the first line tangent to the keypoint (origin of Line0)
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          'draw the first line
          AddLineBP(dpLine0P0, dpNewPoint5)

        ElseIf dpLine1P1.X = dpLine0P1.X And dpLine1P1.Y = dpLine0P1.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P1, dpLine1P0, OffsetDist, dpLoc1)
          'locate a point that is left the keypoint
          dpTest.X = dpLine0P1.X - OffsetDist
          dpTest.Y = dpLine0P1.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'create the second line
          'create the first line tangent to the keypoint (origin of Line0)
          'draw the first line into place
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          AddLineBP(dpLine0P1, dpNewPoint5)

        ElseIf dpLine1P0.X = dpLine0P1.X And dpLine1P0.Y = dpLine0P1.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P0, dpLine1P1, OffsetDist, dpLoc1)
          'locate a point that is left the keypoint
          dpTest.X = dpLine0P1.X - OffsetDist
          dpTest.Y = dpLine0P1.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'create the second line
          'create the first line tangent to the keypoint (origin of Line0)
          'draw the first line into place
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          AddLineBP(dpLine0P1, dpNewPoint5)

        ElseIf dpLine1P1.X = dpLine0P0.X And dpLine1P1.Y = dpLine0P0.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P1, dpLine1P0, OffsetDist, dpLoc1)
          'locate a point that is left of the keypoint
          dpTest.X = dpLine0P0.X - OffsetDist
          dpTest.Y = dpLine0P0.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'create the second line
          'create the first line tangent to the keypoint (origin of Line0)
          'draw the first line into place
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          AddLineBP(dpLine0P0, dpNewPoint5)

        Else
          Exit Select
        End If

        'create the first line for the third layer
        If dpLine2P0.X = dpLine0P0.X And dpLine2P0.Y = dpLine0P0.Y Then

          Locate(dpLine2P0, dpLine2P1, OffsetDist, dpLoc1)
          'locate a point that is right of the keypoint
          dpTest.X = dpLine0P0.X + OffsetDist
          dpTest.Y = dpLine0P0.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          dpNewPoint3.Y = dpNewPoint5.Y

          AddLineBP(dpLine0P0, dpNewPoint3)

        ElseIf dpLine2P1.X = dpLine0P1.X And dpLine2P1.Y = dpLine0P1.Y Then

          Locate(dpLine2P1, dpLine2P0, OffsetDist, dpLoc1)
          'locate a point that is right of the keypoint
          dpTest.X = dpLine0P1.X + OffsetDist
          dpTest.Y = dpLine0P1.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          dpNewPoint3.Y = dpNewPoint5.Y

          AddLineBP(dpLine0P1, dpNewPoint3)

        ElseIf dpLine2P0.X = dpLine0P1.X And dpLine2P0.Y = dpLine0P1.Y Then

          Locate(dpLine2P0, dpLine2P1, OffsetDist, dpLoc1)
          'locate a point that is right of the keypoint
          dpTest.X = dpLine0P1.X + OffsetDist
          dpTest.Y = dpLine0P1.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          dpNewPoint3.Y = dpNewPoint5.Y

          AddLineBP(dpLine0P1, dpNewPoint3)

        ElseIf dpLine2P1.X = dpLine0P0.X And dpLine2P1.Y = dpLine0P0.Y Then

          Locate(dpLine2P1, dpLine2P0, OffsetDist, dpLoc1)
          'locate a point that is right of the keypoint
          dpTest.X = dpLine0P0.X + OffsetDist
          dpTest.Y = dpLine0P0.Y
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          dpNewPoint3.Y = dpNewPoint5.Y

          AddLineBP(dpLine0P0, dpNewPoint3)

        Else
          Exit Select
        End If

        'draw the connecting line
        AddLineBP(dpNewPoint5, dpNewPoint3)

      Case 2, 3 'up/down where the non-moving key point is on the y axis

        If dpLine1P0.X = dpLine0P0.X And dpLine1P0.Y = dpLine0P0.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P0, dpLine1P1, OffsetDist, dpLoc1)
          'locate a point that is below the keypoint
          dpTest.X = dpLine0P0.X
          dpTest.Y = dpLine0P0.Y - OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'create the first line tangent to the keypoint (origin of Line0)
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          'draw the first line
          AddLineBP(dpLine0P0, dpNewPoint5)

        ElseIf dpLine1P1.X = dpLine0P1.X And dpLine1P1.Y = dpLine0P1.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P1, dpLine1P0, OffsetDist, dpLoc1)
          'locate a point that is below the keypoint
          dpTest.X = dpLine0P1.X
          dpTest.Y = dpLine0P1.Y - OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'create the second line
          'create the first line tangent to the keypoint (origin of Line0)
          'draw the first line into place
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          AddLineBP(dpLine0P1, dpNewPoint5)

        ElseIf dpLine1P0.X = dpLine0P1.X And dpLine1P0.Y = dpLine0P1.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P0, dpLine1P1, OffsetDist, dpLoc1)
          'locate a point that is below the keypoint
          dpTest.X = dpLine0P1.X
          dpTest.Y = dpLine0P1.Y - OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'create the second line
          'create the first line tangent to the keypoint (origin of Line0)
          'draw the first line into place
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          AddLineBP(dpLine0P1, dpNewPoint5)

        ElseIf dpLine1P1.X = dpLine0P0.X And dpLine1P1.Y = dpLine0P0.Y Then

          'calculate angle between the first two original lines
          Locate(dpLine1P1, dpLine1P0, OffsetDist, dpLoc1)
          'locate a point that is below the keypoint
          dpTest.X = dpLine0P0.X
          dpTest.Y = dpLine0P0.Y - OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'create the second line
          'create the first line tangent to the keypoint (origin of Line0)
          'draw the first line into place
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint5)
          AddLineBP(dpLine0P0, dpNewPoint5)

        Else
          Exit Select
        End If

        'create the first line for the third layer
        If dpLine2P0.X = dpLine0P0.X And dpLine2P0.Y = dpLine0P0.Y Then

          Locate(dpLine2P0, dpLine2P1, OffsetDist, dpLoc1)
          'locate a point that is above the keypoint
          dpTest.X = dpLine0P0.X
          dpTest.Y = dpLine0P0.Y + OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          ' Copying X here puts both fold-out ends on one vertical.
          dpNewPoint3.X = dpNewPoint5.X

          AddLineBP(dpLine0P0, dpNewPoint3)

        ElseIf dpLine2P1.X = dpLine0P1.X And dpLine2P1.Y = dpLine0P1.Y Then

          Locate(dpLine2P1, dpLine2P0, OffsetDist, dpLoc1)
          'locate a point that is above the keypoint
          dpTest.X = dpLine0P1.X
          dpTest.Y = dpLine0P1.Y + OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          dpNewPoint3.X = dpNewPoint5.X

          AddLineBP(dpLine0P1, dpNewPoint3)

        ElseIf dpLine2P0.X = dpLine0P1.X And dpLine2P0.Y = dpLine0P1.Y Then

          Locate(dpLine2P0, dpLine2P1, OffsetDist, dpLoc1)
          'locate a point that is above the keypoint
          dpTest.X = dpLine0P1.X
          dpTest.Y = dpLine0P1.Y + OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P1, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P1, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          dpNewPoint3.X = dpNewPoint5.X

          AddLineBP(dpLine0P1, dpNewPoint3)

        ElseIf dpLine2P1.X = dpLine0P0.X And dpLine2P1.Y = dpLine0P0.Y Then

          Locate(dpLine2P1, dpLine2P0, OffsetDist, dpLoc1)
          'locate a point that is above the keypoint
          dpTest.X = dpLine0P0.X
          dpTest.Y = dpLine0P0.Y + OffsetDist
          'calc angle
          dAngle = CalcAngle(dpLine0P0, dpLoc1, dpTest)

          'get opposite side point
          LinePt(dpLine0P0, dpLoc1, OffsetDist, dAngle * 2, dpNewPoint3)
          dpNewPoint3.X = dpNewPoint5.X

          AddLineBP(dpLine0P0, dpNewPoint3)

        Else
          Exit Select
        End If

        'draw the connecting line
        AddLineBP(dpNewPoint5, dpNewPoint3)

    End Select

    gActiveCAD.RedrawTool()

  End Sub

  ''' <summary>
  ''' Stores the handles of the selected entities in gTempEHandles and their count in iSlashCount,
  ''' both of which BreakSlashLines reads. Call it while the slash lines are still the selection,
  ''' because BreakSlashLines changes the selection.
  ''' </summary>
  Friend Sub GetSlashCount()


    Dim dpCurr As Long
    Dim i As Integer
    Dim found As Boolean

    ' Reset before the Try, so a failed count leaves BreakSlashLines with no handles to loop over.
    iSlashCount = 0

    Try

      'first count how many
      found = gActiveCAD.First(dpCurr)
      found = gActiveCAD.FirstSelected(dpCurr)
      While found
        iSlashCount += 1
        found = gActiveCAD.NextSelected(dpCurr)
      End While

      'add 1 to the count for the index to be correct for the next for statement
      i = iSlashCount
      ' ReDim takes the upper bound, so there are iSlashCount + 1 slots and only 0 to iSlashCount
      ' - 1 are filled. With nothing selected, the single slot stays empty.
      ReDim gTempEHandles(iSlashCount)

      If gActiveCAD.FirstSelected(dpCurr) Then
        For i = 0 To iSlashCount - 1
          found = gActiveCAD.GetCurrentEntity(gTempEHandles(i))
          found = gActiveCAD.NextSelected(dpCurr)
        Next i
      End If

    Catch ex As Exception

      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  ''' <summary>
  ''' Breaks every line or arc crossed at either end of each stored slash line. It relies on
  ''' GetSlashCount having filled gTempEHandles and iSlashCount, and has no Try.
  ''' </summary>
  Friend Sub BreakSlashLines()

    Dim found As Boolean
    Dim i As Integer
    Dim dpSlashP1 As Point2d
    Dim dpSlashP2 As Point2d
    Dim dpPt1 As Point2d
    Dim dpPt2 As Point2d
    Dim lKind As Long
    Dim lCurr As Long

    'loop through the lines creating the break point on the lines that were crossed
    For i = 0 To iSlashCount - 1

      GetPointBP(gTempEHandles(i), 0, dpSlashP1)
      GetPointBP(gTempEHandles(i), 1, dpSlashP2)

      ' Builds a 2 by 2 box centred on the end: an end at (10, 5) gives (9, 4) to (11, 6). Each
      ' line or arc crossing the box is broken exactly at the end point.
      dpPt1.X = dpSlashP1.X - 1
      dpPt1.Y = dpSlashP1.Y - 1
      dpPt2.X = dpSlashP1.X + 1
      dpPt2.Y = dpSlashP1.Y + 1
      SelectCrossingBP(dpPt1, dpPt2)

      found = gActiveCAD.First(lCurr)
      If found Then found = gActiveCAD.FirstSelected(lCurr)
      While found
        lKind = gActiveCAD.GetKind(lCurr)
        ' 1 and 8 are the values of objLines and objArcs in Constants.
        If lKind = 1 Or lKind = 8 Then 'line or arc
          BreakEntityBP(lCurr, dpSlashP1, dpSlashP1)
        End If
        found = gActiveCAD.NextSelected(lCurr)
      End While

      ' Clears the picks around the first end so that the second pass works only on entities
      ' around the second end.
      gActiveCAD.DeSelectAll()
      dpPt1.X = dpSlashP2.X - 1
      dpPt1.Y = dpSlashP2.Y - 1
      dpPt2.X = dpSlashP2.X + 1
      dpPt2.Y = dpSlashP2.Y + 1
      SelectCrossingBP(dpPt1, dpPt2)

      found = gActiveCAD.First(lCurr)
      If found Then found = gActiveCAD.FirstSelected(lCurr)
      While found
        lKind = gActiveCAD.GetKind(lCurr)
        If lKind = 1 Or lKind = 8 Then 'line or arc
          BreakEntityBP(lCurr, dpSlashP2, dpSlashP2)
        End If
        found = gActiveCAD.NextSelected(lCurr)
      End While

      gActiveCAD.DeSelectAll()

    Next i

  End Sub

End Module
