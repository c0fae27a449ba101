''' <summary>
''' Turns toolbar commands into CAD tool actions and walks multi-click commands through their steps.
''' ProcessCommands reads the shared glCurrUserTool, shows a prompt in frmFullScreen.lblCmd and
''' starts the matching tool on CADAll or gActiveCAD. Align and Mirror Line go on to depend on
''' CADMouseDown, which uses the module-wide glClickCount and the global points gdpP0 to gdpP3 to
''' collect clicks. ProcessCommands must run first so glClickCount starts at zero. The flip commands
''' use FlipVertical and FlipHorizontal, which mirror the selection about its own centre, and
''' grouping and symbol recolouring use the library's symbol calls.
''' </summary>
Module modCADCommands

    'Module Level Variables
    Dim sMsg As String
    Friend glClickCount As Integer

    ''' <summary>
    ''' Clears any running command, then saves the current tool in glPrevUserTool before
    ''' dispatching. One-shot commands (Select All, Delete, Ungroup, Guide Lines) set glCurrUserTool
    ''' back to None, so the next mouse event is not handled as part of them. Interactive tools keep
    ''' their value so CADMouseDown can tell which command the clicks belong to. If no exception
    ''' occurs, every branch ends with a redraw and with focus returned to the drawing.
    ''' </summary>
    Friend Sub ProcessCommands()

        Try

            CADAll.ClearCommand()
            glPrevUserTool = glCurrUserTool

            Select Case glCurrUserTool

                Case UserTool.Open
                    frmOpen.ShowDialog()
                Case UserTool.SelectAll
                    CADAll.SelectAll()
                    CADAll.RedrawTool()
                    glCurrUserTool = UserTool.None
                Case UserTool.Delete
                    CADAll.EraseTool()
                    CADAll.RedrawTool()
                    glCurrUserTool = UserTool.None

                Case UserTool.LineTool
                    sMsg = "Draw Line: CLICK or SNAP to set the first point.  " & _
                           "CLICK, SNAP, or ENTER a distance to set the second point."

                    frmFullScreen.lblCmd.Text = sMsg
                    CADAll.LineTool()
                Case UserTool.ArcTool
                    sMsg = "Draw Arc: CLICK or SNAP to set the first point.  " & _
                           "CLICK or SNAP to set the second point.  " & _
                           "CLICK or SNAP to set the third point."
                    frmFullScreen.lblCmd.Text = sMsg
                    CADAll.ArcTool()
                Case UserTool.Trim
                    sMsg = "Intersect: CLICK on the object to lengthen or shorten.  " & _
                           "CLICK on the object to which to lengthen or shorten."
                    frmFullScreen.lblCmd.Text = sMsg
                    CADAll.TrimTool()
                Case UserTool.FlipLeftRight
                    frmFullScreen.lblCmd.Text = String.Empty
                    ' Flip Left/Right does nothing unless something is selected. FlipVertical
                    ' mirrors across a vertical line, so the selection is reversed left to right.
                    If CADAll.IsAnythingSelected Then FlipVertical()
                Case UserTool.FlipUpDown
                    frmFullScreen.lblCmd.Text = String.Empty
                    ' FlipHorizontal mirrors across a horizontal line, so this reverses the
                    ' selection top to bottom.
                    If CADAll.IsAnythingSelected Then FlipHorizontal()

                Case UserTool.MovePointTool
                    sMsg = "Move Point: SNAP to the point to move.  CLICK " & _
                           "or SNAP to move the selected point."
                    frmFullScreen.lblCmd.Text = sMsg
                    ' Clears the selection first, so the point picked next is not mixed with
                    ' objects selected earlier.
                    CADAll.DeSelectAll()
                    CADAll.MovePointTool()
                Case UserTool.MeasureLengths
                    ' Measuring runs only on an existing selection. With none, this only shows
                    ' instructions and the tool stays set.
                    If Not CADAll.IsAnythingSelected Then

                        sMsg = "Measure: Please select objects to measure. Hold the Shift key down to select" & _
                               " multiple objects or press the Select button on the left toolbar."
                        frmFullScreen.lblCmd.Text = sMsg
                    Else
                        GetSelectedLengths()

                    End If

                Case UserTool.AlignTool

                    ' Align needs a selection. If there is none, no tool is started and no prompt
                    ' is shown.
                    If CADAll.IsAnythingSelected Then

                        ' The click counter must restart at zero because CADMouseDown uses it to
                        ' choose which of the four align points the next click sets.
                        glClickCount = 0
                        ' Starts a user-defined tool so clicks reach CADMouseDown. The id is kept
                        ' in glToolID, and the fifth click resets it to 0.
                        gActiveCAD.UserTool(4)
                        glToolID = gActiveCAD.GetCurrentToolId
                        sMsg = "Align (AL): CLICK or SNAP to the first point on the selected object(s)."
                        frmFullScreen.lblCmd.Text = sMsg
                    End If

                Case UserTool.MeasureAngle
                    CADAll.DeSelectAll()
                    CADAll.MeasureAngleTool()
                    glToolID = CADAll.GetCurrentToolId()
                    frmFullScreen.lblCmd.Text = "Measure Angle: SNAP to vertex or dart point.  " _
                                    & "SNAP to first end point.  SNAP to second end point."

                Case UserTool.Text

                    ' No case in CADMouseDown handles Text, so the clicks for placing text are
                    ' processed outside this module.
                    glClickCount = 0
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId
                    frmFullScreen.lblCmd.Text = "Click to place location for text"

                Case UserTool.MeasureDistance

                    ' Clears the stored entity handle and length, so a new distance measurement
                    ' does not add to the previous result.
                    glEHandle0 = 0
                    gdObjLength = 0
                    gActiveCAD.MeasureDistanceTool()
                    glToolID = gActiveCAD.GetCurrentToolId

                Case UserTool.SnapSelect
                    CADAll.SnapObjectTool()

                Case UserTool.SnapMidpoint
                    CADAll.SnapMidPointTool()

                Case UserTool.Redraw
                    CADAll.RedrawTool()

                Case UserTool.GroupPatterns
                    GroupPatterns()

                Case UserTool.UngroupPattern
                    CADAll.ExplodeTool()
                    CADAll.UnloadUnusedSymbolDefinitions()
                    glCurrUserTool = UserTool.None


                Case UserTool.GuideLines
                    ' Toggles the display: construction points and handle points are always
                    ' switched on or off together, based on the current construction-point state.
                    gbConstPoints = CADAll.GetConstructionPoint()
                    If gbConstPoints = False Then
                        CADAll.SetConstructionPoint(True)
                        CADAll.SetHandlePoint(True)
                    Else
                        CADAll.SetConstructionPoint(False)
                        CADAll.SetHandlePoint(False)
                    End If
                    CADAll.RedrawTool()
                    glCurrUserTool = UserTool.None

                Case UserTool.MirrorLine

                    glClickCount = 0
                    ' Mirror Line uses the same user tool as Text. CADMouseDown tells them apart
                    ' by glCurrUserTool.
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId
                    frmFullScreen.lblCmd.Text = "Click on Mirror Line"

                Case UserTool.ZoomAll
                    CADAll.ZoomAllTool()

                Case UserTool.ZoomIn
                    CADAll.ZoomInTool()

                Case UserTool.ZoomOut
                    CADAll.ZoomOutTool()

                Case UserTool.ZoomWindow
                    CADAll.ZoomWindowTool()

            End Select


            ' Runs after every case, so even the zoom tools and one-shot commands end with a
            ' redraw.
            CADAll.RedrawTool()
            gActiveCAD.Focus()

        Catch ex As Exception
            ' Errors are passed to the shared handler along with this method's name. The focus
            ' call is then skipped.
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    '**********************************************************************************
    '* Method:      ChangeSymbolProperties()
    '*
    '*
    '* Parameters:  ByVal bChangeWidth
    '*              ByVal bChangeColor
    '*              ByVal SymHandle
    '*              ByVal NewColor
    '*              ByVal NewWidth 
    '*
    '**********************************************************************************
    Friend Sub ChangeSymbolProperties(ByVal bChangeWidth As Boolean, ByVal bChangeColor As Boolean, _
                                      ByVal SymHandle As Long, ByVal NewColor As System.Drawing.Color, _
                                      ByVal NewWidth As Integer)
        ' Cursor handle moved by First/Next over the entities inside the symbol definition.
        Dim hSymbolEntity As Long
        Dim bResult As Boolean
        Dim bMoreSymbols As Boolean

        Try
            'Need to open the symbol to get to the entities upon which we want a different color.
            Dim SymName As String = gActiveCAD.GetSymbolName(SymHandle)

            'The above function should set the state to section symbol
            bResult = gActiveCAD.SetDefSection(SymName)

            'Handle the line segments first...
            Dim More As Boolean = gActiveCAD.First(hSymbolEntity)
            ' Visits each entity in the definition once. The two flags let the caller change
            ' color, width, both or neither. With both False, the loop only walks the entities.
            While More
                If bChangeColor Then
                    gActiveCAD.SetColor(hSymbolEntity, NewColor)
                End If
                If bChangeWidth Then
                    gActiveCAD.SetLineWidth(hSymbolEntity, NewWidth)
                End If
                More = gActiveCAD.Next(hSymbolEntity)
            End While

            'Need to restore the Data base to the master section so we can change
            'them back
            bResult = gActiveCAD.SetEntitySection()

            ' SymHandle is passed ByVal, so advancing it to the next selected entity does not
            ' change the caller's handle.
            bMoreSymbols = gActiveCAD.NextSelected(SymHandle)

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    '**********************************************************************************
    '* Method:      FlipVertical()
    '*
    '*      This subroutine is done with no drawing.
    '*
    '**********************************************************************************
    Friend Sub FlipVertical()

        Dim SelectUL As Point2d
        Dim SelectLR As Point2d
        Dim PatternCenter As Point2d
        Dim ConstructionLine As Point2d

        ' Zooming to the selection makes the view extents equal the selection's bounding box.
        ' GetCurrentZoomBP then reads that box as the upper-left and lower-right corners.
        Try
            'Set visible false
            CADAll.Visible = False

            'Zoom select
            CADAll.ZoomSelectedTool()

            'Set the Center of Construction Line
            GetCurrentZoomBP(SelectUL, SelectLR)

            'Take half of X & Y of your points to get center x,y
            PatternCenter.X = SelectUL.X + ((SelectLR.X - SelectUL.X) / 2)
            ' Example: UL (2, 8) and LR (6, 4) give a centre of (4, 6). Because the mirror line
            ' passes through this centre, the flipped selection stays in place.
            PatternCenter.Y = SelectUL.Y + ((SelectLR.Y - SelectUL.Y) / 2)

            'Set the construction line to move up 1 from the center of the pattern.
            ConstructionLine.X = PatternCenter.X
            ' With the centre at (4, 6) this gives the point (4, 7). The mirror axis is then the
            ' vertical line x = 4. Any nonzero offset gives the same line; 1 only sets its
            ' direction.
            ConstructionLine.Y = PatternCenter.Y + 1

            'Mirror select over construction line
            CADAll.MirrorSelected(PatternCenter.X, PatternCenter.Y, ConstructionLine.X, ConstructionLine.Y, False)

            'Set visible true
            CADAll.Visible = True

            'Zoom all
            CADAll.ZoomAllTool()

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    '**********************************************************************************
    '* Method:      FlipHorizontal()
    '*
    '*      This subroutine is done with no drawing.
    '*
    '**********************************************************************************
    Friend Sub FlipHorizontal()

        Dim SelectUL As Point2d
        Dim SelectLR As Point2d
        Dim PatternCenter As Point2d
        Dim ConstructionLine As Point2d

        ' Same steps as FlipVertical, except the second point of the mirror axis is offset in X
        ' instead of Y.
        Try
            'Set visible false
            CADAll.Visible = False

            'Zoom select
            CADAll.ZoomSelectedTool()

            'Set the Center of Construction Line
            GetCurrentZoomBP(SelectUL, SelectLR)

            'Take half of X & Y of your points to get center x,y
            PatternCenter.X = SelectUL.X + ((SelectLR.X - SelectUL.X) / 2)
            PatternCenter.Y = SelectUL.Y + ((SelectLR.Y - SelectUL.Y) / 2)

            'Set the construction line to move right 1 from the center of the pattern.
            ConstructionLine.X = PatternCenter.X + 1
            ' With the centre at (4, 6) the axis runs through (5, 6), which is the horizontal line
            ' y = 6, so the selection is reflected top to bottom.
            ConstructionLine.Y = PatternCenter.Y

            'Mirror select over construction line
            CADAll.MirrorSelected(PatternCenter.X, PatternCenter.Y, ConstructionLine.X, ConstructionLine.Y, False)

            'Set visible true
            CADAll.Visible = True

            'Zoom all
            CADAll.ZoomAllTool()

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    '**********************************************************************************
    '* Method:      GroupPatterns()
    '*
    '**********************************************************************************
    Friend Sub GroupPatterns()
        Dim Result As Boolean
        ' A unique symbol name is requested even when nothing is selected, and in that case it
        ' goes unused.
        Dim NewName As String = CADAll.GetNewUniqueSymbolName()
        Dim ErrMessage As String

        If CADAll.IsAnythingSelected Then
            ' Makes a symbol from the selection, with its reference point placed by the library. A
            ' False result means no group was created.
            Result = CADAll.SymbolCreateAutoRefPoint(NewName)
            If Not Result Then
                ErrMessage = "Objects were not grouped.  Please try again."
                CustomBox(ErrMessage, MsgBoxOk)
                glCurrUserTool = UserTool.None
            Else
                CADAll.RedrawTool()
            End If
        End If
        ' Runs whether grouping succeeded, failed or was skipped. It leaves nothing selected, no
        ' command active and the tool at None.
        CADAll.DeSelectAll()
        CADAll.ClearCommand()
        CADAll.AbortTool()
        glCurrUserTool = UserTool.None

    End Sub
    '**********************************************************************************
    '* Method:      CADMouseDown()
    '*
    '* Parameters:  (Double)X
    '*              (Double)Y
    '*
    '* Description: Processes the actions of the Align Command and/or the Mirror Command
    '*
    '**********************************************************************************
    Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)
        Dim ImageSize As System.Drawing.Point

        ImageSize.X = 4
        ImageSize.Y = 4

        Select Case glCurrUserTool

            Case UserTool.AlignTool

                ' Each click sets the point that glClickCount selects, then advances the count and
                ' the prompt. Points P0 and P1 are on the selected objects, and P2 and P3 are on
                ' the target.
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glClickCount = 1
                    frmFullScreen.lblCmd.Text = "Align (AL): Click or snap to the second point " & _
                                                "on the selected object(s)."

                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the first point " & _
                                                "on the target object."

                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glClickCount = 3
                    frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the second point " & _
                                                "on the target object."
                ElseIf glClickCount = 3 Then
                    ' The fourth click finishes the input. AlignSelectedBP moves the selection so
                    ' that the source pair P0-P1 matches the target pair P2-P3, and the view is
                    ' then zoomed out and redrawn.
                    gdpP3.X = X
                    gdpP3.Y = Y
                    glClickCount = 4
                    AlignSelectedBP(gdpP0, gdpP1, gdpP2, gdpP3)
                    gActiveCAD.ZoomAllTool()
                    gActiveCAD.RedrawTool()
                ElseIf glClickCount = 4 Then
                    ' A fifth click does not align again. It only resets the counter and glToolID,
                    ' so a new align has to be started through ProcessCommands.
                    glClickCount = 0
                    glToolID = 0
                End If

            Case UserTool.MirrorLine
                gdpP0.X = X
                gdpP0.Y = Y
                'Find the Entity
                glEHandle0 = FindEntityBP(gdpP0)
                Dim EType As Long = gActiveCAD.GetKind(glEHandle0)
                Dim MirrorP0 As Point2d
                Dim MirrorP1 As Point2d

                GetPointBP(glEHandle0, 0, MirrorP0)
                GetPointBP(glEHandle0, 1, MirrorP1)

                ' The picked line only marks the axis, so it is erased before the mirror, which
                ' stops it from being mirrored with the selection.
                gActiveCAD.SetErased(glEHandle0, True)
                ' Mirrors the current selection across the line through MirrorP0 and MirrorP1,
                ' then deselects everything so later clicks start fresh.
                MirrorSelectedBP(MirrorP0, MirrorP1, True)
                gActiveCAD.DeSelectAll()

                gActiveCAD.RedrawTool()

        End Select

    End Sub
End Module
