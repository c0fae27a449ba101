Option Explicit On

Friend Module modDartTools
  Dim sMsg As String

  ''' <summary>
  ''' Turns the dart guide into three true dart legs that all end at one computed point, then closes
  ''' the tool. The guide is erased only after that point is found, so an exception from LocateMid
  ''' or FindInt leaves the guide in place. glPrevUserTool must be set before glCurrUserTool is
  ''' cleared, or it would store 0.
  ''' </summary>
  Friend Sub TrueDart()

    Dim dpIntersectIt As Point2d
    Dim dpMid As Point2d '==58

    Try

      '==58
      'find the mid point between P1 and P3
      LocateMid(gdpP1, gdpP3, dpMid)

      'find intersection of the two points with KeyPoint->P2 line
      FindInt(gdpP1, gdpP0, gdpP2, dpMid, dpIntersectIt)

      'erase the original dart tool left behind
      gActiveCAD.SetErased(glEHandle0, True)

      'create draft lines
      AddLineBP(gdpP1, dpIntersectIt)
      AddLineBP(gdpP2, dpIntersectIt)
      AddLineBP(gdpP3, dpIntersectIt)

      gActiveCAD.DeSelectAll()
      gActiveCAD.RedrawTool()

      'get ready to switch to previous tool
      glPrevUserTool = glCurrUserTool
      'get ready to exit the current tool
      glCurrUserTool = 0
      frmPatterns.lblCmd.Text = String.Empty

    Catch ex As Exception

      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub
  Friend Sub MoveDartPoint(dDistance As Double)

    'The goal of this tool is to change the length of one of the two dart's legs.
    'The point user selected is in gdpP3.

    Dim dpIntersectIt As Point2d
    Dim dpOtherPoint As Point2d
    Dim dpEndLimit As Point2d

    'Ask user where they what dart leg to change
    Dim dpFirstLine0 As Point2d
    Dim dpSecondLine0 As Point2d
    Dim dpFirstLine1 As Point2d
    Dim dpSecondLine1 As Point2d
    Dim dpFirstLine2 As Point2d
    Dim dpSecondLine2 As Point2d

    Try

      'save the point the user wants changed
      dpEndLimit.X = gdpP3.X
      dpEndLimit.Y = gdpP3.Y

      'get cad points for lines 0, 1, and 2 (note, dart lines may fly off the dart point if user distance is 
      'very long; do not use the pLength as an indicator that the correct line was being selected.
      GetPointBP(glEHandle0, 0, dpFirstLine0)
      GetPointBP(glEHandle0, 1, dpSecondLine0)
      GetPointBP(glEHandle1, 0, dpFirstLine1)
      GetPointBP(glEHandle1, 1, dpSecondLine1)
      GetPointBP(glEHandle2, 0, dpFirstLine2)
      GetPointBP(glEHandle2, 1, dpSecondLine2)

      'which line is the selected point at?
      If dpFirstLine0.X = dpEndLimit.X And dpFirstLine0.Y = dpEndLimit.Y Then
        dpOtherPoint.X = dpSecondLine0.X
        dpOtherPoint.Y = dpSecondLine0.Y
      ElseIf dpSecondLine0.X = dpEndLimit.X And dpSecondLine0.Y = dpEndLimit.Y Then
        dpOtherPoint.X = dpFirstLine0.X
        dpOtherPoint.Y = dpFirstLine0.Y
      Else
        'a user defined length caused the cad chord to get fixed to around the legs, and it picked a shortened line
        sMsg = My.Resources.Resources.str806
        ' Returns before any leg is erased, so the drawing stays unchanged.
        CustomBox(sMsg, MsgBoxOk)
        Exit Sub
      End If


      '"LocatePt" section of code
      'Calculate the point at a specific distance
      LocatePt(glEHandle0, dpEndLimit, dDistance, dpIntersectIt)


      '"Erase Original Dart" section of code
      'erase the three original dart legs
      gActiveCAD.SetErased(glEHandle0, True)
      gActiveCAD.SetErased(glEHandle1, True)
      gActiveCAD.SetErased(glEHandle2, True)


      '"AddLine" section of code
      'start with the first point
      AddLineBP(dpOtherPoint, dpIntersectIt)

      'continue with the second point
      'is this point P3?

      If dpFirstLine1.X = dpEndLimit.X And dpFirstLine1.Y = dpEndLimit.Y Then
        dpOtherPoint.X = dpSecondLine1.X
        dpOtherPoint.Y = dpSecondLine1.Y
      Else
        dpOtherPoint.X = dpFirstLine1.X
        dpOtherPoint.Y = dpFirstLine1.Y
      End If
      AddLineBP(dpOtherPoint, dpIntersectIt)

      'create the third line
      'is this point P3?

      If dpFirstLine2.X = dpEndLimit.X And dpFirstLine2.Y = dpEndLimit.Y Then
        dpOtherPoint.X = dpSecondLine2.X
        dpOtherPoint.Y = dpSecondLine2.Y
      Else
        dpOtherPoint.X = dpFirstLine2.X
        dpOtherPoint.Y = dpFirstLine2.Y
      End If
      AddLineBP(dpOtherPoint, dpIntersectIt)

      gActiveCAD.DeSelectAll()
      gActiveCAD.RedrawTool()

      'get ready to switch to previous tool
      glPrevUserTool = glCurrUserTool
      'get ready to exit the current tool
      glCurrUserTool = 0
      frmPatterns.lblCmd.Text = String.Empty

    Catch ex As Exception

      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub
  ''' <summary>
  ''' Pleat version of TrueDart: the centre line starts at the midpoint of P2 and P4 instead of at
  ''' P2, so P2 and P4 get no line of their own.
  ''' </summary>
  Friend Sub TruePleats()

    Dim dpIntersectIt As Point2d
    Dim dpMid As Point2d
    Dim dpMid2 As Point2d

    Try

      'find the mid point between P1 and P3
      LocateMid(gdpP1, gdpP3, dpMid)
      'find the mid point between P2 and P4
      LocateMid(gdpP2, gdpP4, dpMid2)

      'find intersection of the two points with KeyPoint->P2 line
      FindInt(gdpP1, gdpP0, dpMid2, dpMid, dpIntersectIt)

      'erase the original dart tool left behind
      gActiveCAD.SetErased(glEHandle0, True)

      'create draft lines
      AddLineBP(dpMid2, dpIntersectIt)
      AddLineBP(gdpP1, dpIntersectIt)
      AddLineBP(gdpP3, dpIntersectIt)

      gActiveCAD.DeSelectAll()
      gActiveCAD.RedrawTool()

      'get ready to switch to previous tool
      glPrevUserTool = glCurrUserTool
      'get ready to exit the current tool
      glCurrUserTool = 0
      frmPatterns.lblCmd.Text = String.Empty

    Catch ex As Exception

      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

End Module
