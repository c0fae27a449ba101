''' <summary>
''' Applies the values entered in the docker panels to the drawing held by gActiveCAD. Most handlers
''' follow one path: read a text box on frmDocker, stop with a CustomBox prompt when it is empty,
''' divide lengths by udtGlobal.dUnits to get drawing units, then either set a tool's parameters and
''' start that tool or edit the current selection directly. They finish by closing or hiding the
''' docker and clearing frmPatterns.lblCmd. Selection edits walk the selection with FirstSelected
''' and NextSelected, and symbol edits switch to a symbol's definition section and back to the
''' entity section. The handlers share sMsg and globals such as glCurrUserTool, glToolID, gdpP0,
''' udtText and udtObj.
''' </summary>
Friend Module modDockerEvents
    ''' <summary>
    ''' Holds the prompt text for the current handler; each handler assigns it right before showing
    ''' it with CustomBox, so its value between calls carries no meaning.
    ''' </summary>
    Private sMsg As String

    ''' <summary>
    ''' Changes the selected objects in up to four passes, always in this order: type, width, style,
    ''' color. The type pass uses iCHLayer to decide which kinds may take the new layer or be
    ''' replaced by a symbol, and deselects the rest; the later passes then see only what is still
    ''' selected. At the end the selection is cleared and the user is told if anything was
    ''' deselected.
    ''' </summary>
    Friend Sub ChangePropertiesEvent(ByVal iCHWidth As Integer, ByVal iCHStyle As Integer, _
                                     ByVal iCHLayer As Integer, ByVal iCHColor As Color, _
                                     ByVal bChangeColor As Boolean, ByVal bChangeWidth As Boolean, _
                                     ByVal bChangeStyle As Boolean, ByVal bChangeType As Boolean)
        Dim bContinue As Boolean
        Dim lObjectID As Long = -1
        Dim lKind As Long
        Dim bDeSelect As Boolean
        Dim dpP0 As Point2d
        Dim sSymbolName As String
        Dim iXDataValue As Integer = -1

        ' With nothing selected there is nothing to change, so the user is prompted and no pass
        ' runs.
        If gActiveCAD.IsAnythingSelected = False Then
            sMsg = "Please select objects to change."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        Try
            ' Change entity type
            If bChangeType = True Then
                ' Each target layer admits its own kinds: 1 and 14 admit kinds 1 and 8, 8 admits
                ' kinds 1 to 3 and 8, and 11 admits kinds 1, 3 and 8, while 40, 7 and 49 replace
                ' matching objects with a symbol. Any other iCHLayer value leaves this block doing
                ' nothing but the redraw.
                Select Case iCHLayer
                    Case 1
                        ' The result of First is overwritten at once; only FirstSelected decides
                        ' whether the walk starts.
                        bContinue = gActiveCAD.First(lObjectID)
                        bContinue = gActiveCAD.FirstSelected(lObjectID)
                        ' The loop test only sees the value from FirstSelected or NextSelected.
                        ' Whatever SetSelected and SetXData store in bContinue is overwritten
                        ' before the next test.
                        Do While bContinue = True
                            lKind = gActiveCAD.GetKind(lObjectID)
                            ' The two nested tests let through kind 1 and kind 8; any other kind
                            ' is deselected and skips the changes.
                            If lKind <> 1 Then
                                If lKind <> 8 Then
                                    ' The walk goes on with NextSelected from the object just
                                    ' deselected, and bDeSelect records that the closing message
                                    ' is needed.
                                    bContinue = gActiveCAD.SetSelected(lObjectID, False)
                                    bDeSelect = True
                                    GoTo SkipBoundary
                                End If
                            End If

                            ' Change color and layer
                            gActiveCAD.SetColor(lObjectID, iCHColor)
                            ' Accepted objects get the chosen color as well as the new layer, so
                            ' when bChangeColor is also set the color pass sets it on them a
                            ' second time.
                            gActiveCAD.SetLayer(lObjectID, iCHLayer)
                            ' Set XData DataLayer
                            bContinue = gActiveCAD.SetXData(lObjectID, 5, iXDataValue)
SkipBoundary:
                            bContinue = gActiveCAD.NextSelected(lObjectID)
                        Loop

                    Case 14
                        bContinue = gActiveCAD.First(lObjectID)
                        bContinue = gActiveCAD.FirstSelected(lObjectID)
                        Do While bContinue = True
                            lKind = gActiveCAD.GetKind(lObjectID)
                            If lKind <> 1 Then
                                If lKind <> 8 Then
                                    bContinue = gActiveCAD.SetSelected(lObjectID, False)
                                    bDeSelect = True
                                    GoTo SkipSewLine
                                End If
                            End If

                            ' Change color and layer
                            gActiveCAD.SetColor(lObjectID, iCHColor)
                            gActiveCAD.SetLayer(lObjectID, iCHLayer)
                            ' Set XData DataLayer
                            bContinue = gActiveCAD.SetXData(lObjectID, 5, iXDataValue)
SkipSewLine:
                            bContinue = gActiveCAD.NextSelected(lObjectID)
                        Loop

                    Case 8
                        bContinue = gActiveCAD.First(lObjectID)
                        bContinue = gActiveCAD.FirstSelected(lObjectID)
                        Do While bContinue = True
                            lKind = gActiveCAD.GetKind(lObjectID)
                            ' Accepts kinds 1 to 3 or 8: for kind 2 the first test is false, so it
                            ' is kept; for kind 5 both tests are true and it is deselected.
                            If lKind < 1 Or lKind > 3 Then
                                If lKind <> 8 Then
                                    bContinue = gActiveCAD.SetSelected(lObjectID, False)
                                    bDeSelect = True
                                    GoTo SkipGradeLine
                                End If
                            End If

                            ' Change color and layer
                            gActiveCAD.SetColor(lObjectID, iCHColor)
                            gActiveCAD.SetLayer(lObjectID, iCHLayer)
                            ' Set XData DataLayer
                            bContinue = gActiveCAD.SetXData(lObjectID, 5, iXDataValue)
SkipGradeLine:
                            bContinue = gActiveCAD.NextSelected(lObjectID)
                        Loop

                    Case 11
                        bContinue = gActiveCAD.First(lObjectID)
                        bContinue = gActiveCAD.FirstSelected(lObjectID)
                        Do While bContinue = True
                            lKind = gActiveCAD.GetKind(lObjectID)
                            ' Three nested tests: only kinds 1, 3 and 8 reach the changes.
                            If lKind <> 1 Then
                                If lKind <> 3 Then
                                    If lKind <> 8 Then
                                        bContinue = gActiveCAD.SetSelected(lObjectID, False)
                                        bDeSelect = True
                                        GoTo SkipGradeRef
                                    End If
                                End If
                            End If

                            ' Change color and layer
                            gActiveCAD.SetColor(lObjectID, iCHColor)
                            gActiveCAD.SetLayer(lObjectID, iCHLayer)
                            ' Set XData DataLayer
                            bContinue = gActiveCAD.SetXData(lObjectID, 5, iXDataValue)
SkipGradeRef:
                            bContinue = gActiveCAD.NextSelected(lObjectID)
                        Loop

                    Case 40
                        bContinue = gActiveCAD.First(lObjectID)
                        bContinue = gActiveCAD.FirstSelected(lObjectID)
                        Do While bContinue = True
                            lKind = gActiveCAD.GetKind(lObjectID)
                            ' Matching objects are handed to ChangeRefLines with the symbol name
                            ' DartLeg; unlike the layer cases, no color, layer or XData is set on
                            ' them here.
                            Select Case lKind
                                Case 1
                                    ' Change the refline to a dart leg
                                    bContinue = gActiveCAD.GetPoint(lObjectID, 0, dpP0.X, dpP0.Y)
                                    sSymbolName = "DartLeg"
                                    Call ChangeRefLines(sSymbolName, lObjectID)
                                Case 8
                                    ' Change the object to a dart leg
                                    bContinue = gActiveCAD.GetPoint(lObjectID, 0, dpP0.X, dpP0.Y)
                                    sSymbolName = "DartLeg"
                                    Call ChangeRefLines(sSymbolName, lObjectID)
                                Case Else
                                    bContinue = gActiveCAD.SetSelected(lObjectID, False)
                                    bDeSelect = True
                            End Select
                            bContinue = gActiveCAD.NextSelected(lObjectID)
                        Loop

                    ' Only kind 1 becomes a Grainline symbol here, whereas the DartLeg case above
                    ' also takes kind 8.
                    Case 7
                        bContinue = gActiveCAD.First(lObjectID)
                        bContinue = gActiveCAD.FirstSelected(lObjectID)
                        Do While bContinue = True
                            lKind = gActiveCAD.GetKind(lObjectID)
                            Select Case lKind
                                Case 1
                                    ' Change the refline to a grainline
                                    bContinue = gActiveCAD.GetPoint(lObjectID, 0, dpP0.X, dpP0.Y)
                                    sSymbolName = "Grainline"
                                    Call ChangeRefLines(sSymbolName, lObjectID)
                                Case Else
                                    bContinue = gActiveCAD.SetSelected(lObjectID, False)
                                    bDeSelect = True
                            End Select
                            bContinue = gActiveCAD.NextSelected(lObjectID)
                        Loop

                    Case 49
                        bContinue = gActiveCAD.First(lObjectID)
                        bContinue = gActiveCAD.FirstSelected(lObjectID)
                        Do While bContinue = True
                            lKind = gActiveCAD.GetKind(lObjectID)
                            Select Case lKind
                                Case 1
                                    ' Change the refline to a foldline
                                    bContinue = gActiveCAD.GetPoint(lObjectID, 0, dpP0.X, dpP0.Y)
                                    sSymbolName = "FoldLine"
                                    Call ChangeRefLines(sSymbolName, lObjectID)
                                Case Else
                                    bContinue = gActiveCAD.SetSelected(lObjectID, False)
                                    bDeSelect = True
                            End Select
                            bContinue = gActiveCAD.NextSelected(lObjectID)
                        Loop
                End Select
                ' One redraw after the whole type pass, whichever case ran.
                gActiveCAD.RedrawTool()
            End If

            If bChangeWidth = True Then
                ' The type pass may have deselected every object, so the selection is checked
                ' again before walking it.
                If gActiveCAD.IsAnythingSelected = True Then
                    bContinue = gActiveCAD.FirstSelected(lObjectID)
                    Do While bContinue = True
                        lKind = gActiveCAD.GetKind(lObjectID)
                        ' Kind 14 objects are changed through their symbol definitions.
                        ' Only the definition of the current symbol is changed, and only its width.
                        If lKind = 14 Then
                            ChangeSymbolDefinition(lObjectID, iCHWidth, iCHStyle, iCHColor, False, True, False)
                        Else
                            ' -1 in iCHWidth means leave the width as it is, but only for plain
                            ' objects; a kind 14 object passes iCHWidth to its definition
                            ' unchanged, -1 included.
                            If iCHWidth <> -1 Then
                                gActiveCAD.SetLineWidth(lObjectID, iCHWidth)
                            End If
                        End If
                        bContinue = gActiveCAD.NextSelected(lObjectID)
                    Loop
                End If
            End If

            If bChangeStyle = True Then
                If gActiveCAD.IsAnythingSelected = True Then
                    bContinue = gActiveCAD.FirstSelected(lObjectID)
                    Do While bContinue = True
                        lKind = gActiveCAD.GetKind(lObjectID)
                        If lKind = 14 Then
                            ChangeSymbolDefinition(lObjectID, iCHWidth, iCHStyle, iCHColor, False, False, True)
                        Else
                            ' Same rule as the width pass: -1 skips plain objects only.
                            If iCHStyle <> -1 Then
                                gActiveCAD.SetLineType(lObjectID, iCHStyle)
                            End If
                        End If
                        bContinue = gActiveCAD.NextSelected(lObjectID)
                    Loop
                End If
            End If

            If bChangeColor = True Then
                ' Unlike the width and style passes, this walk is not guarded by
                ' IsAnythingSelected; it starts straight from FirstSelected.
                bContinue = gActiveCAD.FirstSelected(lObjectID)
                Do While bContinue = True
                    lKind = gActiveCAD.GetKind(lObjectID)
                    If lKind = 14 Then
                        ChangeSymbolDefinition(lObjectID, iCHWidth, iCHStyle, iCHColor, True, False, False)
                    Else
                        ' Color has no -1 check, so every plain selected object takes iCHColor.
                        gActiveCAD.SetColor(lObjectID, iCHColor)
                    End If
                    bContinue = gActiveCAD.NextSelected(lObjectID)
                Loop
            End If

            ' The selection is cleared before the message, so changed objects and those deselected
            ' by the type pass alike end unselected.
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            If bDeSelect = True Then
                sMsg = "Some objects selected could not be changed.  These objects were deselected."
                CustomBox(sMsg, MsgBoxOk)
            End If
            iCHLayer = -1
            iCHColor = Color.Empty
            glCurrUserTool = 0
        Catch excep As Exception
            ' Every handler in this module reports exceptions this way, passing its own method
            ' name, taken by reflection, to GeneralError or GeneralErrorNoDialog.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the flagged color, style and width to every object inside the definitions of the
    ''' selected symbols. Each selected object's symbol name picks the definition, so two selected
    ''' objects sharing one symbol edit the same definition twice with the same result.
    ''' </summary>
    Friend Sub ChangeSymbolProperties(ByVal iCHWidth As Integer, ByVal iCHStyle As Integer, ByVal iCHColor As Color, _
                                      ByVal bChangeColor As Boolean, ByVal bChangeWidth As Boolean, ByVal bChangeStyle As Boolean)
        Dim bContinue As Boolean
        Dim lObjectID As Long
        Dim bResult As Boolean
        Dim sSymbolName As String
        Dim bContinueInSymbol As Boolean
        Dim lSelected As Long

        ' Symbols must be edited in the Symbol definition section
        Try
            bContinue = gActiveCAD.FirstSelected(lSelected)
            Do While bContinue = True
                ' No kind is checked here; every selected object is treated as a symbol reference.
                sSymbolName = gActiveCAD.GetSymbolName(lSelected)
                bResult = gActiveCAD.SetDefSection(sSymbolName)
                ' Change all objects in the symbol
                bContinueInSymbol = gActiveCAD.First(lObjectID)
                Do While bContinueInSymbol = True
                    If bChangeColor = True Then
                        gActiveCAD.SetColor(lObjectID, iCHColor)
                    End If
                    If bChangeStyle = True Then
                        gActiveCAD.SetLineType(lObjectID, iCHStyle)
                    End If
                    If bChangeWidth = True Then
                        gActiveCAD.SetLineWidth(lObjectID, iCHWidth)
                    End If
                    bContinueInSymbol = gActiveCAD.Next(lObjectID)
                Loop
                ' The entity section is restored before NextSelected continues the selection walk.
                bResult = gActiveCAD.SetEntitySection()
                bContinue = gActiveCAD.NextSelected(lSelected)
            Loop
        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the flagged changes to every object inside the definition of one symbol, then
    ''' returns to the entity section at that symbol, so a walk over the selection goes on after it.
    ''' </summary>
    Private Sub ChangeSymbolDefinition(ByVal lSymbolID As Long, ByVal iCHWidth As Integer, ByVal iCHStyle As Integer, _
                                       ByVal iCHColor As Color, ByVal bChangeColor As Boolean, _
                                       ByVal bChangeWidth As Boolean, ByVal bChangeStyle As Boolean)
        Dim lObjectID As Long
        Dim bContinueInSymbol As Boolean

        gActiveCAD.SetDefSection(gActiveCAD.GetSymbolName(lSymbolID))
        ' With the definition section active, First and Next walk the objects of that symbol's
        ' definition, not the drawing's entities.
        bContinueInSymbol = gActiveCAD.First(lObjectID)
        Do While bContinueInSymbol = True
            If bChangeColor = True Then
                gActiveCAD.SetColor(lObjectID, iCHColor)
            End If
            If bChangeStyle = True Then
                gActiveCAD.SetLineType(lObjectID, iCHStyle)
            End If
            If bChangeWidth = True Then
                gActiveCAD.SetLineWidth(lObjectID, iCHWidth)
            End If
            bContinueInSymbol = gActiveCAD.Next(lObjectID)
        Loop
        gActiveCAD.SetEntitySection()
        gActiveCAD.SetCurrentEntity(lSymbolID)
    End Sub

    ''' <summary>
    ''' Starts the copy tool with the number of copies typed in txtCO, with the tool's own dialogs
    ''' turned off, and hides the docker while the tool runs.
    ''' </summary>
    Friend Sub CopyObjectsEvent()
        Dim iCopies As Integer = 0

        Try
            If frmDocker.txtCO.Text = vbNullString Then
                sMsg = My.Resources.str323
                GoTo CustomBox1
            End If
            ' CInt rounds halves to even, so 2.5 gives 2 and 3.5 gives 4; text that is not a
            ' number throws and goes to GeneralError.
            iCopies = CInt(frmDocker.txtCO.Text)
            ' CopyTool is started first and the dialog switch and copy count are set after it;
            ' glToolID keeps the id of the tool that is then current.
            gActiveCAD.CopyTool()
            gActiveCAD.SetUseToolDialogs(False)
            gActiveCAD.SetToolNumCopies(iCopies)
            glToolID = gActiveCAD.GetCurrentToolId
            frmDocker.Hide()
            frmPatterns.lblCmd.Text = My.Resources.str320

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try
        ' This Exit Sub keeps the normal path, and the path out of the Catch, from falling into
        ' the prompt below; only the GoTo from the empty-box check reaches it.
        Exit Sub

CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Runs DartTransfer with the amount in txtDT and the chosen rotate direction, where -1 means
    ''' no direction was picked. The amount is passed as typed, without division by
    ''' udtGlobal.dUnits.
    ''' </summary>
    Friend Sub DartTransferEvent(ByVal iRotateDirection As Integer)
        Dim dDartX As Double

        Try
            If frmDocker.txtDT.Text = vbNullString Then
                sMsg = My.Resources.str406
                GoTo CustomBox1
            ElseIf iRotateDirection = -1 Then
                sMsg = My.Resources.str407
                GoTo CustomBox1
            ElseIf CheckForSelected() = True Then
                dDartX = CDbl(frmDocker.txtDT.Text)
                DartTransfer(dDartX, iRotateDirection)
                frmPatterns.lblCmd.Text = vbNullString
            Else
                Exit Sub
            End If

            frmDocker.optDT0.Checked = False
            frmDocker.optDT1.Checked = False
            ' After a transfer the direction options are cleared and the amount goes back to 100
            ' for the next use.
            frmDocker.txtDT.Text = "100"
            Call CADMouseEvents.CloseDocker()
            Exit Sub

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Runs LocatePointTool for type 0 or 1, each with its own text box. Type 0 divides the entry
    ''' by udtGlobal.dUnits and remembers it in gdPrevLocateDist; type 1 passes it as typed.
    ''' </summary>
    Friend Sub LocatePointsEvent(ByVal iLocatePointType As Integer)
        Dim dLocateD As Double = 0

        Try
            Select Case iLocatePointType
                Case 0 ' Cursor
                    If frmDocker.txtLP0.Text = vbNullString Then
                        sMsg = My.Resources.str713
                        GoTo CustomBox1
                    End If
                    ' gdPrevLocateDist keeps the value as typed, before the unit division; with
                    ' dUnits of 2 an entry of 5 passes 2.5 to the tool but stores 5.
                    dLocateD = CDbl(frmDocker.txtLP0.Text) / udtGlobal.dUnits
                    gdPrevLocateDist = CDbl(frmDocker.txtLP0.Text)

                Case 1 ' Line
                    If frmDocker.txtLP1.Text = vbNullString Then
                        sMsg = My.Resources.str713
                        GoTo CustomBox1
                    End If
                    dLocateD = CDbl(frmDocker.txtLP1.Text)
            End Select

            ' For any type other than 0 or 1 no box is read and LocatePointTool gets a distance of
            ' 0.
            Call LocatePointTool(dLocateD, iLocatePointType)
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Sets both chamfer distances from txtMT0 and txtMT1 and starts the chamfer tool; an empty box
    ''' gets the same prompt and takes the focus.
    ''' </summary>
    Friend Sub MitreEvent()
        Dim dChamferDist1 As Double
        Dim dChamferDist2 As Double

        Try
            If frmDocker.txtMT0.Text = vbNullString Then
                sMsg = My.Resources.str833
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtMT0.Focus()
                Exit Sub
            End If

            If frmDocker.txtMT1.Text = vbNullString Then
                sMsg = My.Resources.str833
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtMT1.Focus()
                Exit Sub
            End If
            ' Each distance is divided by udtGlobal.dUnits; with dUnits of 10 an entry of 5 gives
            ' 0.5.
            dChamferDist1 = CDbl(frmDocker.txtMT0.Text) / udtGlobal.dUnits
            dChamferDist2 = CDbl(frmDocker.txtMT1.Text) / udtGlobal.dUnits

            frmPatterns.lblCmd.Text = My.Resources.str831
            ' The distances are set before ChamferTool is started, and the docker is not closed
            ' here.
            gActiveCAD.SetChamferDist1(dChamferDist1)
            gActiveCAD.SetChamferDist2(dChamferDist2)
            gActiveCAD.ChamferTool()

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Moves a dart point by the txtMD distance, converted to drawing units, then closes the
    ''' docker.
    ''' </summary>
    Friend Sub MoveDartPointEvent()
        Dim dDartD As Double

        Try
            If frmDocker.txtMD.Text = vbNullString Then
                sMsg = My.Resources.str805
                GoTo CustomBox1
            End If
            dDartD = CDbl(frmDocker.txtMD.Text) / udtGlobal.dUnits
            MoveDartPoint(dDartD)
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Starts the fixed distance offset tool with the txtOF distance in drawing units, keeping the
    ''' typed value in gdPrevOffsetDist.
    ''' </summary>
    Friend Sub OffsetEvent()
        Dim dOffsetD As Double = 0
        Dim lToolID As Long = -1
        Dim lToolState As Long = -1

        Try
            If frmDocker.txtOF.Text = vbNullString Then
                sMsg = My.Resources.str902
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtOF.Focus()
                Exit Sub
            End If
            ' The typed value is stored before the unit division, as in LocatePointsEvent.
            gdPrevOffsetDist = CDbl(frmDocker.txtOF.Text)
            dOffsetD = CDbl(frmDocker.txtOF.Text) / udtGlobal.dUnits
            frmPatterns.lblCmd.Text = My.Resources.str901
            gActiveCAD.FixedDistOffsetTool(dOffsetD)

            lToolID = gActiveCAD.GetCurrentToolId
            lToolState = gActiveCAD.GetCurrentToolState

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Starts the radial copy tool with a span angle and a number of copies, both required, and
    ''' hides the docker while the tool runs.
    ''' </summary>
    Friend Sub RadialCopyEvent()
        Dim dRadCopyDeg As Double = 0
        Dim iCopies As Integer = 0

        Try
            If frmDocker.txtRCDeg.Text = vbNullString Then
                sMsg = My.Resources.str952
                GoTo CustomBox1
            End If
            If frmDocker.txtRCCopies.Text = vbNullString Then
                sMsg = My.Resources.str953
                GoTo CustomBox1
            End If

            ' The span angle is taken in degrees as typed; unlike the length boxes it is not
            ' divided by udtGlobal.dUnits.
            dRadCopyDeg = CDbl(frmDocker.txtRCDeg.Text)
            iCopies = CInt(frmDocker.txtRCCopies.Text)

            gActiveCAD.RadialCopyTool()
            gActiveCAD.SetUseToolDialogs(False)
            gActiveCAD.SetRadCopySpanAngle(dRadCopyDeg)
            gActiveCAD.SetRadCopyNumCopies(iCopies)
            glToolID = gActiveCAD.GetCurrentToolId
            frmDocker.Hide()
            frmPatterns.lblCmd.Text = My.Resources.str951

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Rotates the selection about gdpP0 by a typed angle in degrees, or, when none is typed, by
    ''' one of seven preset angles picked by iRotateDirection.
    ''' </summary>
    Friend Sub RotateByAngleEvent(ByVal iRotateDirection As Integer)
        Dim dDegree As Double = 0

        Try
            ' A typed angle wins over the direction; because AndAlso stops at an empty box, CDbl
            ' only runs on text, and a typed 0 falls through to the presets. Text that is not a
            ' number throws.
            If frmDocker.txtRA.Text <> vbNullString AndAlso CDbl(frmDocker.txtRA.Text) <> 0 Then
                dDegree = CDbl(frmDocker.txtRA.Text)
            ElseIf iRotateDirection = -1 Then
                sMsg = "Please enter rotate direction"
                GoTo CustomBox1
            Else
                ' Presets step by 45 degrees: direction n gives 45 × (n + 1), so 2 gives 135 and 6
                ' gives 315. A value outside 0 to 6 leaves the angle at 0.
                Select Case iRotateDirection
                    Case 0
                        dDegree = 45
                    Case 1
                        dDegree = 90
                    Case 2
                        dDegree = 135
                    Case 3
                        dDegree = 180
                    Case 4
                        dDegree = 225
                    Case 5
                        dDegree = 270
                    Case 6
                        dDegree = 315
                End Select
            End If

            dDegree = DEG2RAD(dDegree)
            ' With nothing selected nothing turns, but the redraw, docker close and tool reset
            ' still run.
            If gActiveCAD.IsAnythingSelected = True Then
                RotateSelectedBP(gdpP0, dDegree)
            End If
            gActiveCAD.RedrawTool()
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString
            glCurrUserTool = 0
        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Rotates the selection about gdpP0 by an angle that CalcRotationAngle derives from the txtRU
    ''' distance in drawing units; direction 1 turns one way and direction 0 the other.
    ''' </summary>
    Friend Sub RotateByUnitsEvent(ByVal iRotateDirection As Integer)
        Dim dUnits As Double = 0
        Dim dAngle As Double = 0

        Try
            If frmDocker.txtRU.Text = vbNullString Then
                sMsg = My.Resources.str1115
                GoTo CustomBox1
            End If

            dUnits = CDbl(frmDocker.txtRU.Text) / udtGlobal.dUnits
            If iRotateDirection = 1 Then
                dAngle = CalcRotationAngle(dUnits)
                ' Subtracting the angle twice from itself negates it: 0.3 - 0.3 - 0.3 = -0.3.
                dAngle = dAngle - dAngle - dAngle
            Else
                If iRotateDirection = 0 Then
                    dAngle = CalcRotationAngle(dUnits)
                End If
            End If
            ' Any direction other than 0 or 1 leaves the angle at 0. There is no selection check
            ' here, unlike RotateByAngleEvent.
            RotateSelectedBP(gdpP0, dAngle)
            gActiveCAD.RedrawTool()
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString
            glCurrUserTool = 0
        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Creates a seam allowance of the txtSL width from the selected objects, mitred or not as
    ''' bSeamMitre says, then clears the selection and closes the docker.
    ''' </summary>
    Friend Sub SeamAllowanceEvent(ByVal bSeamMitre As Boolean)
        Dim dSeamAllowance As Double = 0
        Dim lToolID As Long = -1
        Dim lToolState As Long = -1

        Try
            If frmDocker.txtSL.Text = vbNullString Then
                sMsg = My.Resources.str902
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtSL.Focus()
                Exit Sub
            End If
            dSeamAllowance = CDbl(frmDocker.txtSL.Text) / udtGlobal.dUnits
            ' The seam allowance layer and color are set ahead of CreateSeamAllowanceFromSelected,
            ' the call that builds the new objects.
            gActiveCAD.SetSeamAllowanceLayer(1)
            gActiveCAD.SetSeamAllowanceColor(colBoundary)
            gActiveCAD.CreateSeamAllowanceFromSelected(dSeamAllowance, bSeamMitre)
            gActiveCAD.RedrawTool()
            lToolID = gActiveCAD.GetCurrentToolId
            lToolState = gActiveCAD.GetCurrentToolState
            gActiveCAD.DeSelectAll()
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Removes every selected object not on layer 14 from the selection and tells the user once if
    ''' any were removed; objects on layer 14 stay selected.
    ''' </summary>
    Friend Sub DeselectInvalidObjects()
        Dim bContinue As Boolean
        Dim lObjectID As Long = -1
        Dim lLayer As Long
        Dim bDeselect As Boolean

        Try
            bContinue = gActiveCAD.First(lObjectID)
            bContinue = gActiveCAD.FirstSelected(lObjectID)
            Do While bContinue = True
                lLayer = gActiveCAD.GetLayer(lObjectID)
                ' The test is on the layer, not the kind, unlike the type pass in
                ' ChangePropertiesEvent.
                If lLayer <> 14 Then
                    bContinue = gActiveCAD.SetSelected(lObjectID, False)
                    bDeselect = True
                End If
                bContinue = gActiveCAD.NextSelected(lObjectID)
            Loop
            If bDeselect = True Then
                sMsg = "Seam allowances can only be added to sew lines.  Some objects were deselected."
                CustomBox(sMsg, MsgBoxOk)
            End If

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Splits objects with SegmentObjects into the whole number of segments typed in txtSG, then
    ''' closes the docker.
    ''' </summary>
    Friend Sub SegmentEvent()
        Dim iSegments As Integer

        Try
            If frmDocker.txtSG.Text = vbNullString Then
                sMsg = "Please enter the number of segments."
                GoTo CustomBox1
            End If

            iSegments = CInt(frmDocker.txtSG.Text)
            Call SegmentObjects(iSegments)
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Turns the object returned by Last by 180 degrees about gdpP0 and leaves nothing selected.
    ''' SquareLineEvent draws its line from gdpP0, so when that line is the last object this puts it
    ''' on the other side of gdpP0.
    ''' </summary>
    Friend Sub FlipSquareLine()
        Dim lObjectID As Long = -1
        Dim dAngle As Double

        ' The selection is cleared first so that only the last object is rotated.
        gActiveCAD.DeSelectAll()
        gActiveCAD.Last(lObjectID)
        gActiveCAD.SetSelected(lObjectID, True)
        dAngle = (DEG2RAD(180))
        If gActiveCAD.IsAnythingSelected = True Then
            RotateSelectedBP(gdpP0, dAngle)
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
    End Sub

    ''' <summary>
    ''' Draws a line of the txtSQ length from gdpP0 at 90 degrees, taking a point of the entity
    ''' glEHandle0 as reference, then resets txtSQ for the next use.
    ''' </summary>
    Friend Sub SquareLineEvent(ByVal iRotateDirection As Integer)
        Dim dSquareD As Double = 0
        Dim dAngle As Double = 0

        Try
            ' Turned off menu items for rotate option
            iRotateDirection = 0
            If frmDocker.txtSQ.Text = vbNullString Then
                sMsg = My.Resources.str1303
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
            dAngle = DEG2RAD(90)
            dSquareD = CDbl(frmDocker.txtSQ.Text) / udtGlobal.dUnits
            ' Point 1 of the entity is used unless it coincides with gdpP0; then point 0 is taken
            ' instead, so an entity whose point 1 is gdpP0 is measured from its other point.
            Call GetPointBP(glEHandle0, 1, gdpP1)
            If gdpP1.X = gdpP0.X And gdpP1.Y = gdpP0.Y Then
                Call GetPointBP(glEHandle0, 0, gdpP1)
            End If
            ' Locate writes into gdpP2 from gdpP0, gdpP1 and the distance; LinePt then reads gdpP2
            ' as its reference and overwrites it with its own result, using the 90 degree angle
            ' and the same distance.
            Locate(gdpP0, gdpP1, dSquareD, gdpP2)
            LinePt(gdpP0, gdpP2, dSquareD, dAngle, gdpP2)
            AddLineBP(gdpP0, gdpP2)
            frmPatterns.lblCmd.Text = vbNullString
            gActiveCAD.DeSelectAll()
            ' For iUnits 1 the box is reset to 0.25 × dUnits, which the next run divides back to
            ' 0.25 drawing units; iUnits 0 gets the text .25.
            Select Case udtGlobal.iUnits
                Case 0
                    frmDocker.txtSQ.Text = ".25"
                Case 1
                    frmDocker.txtSQ.Text = (0.25 * udtGlobal.dUnits).ToString
            End Select

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the object property settings from frmDockerOB, optionally saves them as defaults,
    ''' applies them through the CAD control with id -1, mirrors them on the frmPatterns toolbar,
    ''' and disposes the form.
    ''' </summary>
    Friend Sub PropertiesEvent()
        Try
            ' Only the color is read from the form here; width and style come from udtObj as they
            ' already stand.
            udtObj.Color = frmDockerOB.cboColorEdit.Color
            If frmDockerOB.chkOPDefaults.Checked = True Then
                ' Settings are saved only when the defaults box is ticked; the properties are
                ' applied either way.
                Settings.UpdateSettings()
            End If
            gActiveCAD.SetColor(-1, udtObj.Color)
            gActiveCAD.SetLineWidth(-1, udtObj.Width)
            gActiveCAD.SetLineType(-1, udtObj.Style)
            'Change the toolbar
            frmPatterns.sbColorEdit.EditValue = udtObj.Color
            ' The width combo value is the 0 to 4 width index, as udtObj.Width holds it.
            frmPatterns.sbcboWidth.EditValue = udtObj.Width
            ' The line type combo shows the ricboStyle item at the index GetLineStyle returns.
            frmPatterns.sbcboLineType.EditValue = ricboStyle.Items(GetLineStyle())
            ' This disposes the default form instance. The next reference to frmDockerOB gets a new
            ' form.
            frmDockerOB.Dispose()
            glCurrUserTool = 0

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Scales the selection by percentages in txtSZ0 for X and txtSZ1 for Y, shrinking for
    ''' direction 1 and growing for direction 2, about the center of the first selected object.
    ''' </summary>
    Friend Sub ScaleEvent(ByVal iScaleDirection As Integer)
        Dim dpFactor As Point2d
        Dim lObjectID As Long = -1
        Dim lKind As Long

        Try
            Select Case iScaleDirection
                Case 1
                    ' Direction 1 turns a percentage into a factor below one: 10 gives (100 - 10)
                    ' / 100 = 0.9. Direction 2 gives (100 + 10) / 100 = 1.1.
                    dpFactor.X = ((100 - CDbl(frmDocker.txtSZ0.Text)) / 100)
                    dpFactor.Y = ((100 - CDbl(frmDocker.txtSZ1.Text)) / 100)
                Case 2
                    dpFactor.X = ((100 + CDbl(frmDocker.txtSZ0.Text)) / 100)
                    dpFactor.Y = ((100 + CDbl(frmDocker.txtSZ1.Text)) / 100)
            End Select

            If gActiveCAD.IsAnythingSelected = True Then
                gActiveCAD.FirstSelected(lObjectID)
                lKind = gActiveCAD.GetKind(lObjectID)
                ' The center comes from the first selected object only and is written into gdpP0,
                ' about which the whole selection is then scaled.
                gActiveCAD.ComputeCenter(lObjectID, gdpP0.X, gdpP0.Y)
                ScaleSelectedBP(gdpP0, dpFactor)
                gActiveCAD.RedrawTool()
            End If

            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Ends a docker selection step: clears gbDockerSelect, hides the docker and goes back to the
    ''' tool that was active before, glPrevUserTool.
    ''' </summary>
    Friend Sub SelectionEvent()

        gbDockerSelect = False
        frmDocker.Hide()
        glCurrUserTool = glPrevUserTool
        ' Tools 2053, 2223 and 2226 need the docker again, so it is shown with their own prompt;
        ' any other tool goes through ProcessCommands.
        Select Case glCurrUserTool
            Case 2053
                frmPatterns.lblCmd.Text = My.Resources.str405
                ' The docker form has to be shown for this type of object
                Call CADMouseEvents.ShowDocker()
            Case 2223
                ' The docker form has to be shown for this type of object
                frmPatterns.lblCmd.Text = My.Resources.str1252
                Call CADMouseEvents.ShowDocker()
            Case 2226
                frmPatterns.lblCmd.Text = My.Resources.str1243
                Call CADMouseEvents.ShowDocker()
            Case Else
                Call ProcessCommands()
        End Select
    End Sub

    ''' <summary>
    ''' Runs SlashMove with the txtSS distance in drawing units and the chosen slash direction; an
    ''' empty box or a direction of -1 gets a prompt.
    ''' </summary>
    Friend Sub SlashSpreadEvent(ByVal iSlashDirection As Integer)
        Dim dSlashS As Double = 0

        Try
            If frmDocker.txtSS.Text = vbNullString Then
                sMsg = My.Resources.str1253
                GoTo CustomBox1
            ElseIf iSlashDirection = -1 Then
                sMsg = My.Resources.str1254
                GoTo CustomBox1
            End If
            dSlashS = CDbl(frmDocker.txtSS.Text) / udtGlobal.dUnits

            Call SlashMove(dSlashS, iSlashDirection)
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Same checks as SlashSpreadEvent, with txtSV and SlashPivot.
    ''' </summary>
    Friend Sub SlashPivotEvent(ByVal iSlashDirection As Integer)
        Dim dSlash As Double = 0

        Try
            If frmDocker.txtSV.Text = vbNullString Then
                sMsg = My.Resources.str1244
                GoTo CustomBox1
            ElseIf iSlashDirection = -1 Then
                sMsg = My.Resources.str1245
                GoTo CustomBox1
            End If
            dSlash = CDbl(frmDocker.txtSV.Text) / udtGlobal.dUnits
            Call SlashPivot(dSlash, iSlashDirection)
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try

        Exit Sub
