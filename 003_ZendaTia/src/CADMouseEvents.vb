' Routes three kinds of events from the CAD control into the application's tool logic: mouse
' clicks, engine status messages and tool-completion notices. CADMouseDown treats each user tool,
' selected by the global glCurrUserTool, as a small state machine. The global glClickCount is the
' step index, picked points go into gdpP0..gdpP4 and picked entity handles into
' glEHandle0..glEHandle2. CADNewMessage sets the command-line prompt from the engine's current
' tool state, and saves that state in lToolState, which the click handler later reads for tool
' 2218. ShowDocker sizes and shows the option panel for the current tool on one of three docker
' forms. CloseDocker and CADToolComplete save the docker position, dispose the form and move
' glCurrUserTool into glPrevUserTool.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.CSCTypedefs
Imports CADEngineCameo.NET.CSCAttribs

Module CADMouseEvents

    ''' <summary>
    ''' Holds only the warning text shown by tool 2133 when the picked entity has kind 14.
    ''' </summary>
    Private sMsg As String
    ''' <summary>
    ''' Scratch value for GetKind results. It is shared by every case, and the selection walks
    ''' overwrite it, so it is valid only right after the call that set it.
    ''' </summary>
    Private lKind As Long

    ''' <summary>
    ''' Starts at -1 and is refreshed from the engine by each CADNewMessage call that gets past the
    ''' select-flag check. The click handler's case 2218 reads it, so that prompt reflects the last
    ''' engine message received, not the click itself.
    ''' </summary>
    Private lToolState As Long = -1
    Private lToolID As Long = 0
    ''' <summary>
    ''' Cursor handle for the FirstSelected/NextSelected walks in several click cases. It is module
    ''' level, so each walk overwrites the handle left by the previous one.
    ''' </summary>
    Private lEHandle As Long = -1

    ''' <summary>
    ''' Each click advances glClickCount by one step of the current tool, stores the clicked point
    ''' and usually sets the next prompt from a resource string. The final step resets glClickCount
    ''' and often glToolID to 0 and then exits. Example: tool 2001 stores P0, P1, P2 and P3 on four
    ''' clicks, passes them to AlignSelectedBP on the fourth and resets on the fifth. Tools with no
    ''' case here ignore clicks.
    ''' </summary>
    Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)

        Dim dpStart As Point2d
        Dim dpEnd As Point2d
        Dim ptFrame As System.Drawing.Point
        Dim dpBoxMin As Point2d
        Dim dpBoxMax As Point2d
        Dim bResult As Boolean
        Dim bRet As Boolean

        ' Padding added to a frame's size when this method sizes frmDocker itself (tools 2053,
        ' 2223, 2226). Example: a 200-pixel-high, 300-wide frame gives a docker 235 by 315 by
        ' default, or 275 by 340 under the skin matched below. ShowDocker uses a different default
        ' width padding (25).
        Dim iAddPixels As Integer = 35
        Dim iAddPixelsWidth As Integer = 15
        Select Case udtGlobal.SkinName
            Case "Metropolis"
                iAddPixels += 40
                iAddPixelsWidth += 25
            Case Else

        End Select

        ' Top-left offset of the visible frame inside the docker form. ShowDocker uses the same
        ' offset.
        ptFrame.X = 4
        ptFrame.Y = 4

        Select Case glCurrUserTool
            ' Single-click tool: it stores P0 and opens the docker without advancing glClickCount.
            ' CADToolComplete later clears glCurrUserTool for it without disposing the docker.
            Case 1090
                gdpP0.X = X
                gdpP0.Y = Y
                ShowDocker()

            ' The first click records the point and the handle of the first selected entity, then
            ' opens the docker. The next click only resets the step counters.
            Case 2230
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    bRet = gActiveCAD.FirstSelected(glEHandle0)
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str1302
                    ShowDocker()
                ElseIf glClickCount = 1 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If

            ' Two-click alignment. The second click builds a reference pair from P0 and a point
            ' one unit to its left, giving a horizontal direction. A third click resets.
            Case 2002
                If glClickCount = 0 Then
                    gdpAlignPt0.X = X
                    gdpAlignPt0.Y = Y
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str106
                ElseIf glClickCount = 1 Then

                    gdpAlignPt1.X = X
                    gdpAlignPt1.Y = Y
                    glClickCount = 2
                    ' Example: P0 at (10,5) gives Pt3 at (9,5). AlignSelectedBP receives the
                    ' picked pair (Pt0, Pt1) and the horizontal pair (Pt0, Pt3).
                    gdpAlignPt3.X = gdpAlignPt0.X - 1
                    gdpAlignPt3.Y = gdpAlignPt0.Y

                    AlignSelectedBP(gdpAlignPt0, gdpAlignPt1, gdpAlignPt0, gdpAlignPt3)

                    ' Records that an alignment ran and which of the two single-axis tools ran it.
                    ' The 2003 case writes its own id here.
                    gbUnAlignSelected = True
                    glPrevAlignTool = 2002
                    gActiveCAD.RedrawTool()
                ElseIf glClickCount = 2 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub

                End If
            ' Four clicks collect two point pairs, P0-P1 and P2-P3, which are handed to
            ' AlignSelectedBP on the fourth click. A zoom-all is then queued through
            ' DelayZoomAllTool. A fifth click resets.
            Case 2001
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str102
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmPatterns.lblCmd.Text = My.Resources.str103
                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glClickCount = 3
                    frmPatterns.lblCmd.Text = My.Resources.str104
                ElseIf glClickCount = 3 Then
                    gdpP3.X = X
                    gdpP3.Y = Y
                    glClickCount = 4
                    AlignSelectedBP(gdpP0, gdpP1, gdpP2, gdpP3)

                    gActiveCAD.RedrawTool()
                    gActiveCAD.DelayZoomAllTool(1)

                ElseIf glClickCount = 4 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If
            ' Same flow as tool 2002, but the reference point sits one unit above P0, giving a
            ' vertical direction. Example: P0 at (10,5) gives Pt3 at (10,6). Here glClickCount
            ' becomes 2 only after the alignment and redraw.
            Case 2003
                If glClickCount = 0 Then
                    gdpAlignPt0.X = X
                    gdpAlignPt0.Y = Y
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str108
                ElseIf glClickCount = 1 Then
                    gdpAlignPt1.X = X
                    gdpAlignPt1.Y = Y
                    gdpAlignPt3.X = gdpAlignPt0.X
                    gdpAlignPt3.Y = gdpAlignPt0.Y + 1

                    AlignSelectedBP(gdpAlignPt0, gdpAlignPt1, gdpAlignPt0, gdpAlignPt3)
                    gbUnAlignSelected = True
                    glPrevAlignTool = 2003
                    gActiveCAD.RedrawTool()

                    glClickCount = 2

                ElseIf glClickCount = 2 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If
            ' First click: if the entity under the point has kind 1 or 8, every entity crossing a
            ' small box around the point is selected. Each selected entity of kind 1 or 8 is then
            ' broken at that point, and the selection is cleared. The second click adds a line
            ' from P0 to P1, the third stores P2, the fourth stores P3 and opens the fraSE panel,
            ' and the fifth resets.
            Case 2053
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glEHandle0 = FindEntityBP(gdpP0)
                    lKind = gActiveCAD.GetKind(glEHandle0)
                    If lKind = 1 Or lKind = 8 Then
                        ' The box spans one drawing unit each way. Example: a click at (10,5)
                        ' selects across (9,4)-(11,6).
                        dpBoxMin.X = gdpP0.X - 1 : dpBoxMin.Y = gdpP0.Y - 1
                        dpBoxMax.X = gdpP0.X + 1 : dpBoxMax.Y = gdpP0.Y + 1
                        SelectCrossingBP(dpBoxMin, dpBoxMax)

                    End If
                    ' The walk starts from FirstSelected, and the First result is overwritten.
                    ' NextSelected's result replaces BreakEntityBP's result before the loop test,
                    ' so a failed break does not stop the walk. If the entity under the point is
                    ' not kind 1 or 8, no crossing selection is made and the walk covers whatever
                    ' was already selected.
                    bResult = gActiveCAD.First(lEHandle)
                    bResult = gActiveCAD.FirstSelected(lEHandle)
                    Do While bResult
                        lKind = gActiveCAD.GetKind(lEHandle)
                        If lKind = 1 Or lKind = 8 Then
                            bResult = BreakEntityBP(lEHandle, gdpP0, gdpP0)
                        End If

                        bResult = gActiveCAD.NextSelected(lEHandle)
                    Loop
                    gActiveCAD.DeSelectAll()
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str401

                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmPatterns.lblCmd.Text = My.Resources.str402
                    ' Connects the break point from the first click to the second pick.
                    AddLineBP(gdpP0, gdpP1)

                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glClickCount = 3
                    frmPatterns.lblCmd.Text = My.Resources.str403
                ElseIf glClickCount = 3 Then
                    gdpP3.X = X
                    gdpP3.Y = Y
                    frmPatterns.lblCmd.Text = My.Resources.str404
                    ' The docker is opened here directly rather than through ShowDocker, so only
                    ' fraSE is made visible and the other frames keep whatever visibility they
                    ' last had.
                    frmDocker.Height = frmDocker.fraSE.Height + iAddPixels
                    frmDocker.Width = frmDocker.fraSE.Width + iAddPixelsWidth
                    frmDocker.fraSE.Location = ptFrame

                    frmDocker.fraSE.Visible = True
                    frmDocker.Show()

                    glClickCount = 4

                ElseIf glClickCount = 4 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If
                ' Runs after every step except the reset, which leaves through Exit Sub above.
                gActiveCAD.RedrawTool()
            ' Three clicks each store a point and the entity under it in glEHandle0..glEHandle2.
            ' The third click opens the docker and puts glClickCount straight back to 0, so the
            ' next click starts a new three-pick round. glToolID is left untouched.
            Case 2082
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glEHandle0 = FindEntityBP(gdpP0)
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str451
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glEHandle1 = FindEntityBP(gdpP1)
                    glClickCount = 2
                    frmPatterns.lblCmd.Text = My.Resources.str452
                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glEHandle2 = FindEntityBP(gdpP2)
                    glClickCount = 3
                    frmPatterns.lblCmd.Text = My.Resources.str453
                    ShowDocker()
                    glClickCount = 0


                End If

            ' Same two-step pattern as tool 2230. ShowDocker also fills txtLP0 with
            ' gdPrevLocateDist for this tool.
            Case 2121
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    bResult = gActiveCAD.FirstSelected(glEHandle0)
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str712
                    ShowDocker()
                ElseIf glClickCount = 1 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub

                End If
            ' The first three clicks each capture a point and the entity under it. The fourth
            ' stores P3, opens the docker and resets glClickCount to 0 without clearing glToolID.
            Case 2131
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glEHandle0 = FindEntityBP(gdpP0)
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str801
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glEHandle1 = FindEntityBP(gdpP1)
                    glClickCount = 2
                    frmPatterns.lblCmd.Text = My.Resources.str802
                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glEHandle2 = FindEntityBP(gdpP2)
                    glClickCount = 3
                    frmPatterns.lblCmd.Text = My.Resources.str803
                ElseIf glClickCount = 3 Then
                    gdpP3.X = X
                    gdpP3.Y = Y
                    frmPatterns.lblCmd.Text = My.Resources.str804
                    ShowDocker()
                    glClickCount = 0

                End If

            ' The entity under the first click supplies the mirror line from its point indices 0
            ' and 1. Kind 14 is refused with the ungroup message and the tool resets at once.
            ' Otherwise the picked entity is marked erased before MirrorSelectedBP runs, and the
            ' selection is cleared afterwards. A second click resets.
            Case 2133
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glEHandle0 = FindEntityBP(gdpP0)
                    lKind = gActiveCAD.GetKind(glEHandle0)
                    If lKind = 14 Then
                        sMsg = "Please ungroup selected objects before mirroring."
                        CustomBox(sMsg, MsgBoxOk)

                        glClickCount = 0
                        glToolID = 0
                        Exit Sub
                    Else
                        Call GetPointBP(glEHandle0, 0, dpStart)
                        Call GetPointBP(glEHandle0, 1, dpEnd)

                        bResult = gActiveCAD.SetErased(glEHandle0, True)

                        MirrorSelectedBP(dpStart, dpEnd, True)

                        glClickCount = 1
                        gActiveCAD.DeSelectAll()
                        gActiveCAD.RedrawTool()
                    End If
                ElseIf glClickCount = 1 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub


                End If

            ' Same two-step pattern as tool 2121. ShowDocker routes this tool to frmDockerOB, but
            ' it has no frame case there, so that form is shown without resizing.
            Case 2150
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    bResult = gActiveCAD.FirstSelected(glEHandle0)
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str910
                    ShowDocker()
                ElseIf glClickCount = 1 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub

                End If

            ' The first click stores the entity under the point, clears the selection, calls
            ' DrawSymbols and blanks the prompt. The second click resets only glClickCount, so
            ' glToolID keeps its value. CloseDocker restores layer and colour from udtObj for this
            ' tool.
            Case 2182
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glEHandle0 = FindEntityBP(gdpP0)

                    gActiveCAD.DeSelectAll()
                    DrawSymbols()
                    gActiveCAD.RedrawTool()
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = ""
                ElseIf glClickCount = 1 Then
                    'force exit
                    glClickCount = 0
                    Exit Sub
                End If
            ' One click stores P0 and opens the docker; the next click resets.
            Case 2190
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str1110
                    ShowDocker()

                ElseIf glClickCount = 1 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If
            ' Two clicks store P0 and P1, the second opens the docker, and a third click resets.
            Case 2198
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str1113
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmPatterns.lblCmd.Text = My.Resources.str1114
                    ShowDocker()
                ElseIf glClickCount = 2 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If
            ' The second point is stored before SnapMidTwoPts is called, and that call reads the
            ' pair from gdpP0 and gdpP1.
            Case 2231
                'logically this just needs to be one point - now set it up to be apoint somewhere on an entity
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str1296
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    SnapMidTwoPts()
                ElseIf glClickCount = 2 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If
            ' Clicks store no points for this tool. The prompt is chosen from the state that
            ' CADNewMessage saved last: 1 gives str1236, 2 gives str1237, and any other value
            ' leaves the label as it is. This is the same mapping CADNewMessage uses.
            Case 2218
                Select Case lToolState

                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1236
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str1237
                End Select

            ' The first click breaks entities at both ends of the entity under the point, then
            ' opens fraSE titled with str11104. Entities of other kinds skip the breaking but
            ' still open the docker. The second click resets.
            Case 2223
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glEHandle0 = FindEntityBP(gdpP0)
                    lKind = gActiveCAD.GetKind(glEHandle0)

                    If lKind = 1 Then

                        ' For kind 1, the two ends are point indices 0 and 1.
                        Call GetPointBP(glEHandle0, 0, dpStart)
                        Call GetPointBP(glEHandle0, 1, dpEnd)
                        ' Each end gets a box of one unit each way. Example: an end at (3,4)
                        ' selects across (2,3)-(4,5). Every selected entity of kind 1 or 8 is then
                        ' broken at that end.
                        dpBoxMin.X = dpStart.X - 1 : dpBoxMin.Y = dpStart.Y - 1
                        dpBoxMax.X = dpStart.X + 1 : dpBoxMax.Y = dpStart.Y + 1
                        SelectCrossingBP(dpBoxMin, dpBoxMax)
                        bResult = gActiveCAD.First(lEHandle)
                        bResult = gActiveCAD.FirstSelected(lEHandle)
                        Do While bResult
                            lKind = gActiveCAD.GetKind(lEHandle)
                            If lKind = 1 Or lKind = 8 Then
                                bResult = BreakEntityBP(lEHandle, dpStart, dpStart)
                            End If
                            bResult = gActiveCAD.NextSelected(lEHandle)
                        Loop

                        ' The same select-and-break walk is repeated at the far end, using a fresh
                        ' crossing box.
                        dpBoxMin.X = dpEnd.X - 1 : dpBoxMin.Y = dpEnd.Y - 1
                        dpBoxMax.X = dpEnd.X + 1 : dpBoxMax.Y = dpEnd.Y + 1
                        SelectCrossingBP(dpBoxMin, dpBoxMax)
                        bResult = gActiveCAD.First(lEHandle)
                        bResult = gActiveCAD.FirstSelected(lEHandle)
                        Do While bResult
                            lKind = gActiveCAD.GetKind(lEHandle)
                            If lKind = 1 Or lKind = 8 Then
                                bResult = BreakEntityBP(lEHandle, dpEnd, dpEnd)
                            End If
                            bResult = gActiveCAD.NextSelected(lEHandle)
                        Loop

                    ElseIf lKind = 8 Then

                        ' For kind 8 the far end is read from point index 2 rather than 1.
                        Call GetPointBP(glEHandle0, 0, dpStart)
                        Call GetPointBP(glEHandle0, 2, dpEnd)
                        dpBoxMin.X = dpStart.X - 1 : dpBoxMin.Y = dpStart.Y - 1
                        dpBoxMax.X = dpStart.X + 1 : dpBoxMax.Y = dpStart.Y + 1
                        SelectCrossingBP(dpBoxMin, dpBoxMax)
                        bResult = gActiveCAD.First(lEHandle)
                        bResult = gActiveCAD.FirstSelected(lEHandle)
                        Do While bResult
                            lKind = gActiveCAD.GetKind(lEHandle)
                            If lKind = 1 Or lKind = 8 Then
                                bResult = BreakEntityBP(lEHandle, dpStart, dpStart)
                            End If

                            bResult = gActiveCAD.NextSelected(lEHandle)
                        Loop

                        dpBoxMin.X = dpEnd.X - 1 : dpBoxMin.Y = dpEnd.Y - 1
                        dpBoxMax.X = dpEnd.X + 1 : dpBoxMax.Y = dpEnd.Y + 1
                        SelectCrossingBP(dpBoxMin, dpBoxMax)
                        bResult = gActiveCAD.First(lEHandle)
                        bResult = gActiveCAD.FirstSelected(lEHandle)
                        Do While bResult
                            lKind = gActiveCAD.GetKind(lEHandle)
                            If lKind = 1 Or lKind = 8 Then
                                bResult = BreakEntityBP(lEHandle, dpEnd, dpEnd)
                            End If


                            bResult = gActiveCAD.NextSelected(lEHandle)
                        Loop
                    End If
                    ' The selection is cleared before the docker opens, so entities picked by the
                    ' crossing boxes do not stay selected.
                    gActiveCAD.DeSelectAll()
                    frmPatterns.lblCmd.Text = My.Resources.str1251
                    frmDocker.Height = frmDocker.fraSE.Height + iAddPixels
                    frmDocker.Width = frmDocker.fraSE.Width + iAddPixelsWidth
                    frmDocker.fraSE.Location = ptFrame
                    frmDocker.Text = My.Resources.str11104
                    frmDocker.fraSE.Visible = True
                    frmDocker.Show()
                    glClickCount = 1
                ElseIf glClickCount = 1 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub


                End If

            ' Each of two clicks breaks every selected entity of kind 1 or 8 crossing a box of
            ' ±0.25 around the click, a tighter box than tools 2053 and 2223 use. Example: a click
            ' at (10,5) selects across (9.75,4.75)-(10.25,5.25). The second click opens fraSE, and
            ' a third resets.
            Case 2226
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y

                    dpBoxMin.X = gdpP0.X - 0.25 : dpBoxMin.Y = gdpP0.Y - 0.25
                    dpBoxMax.X = gdpP0.X + 0.25 : dpBoxMax.Y = gdpP0.Y + 0.25
                    SelectCrossingBP(dpBoxMin, dpBoxMax)
                    bResult = gActiveCAD.First(lEHandle)
                    bResult = gActiveCAD.FirstSelected(lEHandle)
                    Do While bResult
                        lKind = gActiveCAD.GetKind(lEHandle)
                        If lKind = 1 Or lKind = 8 Then
                            bResult = BreakEntityBP(lEHandle, gdpP0, gdpP0)
                        End If
                        bResult = gActiveCAD.NextSelected(lEHandle)

                    Loop

                    gActiveCAD.DeSelectAll()

                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str1241

                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y

                    dpBoxMin.X = gdpP1.X - 0.25 : dpBoxMin.Y = gdpP1.Y - 0.25
                    dpBoxMax.X = gdpP1.X + 0.25 : dpBoxMax.Y = gdpP1.Y + 0.25
                    SelectCrossingBP(dpBoxMin, dpBoxMax)
                    bResult = gActiveCAD.First(lEHandle)
                    bResult = gActiveCAD.FirstSelected(lEHandle)
                    Do While bResult
                        lKind = gActiveCAD.GetKind(lEHandle)
                        If lKind = 1 Or lKind = 8 Then
                            bResult = BreakEntityBP(lEHandle, gdpP1, gdpP1)
                        End If
                        bResult = gActiveCAD.NextSelected(lEHandle)

                    Loop
                    gActiveCAD.DeSelectAll()
                    frmPatterns.lblCmd.Text = My.Resources.str1242

                    frmDocker.Height = frmDocker.fraSE.Height + iAddPixels
                    frmDocker.Width = frmDocker.fraSE.Width + iAddPixelsWidth
                    frmDocker.fraSE.Location = ptFrame
                    frmDocker.Text = My.Resources.str11104
                    frmDocker.fraSE.Visible = True
                    frmDocker.Show()
                    glClickCount = 2
                ElseIf glClickCount = 2 Then
                    glClickCount = 0
                    glToolID = 0
                    Exit Sub
                End If
            ' The first click selects the object at P0, the second and third clicks give the
            ' mirror line P1-P2, and the fourth stores P3. If something is selected on the fourth
            ' click, the selection is mirrored and the handle from Last is taken, its end away
            ' from P1 is written into gdpP0, and the entity is selected before TrueDart runs.
            ' glClickCount returns to 0, but glToolID is kept.
            Case 2240
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    SelectObjectBP(gdpP0)

                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str1402
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmPatterns.lblCmd.Text = My.Resources.str1403
                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glClickCount = 3
                    frmPatterns.lblCmd.Text = My.Resources.str1404
                ElseIf glClickCount = 3 Then
                    gdpP3.X = X
                    gdpP3.Y = Y
                    If gActiveCAD.IsAnythingSelected = True Then
                        MirrorSelectedBP(gdpP1, gdpP2, True)
                        gActiveCAD.Last(glEHandle0)
                        GetPointBP(glEHandle0, 0, gdpP0)
                        ' Coordinates are compared after rounding to three decimals. Example:
                        ' point 0 at (2.0004,3) and P1 at (2.0001,3) both round to (2.000,3), so
                        ' point 1 is used instead.
                        If Math.Round(gdpP0.X, 3) = Math.Round(gdpP1.X, 3) And Math.Round(gdpP0.Y, 3) = Math.Round(gdpP1.Y, 3) Then
                            GetPointBP(glEHandle0, 1, gdpP0)
                        End If
                        bResult = gActiveCAD.SetSelected(glEHandle0, True)
                        TrueDart()
                    End If
                    glClickCount = 0
                End If
            ' The first click stores P0, opens the text editor and sets glClickCount to 1. There
            ' is no branch for count 1, so later clicks do nothing until something else resets the
            ' counter.
            Case 2241
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    frmTextEditor.Show()
                    glClickCount = 1
                    frmPatterns.lblCmd.Text = ""
                    Exit Sub
                End If
            ' Same flow as tool 2240 with one extra click: P1-P2 is the mirror line, and P3 and P4
            ' are stored for TruePleats to use.
            Case 2243
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    SelectObjectBP(gdpP0)

                    glClickCount = 1
                    frmPatterns.lblCmd.Text = My.Resources.str1411
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmPatterns.lblCmd.Text = My.Resources.str1412
                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glClickCount = 3
                    frmPatterns.lblCmd.Text = My.Resources.str1413
                ElseIf glClickCount = 3 Then
                    gdpP3.X = X
                    gdpP3.Y = Y
                    glClickCount = 4
                    frmPatterns.lblCmd.Text = My.Resources.str1414
                ElseIf glClickCount = 4 Then
                    gdpP4.X = X
                    gdpP4.Y = Y
                    If gActiveCAD.IsAnythingSelected = True Then
                        MirrorSelectedBP(gdpP1, gdpP2, True)
                        gActiveCAD.Last(glEHandle0)
                        GetPointBP(glEHandle0, 0, gdpP0)
                        ' Here the comparison is exact, unlike tool 2240's rounding, so an end
                        ' that differs from P1 by any amount keeps point 0.
                        If gdpP0.X = gdpP1.X And gdpP0.Y = gdpP1.Y Then
                            GetPointBP(glEHandle0, 1, gdpP0)
                        End If

                        gActiveCAD.SetSelected(glEHandle0, True)

                        TruePleats()
                    End If

                    glClickCount = 0
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Works in three passes over glCurrUserTool. The first hides every frame on the docker form
    ''' this tool belongs to. The second sizes that form around the tool's frame and places the
    ''' frame at (4,4). The third shows the form. A tool with no case in the second pass, such as
    ''' 1090, gets its form shown with all listed frames hidden and its size unchanged.
    ''' </summary>
    Friend Sub ShowDocker()
        ' Height padding is 35 and width padding 25, or 75 and 40 under the matched skin. Example:
        ' a 300-wide, 200-high frame gives a 325 by 235 docker by default.
        Dim iAddPixels As Integer = 35
        Dim iAddPixelsWidth As Integer = 25
        Select Case udtGlobal.SkinName
            Case "Metropolis"
                iAddPixels += 40
                iAddPixelsWidth += 15
            Case Else

        End Select
        Dim ptFrame As System.Drawing.Point
        ptFrame.X = 4
        ptFrame.Y = 4

        Select Case glCurrUserTool
            ' These tool lists must agree with the lists in the third pass, in CloseDocker and in
            ' CADToolComplete, so that the form hidden here is the same one shown, read for
            ' position and disposed later.
            Case 1056, 1067, 1073, 1091, 2032, 2150, 2162, 2164, 2182, 2193, _
                   2214, 2228, 4004
                frmDockerOB.fraBF.Visible = False
                frmDockerOB.fraCH.Visible = False
                frmDockerOB.fraPS.Visible = False
                frmDockerOB.fraOP.Visible = False
                frmDockerOB.fraSF.Visible = False
                frmDockerOB.fraStyleTool.Visible = False
            Case 2130, 2136, 2138, 2260
                frmDockerMS.fraMA.Visible = False
                frmDockerMS.fraMS.Visible = False
                frmDockerMS.fraMX.Visible = False
                frmDockerMS.fraUA.Visible = False
                frmDockerMS.fraDC.Visible = False

            Case Else

                frmDocker.fraCO.Visible = False
                frmDocker.fraDT.Visible = False
                frmDocker.fraFD.Visible = False
                frmDocker.fraFI.Visible = False
                frmDocker.fraGR.Visible = False
                frmDocker.fraLP.Visible = False
                frmDocker.fraMD.Visible = False
                frmDocker.fraMT.Visible = False
                frmDocker.fraOF.Visible = False
                frmDocker.fraRA.Visible = False
                frmDocker.fraRC.Visible = False
                frmDocker.fraRN.Visible = False
                frmDocker.fraRU.Visible = False
                frmDocker.fraSE.Visible = False
                frmDocker.fraSG.Visible = False
                frmDocker.fraSK.Visible = False
                frmDocker.fraSL.Visible = False
                frmDocker.fraSS.Visible = False
                frmDocker.fraSV.Visible = False
                frmDocker.fraSQ.Visible = False
                frmDocker.fraSZ.Visible = False
                frmDocker.fraTEChange.Visible = False
        End Select

        'show desired docker frame
        Select Case glCurrUserTool

            ' Tool 2050 is not in either list above, so the first pass hid frmDocker's frames,
            ' while its panel lives on frmDockerMS.
            Case 2050
                frmDockerMS.Height = frmDockerMS.fraDC.Height + iAddPixels
                frmDockerMS.Width = frmDockerMS.fraDC.Width + iAddPixelsWidth
                frmDockerMS.fraDC.Location = ptFrame
                frmDockerMS.fraDC.Visible = True


            Case 2130
                frmDockerMS.Height = frmDockerMS.fraMA.Height + iAddPixels
                frmDockerMS.Width = frmDockerMS.fraMA.Width + iAddPixelsWidth
                frmDockerMS.fraMA.Location = ptFrame
                frmDockerMS.fraMA.Visible = True


            Case 2136

                frmDockerMS.Height = frmDockerMS.fraMS.Height + iAddPixels
                frmDockerMS.Width = frmDockerMS.fraMS.Width + iAddPixelsWidth
                frmDockerMS.fraMS.Location = ptFrame
                frmDockerMS.fraMS.Visible = True


            Case 2138

                frmDockerMS.Height = frmDockerMS.fraMX.Height + iAddPixels
                frmDockerMS.Width = frmDockerMS.fraMX.Width + iAddPixelsWidth
                frmDockerMS.fraMX.Location = ptFrame
                frmDockerMS.fraMX.Visible = True


            Case 2260

                frmDockerMS.Height = frmDockerMS.fraUA.Height + iAddPixels
                frmDockerMS.Width = frmDockerMS.fraUA.Width + iAddPixelsWidth
                frmDockerMS.fraUA.Location = ptFrame
                frmDockerMS.fraUA.Visible = True


            Case 4004
                frmDockerOB.Height = frmDockerOB.fraBF.Height + iAddPixels
                frmDockerOB.Width = frmDockerOB.fraBF.Width + iAddPixelsWidth
                frmDockerOB.fraBF.Location = ptFrame
                frmDockerOB.fraBF.Visible = True

            Case 2032
                frmDockerOB.Height = frmDockerOB.fraCH.Height + iAddPixels
                frmDockerOB.Width = frmDockerOB.fraCH.Width + iAddPixelsWidth
                frmDockerOB.fraCH.Location = ptFrame
                frmDockerOB.fraCH.Visible = True


            Case 2164

                frmDockerOB.Height = frmDockerOB.fraOP.Height + iAddPixels
                frmDockerOB.Width = frmDockerOB.fraOP.Width + iAddPixelsWidth
                frmDockerOB.fraOP.Location = ptFrame
                frmDockerOB.fraOP.Visible = True


            Case 2182

                frmDockerOB.Height = frmDockerOB.fraPS.Height + iAddPixels
                frmDockerOB.Width = frmDockerOB.fraPS.Width + iAddPixelsWidth
                frmDockerOB.fraPS.Location = ptFrame
                frmDockerOB.fraPS.Visible = True
                ' Symbols load only after the fraPS frame is sized and visible.
                LoadSymbols()

            Case 1091

                frmDockerOB.Height = frmDockerOB.fraStyleTool.Height + iAddPixels
                frmDockerOB.Width = frmDockerOB.fraStyleTool.Width + iAddPixelsWidth
                frmDockerOB.fraStyleTool.Location = ptFrame
                frmDockerOB.fraStyleTool.Visible = True

            Case 2214

                frmDockerOB.Height = frmDockerOB.fraSF.Height + iAddPixels
                frmDockerOB.Width = frmDockerOB.fraSF.Width + iAddPixelsWidth
                frmDockerOB.fraSF.Location = ptFrame
                frmDockerOB.fraSF.Visible = True


            Case 2035
                frmDocker.Height = frmDocker.fraCO.Height + iAddPixels
                frmDocker.Width = frmDocker.fraCO.Width + iAddPixelsWidth
                frmDocker.fraCO.Location = ptFrame
                frmDocker.fraCO.Visible = True


            Case 2053
                frmDocker.Height = frmDocker.fraDT.Height + iAddPixels
                frmDocker.Width = frmDocker.fraDT.Width + iAddPixelsWidth
                frmDocker.fraDT.Location = ptFrame
                frmDocker.fraDT.Visible = True


            Case 2082

                frmDocker.Height = frmDocker.fraFD.Height + iAddPixels
                frmDocker.Width = frmDocker.fraFD.Width + iAddPixelsWidth
                frmDocker.fraFD.Location = ptFrame
                frmDocker.fraFD.Visible = True


            Case 1062
                frmDocker.Height = frmDocker.fraFI.Height + iAddPixels
                frmDocker.Width = frmDocker.fraFI.Width + iAddPixelsWidth
                frmDocker.fraFI.Location = ptFrame
                frmDocker.fraFI.Visible = True


            Case 1063

                frmDocker.Height = frmDocker.fraGR.Height + iAddPixels
                frmDocker.Width = frmDocker.fraGR.Width + iAddPixelsWidth
                frmDocker.fraGR.Location = ptFrame
                frmDocker.fraGR.Visible = True


            Case 2121

                frmDocker.Height = frmDocker.fraLP.Height + iAddPixels
                frmDocker.Width = frmDocker.fraLP.Width + iAddPixelsWidth
                frmDocker.fraLP.Location = ptFrame
                frmDocker.fraLP.Visible = True
                'place value in box
                frmDocker.txtLP0.Text = gdPrevLocateDist
            Case 2131

                frmDocker.Height = frmDocker.fraMD.Height + iAddPixels
                frmDocker.Width = frmDocker.fraMD.Width + iAddPixelsWidth
                frmDocker.fraMD.Location = ptFrame
                frmDocker.fraMD.Visible = True


            Case 2137


                frmDocker.Height = frmDocker.fraMT.Height + iAddPixels
                frmDocker.Width = frmDocker.fraMT.Width + iAddPixelsWidth
                frmDocker.fraMT.Location = ptFrame
                frmDocker.fraMT.Visible = True


            Case 2160

                frmDocker.Height = frmDocker.fraOF.Height + iAddPixels
                frmDocker.Width = frmDocker.fraOF.Width + iAddPixelsWidth
                frmDocker.fraOF.Location = ptFrame
                frmDocker.fraOF.Visible = True
                'place value in box
                frmDocker.txtOF.Text = gdPrevOffsetDist

            Case 2190

                frmDocker.Height = frmDocker.fraRA.Height + iAddPixels
                frmDocker.Width = frmDocker.fraRA.Width + iAddPixelsWidth
                frmDocker.fraRA.Location = ptFrame
                frmDocker.fraRA.Visible = True


            Case 2041

                frmDocker.Height = frmDocker.fraRC.Height + iAddPixels
                frmDocker.Width = frmDocker.fraRC.Width + iAddPixelsWidth
                frmDocker.fraRC.Location = ptFrame
                frmDocker.fraRC.Visible = True

            Case 2195

                frmDocker.Height = frmDocker.fraRN.Height + iAddPixels
                frmDocker.Width = frmDocker.fraRN.Width + iAddPixelsWidth
                frmDocker.fraRN.Location = ptFrame
                frmDocker.fraRN.Visible = True

            Case 2198

                frmDocker.Height = frmDocker.fraRU.Height + iAddPixels
                frmDocker.Width = frmDocker.fraRU.Width + iAddPixelsWidth
                frmDocker.fraRU.Location = ptFrame
                frmDocker.fraRU.Visible = True

            Case 2215

                frmDocker.Height = frmDocker.fraSG.Height + iAddPixels
                frmDocker.Width = frmDocker.fraSG.Width + iAddPixelsWidth
                frmDocker.fraSG.Location = ptFrame
                frmDocker.fraSG.Visible = True


            Case 2218

                frmDocker.Height = frmDocker.fraSK.Height + iAddPixels
                frmDocker.Width = frmDocker.fraSK.Width + iAddPixelsWidth
                frmDocker.fraSK.Location = ptFrame
                frmDocker.fraSK.Visible = True


            Case 2219

                frmDocker.Height = frmDocker.fraSL.Height + iAddPixels
                frmDocker.Width = frmDocker.fraSL.Width + iAddPixelsWidth
                frmDocker.fraSL.Location = ptFrame
                frmDocker.fraSL.Visible = True


            Case 2223

                frmDocker.Height = frmDocker.fraSS.Height + iAddPixels
                frmDocker.Width = frmDocker.fraSS.Width + iAddPixelsWidth
                frmDocker.fraSS.Location = ptFrame
                frmDocker.fraSS.Visible = True


            Case 2226

                frmDocker.Height = frmDocker.fraSV.Height + iAddPixels
                frmDocker.Width = frmDocker.fraSV.Width + iAddPixelsWidth
                frmDocker.fraSV.Location = ptFrame
                frmDocker.fraSV.Visible = True


            Case 2230

                frmDocker.Height = frmDocker.fraSQ.Height + iAddPixels
                frmDocker.Width = frmDocker.fraSQ.Width + iAddPixelsWidth
                frmDocker.fraSQ.Location = ptFrame
                frmDocker.fraSQ.Visible = True


            Case 2229

                frmDocker.Height = frmDocker.fraSZ.Height + iAddPixels
                frmDocker.Width = frmDocker.fraSZ.Width + iAddPixelsWidth
                frmDocker.fraSZ.Location = ptFrame
                frmDocker.fraSZ.Visible = True


            Case 1048

                frmDocker.Height = frmDocker.fraTEChange.Height + iAddPixels
                frmDocker.Width = frmDocker.fraTEChange.Width + iAddPixelsWidth
                frmDocker.fraTEChange.Location = ptFrame
                frmDocker.fraTEChange.Visible = True


        End Select

        ' The form choice repeats the first pass, except that 2050 is grouped here with the
        ' frmDockerMS tools.
        Select Case glCurrUserTool

            Case 1056, 1067, 1073, 1091, 2032, 2150, 2162, 2164, 2182, 2193, _
                2214, 2228, 4004
                frmDockerOB.Show()
            Case 2050, 2130, 2136, 2138, 2260
                frmDockerMS.Show()
            Case Else

                frmDocker.Show()
        End Select
    End Sub
    ''' <summary>
    ''' Ends the current tool. It clears the engine command and tool state, blanks the prompt and
    ''' resets the selection-filter fields before switching the filter off. It then saves the
    ''' docker's screen position, disposes the form and moves the current tool into glPrevUserTool.
    ''' Any exception is passed to GeneralErrorNoDialog, and the remaining steps are skipped, so
    ''' glCurrUserTool may stay set.
    ''' </summary>
    Friend Sub CloseDocker()

        Try

            gbShowDocker = False
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            gActiveCAD.RedrawTool()
            gsCmdLine = ""

            modControlArrays.lblCmd.Text = ""
            udtSelFilter.Width = -1
            udtSelFilter.Style = -1
            udtSelFilter.Color = Drawing.Color.Empty
            udtSelFilter.Layer = -1
            udtSelFilter.Kind = -1
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.RedrawTool()
            Select Case glCurrUserTool

                Case 1056, 1067, 1073, 1091, 2032, 2150, 2162, 2164, 2182, 2193, _
                    2214, 2228, 4004
                    ' The position must be read before the Dispose step below, because that step
                    ' releases the same form.
                    udtGlobal.formDockerPt.X = frmDockerOB.Location.X
                    udtGlobal.formDockerPt.Y = frmDockerOB.Location.Y

                Case 2050, 2130, 2136, 2138, 2260
                    udtGlobal.formDockerPt.X = frmDockerMS.Location.X
                    udtGlobal.formDockerPt.Y = frmDockerMS.Location.Y
                Case 1072
                    udtGlobal.formDockerPt.X = frmCalcScale.Location.X
                    udtGlobal.formDockerPt.Y = frmCalcScale.Location.Y

                Case 2030

                    udtGlobal.formDockerPt.X = frmCalc.Location.X
                    udtGlobal.formDockerPt.Y = frmCalc.Location.Y

                Case Else

                    udtGlobal.formDockerPt.X = frmDocker.Location.X
                    udtGlobal.formDockerPt.Y = frmDocker.Location.Y

            End Select
            Select Case glCurrUserTool
                Case 1056, 1067, 1073, 1091, 2032, 2150, 2162, 2164, 2182, 2193, _
                    2214, 2228, 4004
                    frmDockerOB.Dispose()

                Case 2050, 2130, 2136, 2138, 2260
                    frmDockerMS.Dispose()
                Case 1072

                    frmCalcScale.Dispose()

                Case 2030

                    frmCalc.Dispose()
                Case 2161
                    frmObjectInfo.Dispose()
                Case Else

                    frmDocker.Dispose()

            End Select

            Select Case glCurrUserTool
                ' These click-driven tools also abort the engine's pending operation before the
                ' tool id is moved into glPrevUserTool.
                Case 2053, 2082, 2121, 2131, 2150, 2223, 2226, 2240, 2241, 2243

                    gActiveCAD.AbortOperation()

                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                ' Unlike the other branches, this one leaves glCurrUserTool and glPrevUserTool
                ' unchanged and only restores the layer and colour saved in udtObj.
                Case 2182
                    gActiveCAD.SetLayer(-1L, udtObj.Layer)
                    gActiveCAD.SetColor(-1L, udtObj.Color)
                Case Else
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
            End Select
            Settings.UpdateSettings()

            gbShowDocker = False
        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles a status message from the engine. A pending gbSelectFlag is consumed and the message
    ''' is dropped. Otherwise the engine's tool id and state are stored in the module fields, and
    ''' the prompt is set from the state for the current user tool. A state with no case leaves the
    ''' prompt text unchanged.
    ''' </summary>
    Friend Sub CADNewMessage()


        If gbSelectFlag = True Then
            gbSelectFlag = False
            Exit Sub
        End If
        lToolID = gActiveCAD.GetCurrentToolId
        lToolState = gActiveCAD.GetCurrentToolState
        ' When zoom tool 2273 is active and in state 1, its prompt wins and the user-tool prompts
        ' below are skipped. In other states the method falls through to the user tool.
        Select Case glCurrZoomTool
            Case 2273
                lToolState = gActiveCAD.GetCurrentToolState
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1601
                        Exit Sub
                End Select
        End Select
        ' this is for the first user tool
        Select Case glCurrUserTool
            Case 2004
                Select Case lToolState

                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str121
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str122
                End Select
            Case 2020
                Select Case lToolState

                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str201
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str202

                End Select

            Case 2033
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str311
                End Select
            Case 2040
                Select Case lToolState

                    Case 0
                        frmPatterns.lblCmd.Text = My.Resources.str315
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str316
                End Select
            Case 2035
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str321
                End Select

            Case 2031

                Select Case lToolState

                    Case 0
                        frmPatterns.lblCmd.Text = My.Resources.str3151
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str3161
                End Select

            Case 2039

                Select Case lToolState

                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str332
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str331

                End Select

            Case 2110

                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str501
                End Select

            Case 2120

                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str701
                End Select

            Case 2130

                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str825
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str827
                End Select
            Case 2135

                Select Case lToolState

                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str751
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str752
                End Select

            Case 2137

                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str832
                End Select

            Case 2138
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str821
                End Select


            Case 2181

                Select Case lToolState
                    Case 0
                        frmPatterns.lblCmd.Text = My.Resources.str11149
                End Select

            ' Tool 2192 also copies the engine's tool id into glToolID. CADToolComplete compares
            ' that value with CmdID to decide whether to dispose the docker.
            Case 2192
                glToolID = gActiveCAD.GetCurrentToolId
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1101

                End Select
            Case 2195
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1122
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str1123

                End Select
            Case 2194
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1117
                End Select
            Case 2212
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1221
                End Select
            Case 2218
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1236
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str1237
                End Select

            Case 2222
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1291
                    Case 2
                        frmPatterns.lblCmd.Text = My.Resources.str1292


                End Select
            ' The same prompt the zoom branch above sets, used when 2273 is the user tool rather
            ' than the zoom tool.
            Case 2273
                Select Case lToolState
                    Case 1
                        frmPatterns.lblCmd.Text = My.Resources.str1601
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Handles the engine's completion notice for command CmdID. It does nothing while
    ''' gbDockerSelect is set, and it consumes a pending gbSelectFlag the same way CADNewMessage
    ''' does. It clears the prompt when the completed command is the active zoom or snap tool. It
    ''' then ends the current user tool according to which group the tool is in.
    ''' </summary>
    Friend Sub CADToolComplete(ByVal CmdID As Integer)

        Try

            If gbDockerSelect = True Then
                Exit Sub
            End If

            If gbSelectFlag = True Then
                gbSelectFlag = False
                Exit Sub
            End If
            Select Case glCurrZoomTool
                Case 2273
                    If CmdID = glCurrZoomTool Then
                        frmPatterns.lblCmd.Text = ""
                        glCurrZoomTool = 0

                    End If
            End Select
            Select Case glCurrSnapTool
                Case 2220, 2221, 2222
                    If CmdID = glCurrSnapTool Then
                        frmPatterns.lblCmd.Text = ""
                        glCurrZoomTool = 0
                    End If
            End Select

            Select Case glCurrUserTool
                ' In these click-driven tools the engine completion only retires the tool id; the
                ' docker stays open for CloseDocker. VB takes the first matching Case, so 2130 and
                ' 2182 stop here and never reach the disposal branch below.
                Case 1090, 2001, 2053, 2121, 2130, 2131, 2182, 2190, 2198, 2223, _
                    2226, 2229, 2230, 2240, 2243
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                    Exit Sub
                ' Tool 2136 is fully unwound on completion: the operation is aborted, the
                ' selection is cleared, the command and tool state are reset, and the view is
                ' redrawn.
                Case 2136

                    gActiveCAD.AbortOperation()
                    gActiveCAD.DeSelectAll()
                    gActiveCAD.ClearCommand()
                    gActiveCAD.AbortTool()
                    gActiveCAD.RedrawTool()

                    frmPatterns.lblCmd.Text = ""
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                    Exit Sub
                Case Else

                    ' The docker closes only when the completed command matches glToolID. Example:
                    ' tool 2192 sets glToolID from the engine in CADNewMessage, and the matching
                    ' completion then disposes frmDocker and saves settings. If glToolID is 0 and
                    ' CmdID is not, nothing happens.
                    If CmdID = glToolID Then
                        Select Case glCurrUserTool
                            Case 1056, 1067, 1073, 1091, 2032, 2150, 2162, 2164, 2182, 2193, 2214, _
                                2228, 4004
                                frmDockerOB.Dispose()
                            Case 2050, 2130, 2136, 2138, 2260
                                frmDockerMS.Dispose()
                            Case Else

                                frmDocker.Dispose()
                        End Select
                        Settings.UpdateSettings()

                        gbShowDocker = False


                        frmPatterns.lblCmd.Text = ""
                        gActiveCAD.RedrawTool()
                        glPrevUserTool = glCurrUserTool
                        glCurrUserTool = 0
                    End If

            End Select

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors here go to GeneralError instead of GeneralErrorNoDialog as in CloseDocker,
            ' and any step after the failure is skipped.
            GeneralError(ProcName, ex)
        End Try
    End Sub

End Module