CustomBox1:
        CustomBox(sMsg, MsgBoxOk)
    End Sub

    ''' <summary>
    ''' Changes font, height, angle and color of the selected text objects, each property only when
    ''' its control holds a value, and moves them to layer 15.
    ''' </summary>
    Friend Sub TextChangeEvent()
        Dim bContinue As Boolean
        Dim lObject As Long = -1
        Dim lKind As Long
        Dim bChangeColor As Boolean
        Dim bChangeFont As Boolean
        Dim bChangeHeight As Boolean
        Dim bChangeAngle As Boolean

        Try
            ' A color left at white counts as no color change.
            If frmDocker.cboTEColorEdit.Color <> Color.White Then
                udtText.TextColor = frmDocker.cboTEColorEdit.Color
                bChangeColor = True
            End If

            If frmDocker.cboTEChangeFont.Text <> vbNullString Then
                udtText.FontName = Trim(frmDocker.cboTEChangeFont.Text)
                bChangeFont = True
            End If

            If frmDocker.cboTEChangeHeight.Text <> vbNullString Then
                ' Height is converted to drawing units and the angle, typed in degrees, is
                ' converted by ToRadians; both stay in udtText after the call.
                udtText.TextHeight = CDbl(frmDocker.cboTEChangeHeight.Text) / udtGlobal.dUnits
                bChangeHeight = True
            End If

            If frmDocker.txtTEChangeRotation.Text <> vbNullString Then
                udtText.TextAngle = CDbl(frmDocker.txtTEChangeRotation.Text)
                udtText.TextAngle = gActiveCAD.ToRadians(udtText.TextAngle)
                bChangeAngle = True
            End If

            bContinue = gActiveCAD.First(lObject)
            bContinue = gActiveCAD.FirstSelected(lObject)
            Do While bContinue = True
                lKind = gActiveCAD.GetKind(lObject)
                ' Only kind 7 objects are changed; other selected objects are skipped and stay
                ' selected, unlike ChangePropertiesEvent, which deselects them.
                If lKind = 7 Then
                    If bChangeFont = True Then
                        gActiveCAD.SetTextFont(lObject, udtText.FontName)
                    End If
                    If bChangeHeight = True Then
                        gActiveCAD.SetTextHeight(lObject, udtText.TextHeight)
                    End If
                    If bChangeAngle = True Then
                        gActiveCAD.SetTextAngle(lObject, udtText.TextAngle)
                    End If
                    If bChangeColor = True Then
                        gActiveCAD.SetColor(lObject, udtText.TextColor)
                    End If
                    ' The layer is set to 15 for every kind 7 object, even when no property flag
                    ' is set.
                    gActiveCAD.SetLayer(lObject, 15)
                End If
                bContinue = gActiveCAD.NextSelected(lObject)
            Loop

            ' Both the tool id and the user tool are reset before the docker closes.
            glToolID = 0
            glCurrUserTool = 0
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Aligns the selection again from stored alignment points, ending on gdpAlignPt0 and
    ''' gdpAlignPt1, then clears gbUnAlignSelected.
    ''' </summary>
    Friend Sub UnAlignEvent()
        Try
            ' Erased objects are purged before the selection is moved.
            gActiveCAD.PurgeErased()
            ' The first point pair depends on the alignment tool last used: 2002 and 2003 use
            ' gdpAlignPt0 with gdpAlignPt3, every other tool gdpAlignPt2 with gdpAlignPt3; the
            ' second pair is always gdpAlignPt0 and gdpAlignPt1.
            Select Case glPrevAlignTool
                Case 2002, 2003
                    Call AlignSelectedBP(gdpAlignPt0, gdpAlignPt3, gdpAlignPt0, gdpAlignPt1)
                Case Else
                    Call AlignSelectedBP(gdpAlignPt2, gdpAlignPt3, gdpAlignPt0, gdpAlignPt1)
            End Select

            gbUnAlignSelected = False
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Sets lCHWidth on every object inside the definition of each selected object's symbol, with
    ''' the same section switching as ChangeSymbolProperties; no -1 check is made, so the value is
    ''' applied as passed.
    ''' </summary>
    Friend Sub ChangeSymbolWidth(ByVal lCHWidth As Integer)
        Dim lObjectID As Long = -1
        Dim bResult As Boolean
        Dim sSymbolName As String
        Dim bContinueInSymbol As Boolean
        Dim lSelected As Long = -1
        Dim bContinue As Boolean

        ' Symbols must be edited in the Symbol definition section
        Try
            bContinue = gActiveCAD.FirstSelected(lSelected)

            Do While bContinue = True
                sSymbolName = gActiveCAD.GetSymbolName(lSelected)
                bResult = gActiveCAD.SetDefSection(sSymbolName)
                bContinueInSymbol = gActiveCAD.First(lObjectID)

                Do While bContinueInSymbol = True
                    gActiveCAD.SetLineWidth(lObjectID, lCHWidth)
                    bContinueInSymbol = gActiveCAD.Next(lObjectID)
                Loop

                bResult = gActiveCAD.SetEntitySection()
                bContinue = gActiveCAD.NextSelected(lSelected)
            Loop

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a fold out of the txtFD distance in drawing units in the chosen direction; an empty
    ''' box or a direction of -1 gets a prompt and stops.
    ''' </summary>
    Friend Sub FoldOutEvent(ByVal iFoldDirection As Integer)
        Dim dFoldOutD As Double

        Try
            If frmDocker.txtFD.Text = vbNullString Then
                sMsg = My.Resources.str454
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtFD.Focus()
                Exit Sub
            ElseIf iFoldDirection = -1 Then
                sMsg = "Please select fold out direction"
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
            dFoldOutD = CDbl(frmDocker.txtFD.Text) / udtGlobal.dUnits

            Call CreateFoldOut(dFoldOutD, iFoldDirection)
            Call CADMouseEvents.CloseDocker()
            frmPatterns.lblCmd.Text = vbNullString

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets the fillet radius from txtRN in drawing units before starting the fillet tool, and
    ''' keeps its id in glToolID; the docker is not closed here.
    ''' </summary>
    Friend Sub RoundingEvent()
        Dim dFilletR As Double = 0

        Try
            If frmDocker.txtRN.Text = vbNullString Then
                sMsg = My.Resources.str1124
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtRN.Focus()
                Exit Sub
            End If
            dFilletR = CDbl(frmDocker.txtRN.Text) / udtGlobal.dUnits

            gActiveCAD.SetFilletRadius(dFilletR)
            gActiveCAD.FilletTool()
            glToolID = gActiveCAD.GetCurrentToolId
            frmPatterns.lblCmd.Text = My.Resources.str1121

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets the text and height used for a dimension from txtSK and txtSKTextHeight; both boxes are
    ''' required.
    ''' </summary>
    Friend Sub SpecEvent()
        Dim sSpec As String

        Try
            If frmDocker.txtSK.Text = vbNullString Then
                sMsg = "Please enter measurement."
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtSK.Focus()
                Exit Sub
            End If

            If frmDocker.txtSKTextHeight.Text = vbNullString Then
                sMsg = "Please enter text height."
                CustomBox(sMsg, MsgBoxOk)
                frmDocker.txtSKTextHeight.Focus()
                Exit Sub
            End If

            ' The measurement goes in as typed text with no number conversion, while the height is
            ' divided by udtGlobal.dUnits and kept in udtText.DimTextHeight; both calls pass -1 as
            ' the id.
            sSpec = frmDocker.txtSK.Text
            udtText.DimTextHeight = CDbl(frmDocker.txtSKTextHeight.Text) / udtGlobal.dUnits
            gActiveCAD.SetDimTextHeight(-1, udtText.DimTextHeight)
            gActiveCAD.SetDimOverwriteString(-1, sSpec)

        Catch excep As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
            Exit Sub
        End Try
    End Sub
End Module
