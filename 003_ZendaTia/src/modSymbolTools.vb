''' <summary>
''' Places and edits pattern symbols in the drawing held by gActiveCAD, driven by the controls on
''' frmDockerOB. LoadSymbols fills the cboYP combo with fixed entries plus the .sym file names found
''' by GetSymbolFiles. DrawSymbols later reads the combo text and the length, diameter, copies,
''' offset and direction boxes, divides distances by udtGlobal.dUnits, and hands them to
''' DrawGrainline, DrawButtonhole, DrawCircleSymbols, DrawPlaceOnFold or a SymbolPlace loop. The
''' four Draw helpers add lines or circles starting at the global point gdpP0, select them, and turn
''' that selection into a new numbered symbol definition before deselecting. The flip, rotate,
''' scale, tilt and fill routines act on selected entities whose kind is 14, while ChangeDrillHoles
''' and ChangeRefLines set the layer, color and XData slot 5 code of a given handle.
''' </summary>
Module modSymbolTools

    ''' <summary>
    ''' Holds the prompt text passed to CustomBox; each method sets it just before the call, so its
    ''' earlier value never matters.
    ''' </summary>
    Private sMsg As String = ""
    ''' <summary>
    ''' Receives what CustomBox returns; every method here exits or carries on straight after the
    ''' prompt without branching on it.
    ''' </summary>
    Private iResponse As Integer = 0

    ''' <summary>
    ''' Rebuilds the cboYP list in two parts: seven fixed entries first, then one entry per .sym
    ''' file, so DrawSymbols can tell built-in shapes from file symbols by their text.
    ''' </summary>
    Friend Sub LoadSymbols()

        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim sSymbol As String = ""
        Dim iLenString As Integer = 0
        Dim iNumExt As Integer = 0

        ' Clearing first keeps repeated calls from stacking duplicate entries in the combo.
        frmDockerOB.cboYP.Properties.Items.Clear()

        With frmDockerOB
            ' DrawSymbols matches entries by their text, not their position, so their order only
            ' affects what the user sees.
            .cboYP.Properties.Items.Add(My.Resources.str11091)
            .cboYP.Properties.Items.Add(My.Resources.str11096)
            .cboYP.Properties.Items.Add(My.Resources.str11092)
            .cboYP.Properties.Items.Add(My.Resources.str11093)
            ' These two are literals because DrawSymbols' Case labels use the same strings;
            ' renaming one means renaming the matching Case and the symbol name built from it.
            .cboYP.Properties.Items.Add("One-way Grain")
            .cboYP.Properties.Items.Add("Two-way Grain")
            .cboYP.Properties.Items.Add(My.Resources.str11095)
        End With

        'go get the file names and populate the list
        Call GetSymbolFiles()

        ' GetSymbolFiles has just refilled lstSymbolFiles, so this count covers only the .sym
        ' files in the folder.
        i = frmDockerOB.lstSymbolFiles.Items.Count

        ' With no symbol files the combo keeps only the seven fixed entries.
        If i > 0 Then
            Dim sSymbolNames(i) As String
            With frmDockerOB
                For j = 0 To i - 1
                    ' Each item is read by making it the selection, so when the loop ends the last
                    ' file in the list is left selected.
                    .lstSymbolFiles.SelectedIndex = j
                    sSymbol = .lstSymbolFiles.SelectedItem.ToString
                    'strip file extension off
                    iLenString = InStrRev(sSymbol, ".")
                    ' InStrRev gives the position of the last dot, so only the final extension is
                    ' cut: for "Heart.sym" it returns 6, iNumExt is 5 and Mid keeps "Heart".
                    ' GetSymbolFiles admits only .sym names, so a dot is always present.
                    iNumExt = iLenString - 1
                    sSymbol = Mid(sSymbol, 1, iNumExt)
                    ' The trimmed name becomes a combo entry that DrawSymbols' Case Else passes
                    ' unchanged to SymbolPlace as the symbol name.
                    .cboYP.Properties.Items.Add(Trim(sSymbol))
                Next j
            End With

        End If

    End Sub

    ''' <summary>
    ''' Fills lstSymbolFiles with the names of the .sym files in the Patterns\Symbols folder under
    ''' gsSystemPath, where placing and deleting look for them.
    ''' </summary>
    Friend Sub GetSymbolFiles()

        Dim sFileName As String
        Dim sList() As String
        ' Directory.GetFiles lists only this folder, not its subfolders, so symbol files must sit
        ' directly in Patterns\Symbols.
        Dim sSymPath As String = gsSystemPath & "\Patterns\Symbols"
        Try
            ' If the folder is missing or unreadable GetFiles throws before the Clear below runs,
            ' so the list keeps whatever entries it held before.
            sList = IO.Directory.GetFiles(sSymPath)

            frmDockerOB.lstSymbolFiles.Items.Clear()

            '// Loop through the List array, adding
            '// each valid file to the list box ...
            For Each sFileName In sList
                ' FileInfo splits the path; Name keeps the extension, which LoadSymbols strips
                ' later.
                Dim FI As New System.IO.FileInfo(sFileName)
                Dim FO As String = FI.Name
                'only symbol files are listed
                If FI.Extension.ToLower = ".sym" Then
                    ' The extension is lower-cased before the test, so ".SYM" and ".Sym" files are
                    ' listed too.
                    frmDockerOB.lstSymbolFiles.Items.Add(FO)
                    sFileName = Nothing
                End If
            Next

        Catch e As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The method's name is found at run time by reflection and sent with the exception to
            ' GeneralErrorNoDialog, unlike the GeneralError used by the other methods here.
            Call GeneralErrorNoDialog(sProcName, e)
        End Try


    End Sub

    ''' <summary>
    ''' Reads the cboYP text, checks that the boxes that shape needs are filled, converts them, and
    ''' calls the matching draw routine. Any empty required box shows a prompt and exits before
    ''' anything is drawn.
    ''' </summary>
    Friend Sub DrawSymbols()

        Try
            Dim i As Integer = 0
            ' Becomes 0 when optYPDirection0 is checked and 1 when optYPDirection1 is; if neither
            ' is checked it stays 0.
            Dim iSymDirection As Integer = 0
            Dim dSymLength As Double = 0.0
            Dim dSymDiameter As Double = 0.0
            ' Starts at 0, and an empty copies box leaves it there, so the copy loops in the
            ' buttonhole, circle and generic paths then run zero times.
            Dim iSymCopies As Integer = 0
            Dim dSymOffset As Double = 0.0
            Dim sSymbolPicked As String = ""

            ' Matching is on the exact text; a text that fits none of the literal labels falls to
            ' Case Else and is treated as a symbol file name.
            Select Case frmDockerOB.cboYP.Text

                Case "One-way Grain"
                    ' This value reaches DrawGrainline as iGrainType; only 2 adds the strokes at
                    ' the far end of the line.
                    i = 1

                    ' Only an empty box is caught here; non-numeric text passes, makes CDbl throw,
                    ' and ends in GeneralError below.
                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    ' Every distance is divided by udtGlobal.dUnits before use; with dUnits at 2
                    ' an entry of 6 becomes a length of 3.
                    dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                    'grains are always 2 copies
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    sSymbolPicked = "One-way Grain"
                    ' The picked name also becomes the base of the new symbol definition's name,
                    ' for example "One-way Grain0" for the first one.
                    Call DrawGrainline(sSymbolPicked, i, dSymLength, iSymDirection)

                Case "Two-way Grain"
                    ' Same path as the one-way grain except that 2 makes DrawGrainline draw
                    ' strokes at both ends.
                    i = 2
                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    sSymbolPicked = "Two-way Grain"
                    Call DrawGrainline(sSymbolPicked, i, dSymLength, iSymDirection)
                ' Length is required, copies are optional, and an offset is demanded only when
                ' more than one copy is asked for.
                Case "Vertical Buttonhole"
                    'check length and copies and offset
                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                    If frmDockerOB.txtYPCopies.Text <> "" Then
                        iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                    End If
                    ' A single copy needs no spacing, so the offset stays 0 and the box is not
                    ' read.
                    If iSymCopies > 1 Then
                        'if there are copies then check for offset
                        If frmDockerOB.txtYPOffset.Text = "" Then
                            sMsg = "Please enter an offset distance."
                            iResponse = CustomBox(sMsg, MsgBoxOk)
                            Exit Sub
                        End If
                        dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                    End If
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    'this sub is from buttonholes section of code
                    Call DrawButtonhole(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                ' Same checks as the vertical case; DrawButtonhole reads cboYP.Text itself to pick
                ' the orientation, so only length, offset, copies and direction are passed.
                Case "Horizontal Buttonhole"
                    'check length and copies and offset
                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                    If frmDockerOB.txtYPCopies.Text <> "" Then
                        iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                    End If
                    If iSymCopies > 1 Then
                        'if there are copies then check for offset
                        If frmDockerOB.txtYPOffset.Text = "" Then
                            sMsg = "Please enter an offset distance."
                            iResponse = CustomBox(sMsg, MsgBoxOk)
                            Exit Sub
                        End If
                        dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                    End If
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    'this sub is from buttonholes section of code
                    Call DrawButtonhole(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                ' Copies and offset are checked before the diameter, so a missing offset is
                ' reported ahead of a missing diameter.
                Case "Circle"
                    'check diameter and copies and offset
                    If frmDockerOB.txtYPCopies.Text <> "" Then
                        iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                    End If
                    If iSymCopies > 1 Then
                        'if there are copies then check for offset
                        If frmDockerOB.txtYPOffset.Text = "" Then
                            sMsg = "Please enter an offset distance."
                            iResponse = CustomBox(sMsg, MsgBoxOk)
                            Exit Sub
                        End If
                        dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                    End If
                    If frmDockerOB.txtYPDiam.Text = "" Then
                        sMsg = "Please enter the diameter."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    ' The diameter is scaled like the other distances; DrawCircleSymbols uses half
                    ' of it as the radius.
                    dSymDiameter = CDbl(frmDockerOB.txtYPDiam.Text) / udtGlobal.dUnits
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    sSymbolPicked = "Circle"
                    'this sub is not from buttonholes section of code
                    Call DrawCircleSymbols(sSymbolPicked, dSymDiameter, dSymOffset, iSymCopies, iSymDirection)
                ' Follows the Circle path step for step; only the name passed differs, and it
                ' becomes the base of the definition name, such as "Drill Hole0".
                Case "Drill Hole"
                    'check diameter and copies and offset
                    If frmDockerOB.txtYPCopies.Text <> "" Then
                        iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                    End If
                    If iSymCopies > 1 Then
                        'if there are multiple copies then check for offset
                        If frmDockerOB.txtYPOffset.Text = "" Then
                            sMsg = "Please enter an offset distance."
                            iResponse = CustomBox(sMsg, MsgBoxOk)
                            Exit Sub
                        End If
                        dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                    End If
                    If frmDockerOB.txtYPDiam.Text = "" Then
                        sMsg = "Please enter the diameter."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    dSymDiameter = CDbl(frmDockerOB.txtYPDiam.Text) / udtGlobal.dUnits
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    sSymbolPicked = "Drill Hole"
                    'this sub is not from buttonholes section of code
                    Call DrawCircleSymbols(sSymbolPicked, dSymDiameter, dSymOffset, iSymCopies, iSymDirection)
                ' Only length and direction are read here; the copies and offset boxes are
                ' ignored.
                Case "Place on Fold"
                    'check length
                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If
                    dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    Call DrawPlaceOnFold(dSymLength, iSymDirection)
                ' The combo text here is a .sym file name with its extension removed, as added by
                ' LoadSymbols.
                Case Else
                    'this is a generic symbol from a file subfolder
                    sSymbolPicked = frmDockerOB.cboYP.Text
                    If frmDockerOB.txtYPCopies.Text <> "" Then
                        iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                    End If
                    ' The offset is optional on this path; left empty it stays 0 and every copy
                    ' lands on the same point.
                    If frmDockerOB.txtYPOffset.Text <> "" Then
                        dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                    End If
                    If frmDockerOB.optYPDirection0.Checked = True Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked = True Then
                        iSymDirection = 1
                    End If
                    ' A local copy of gdpP0 is stepped for each copy, so the global start point
                    ' itself is not moved.
                    Dim spStart As Point2d
                    spStart.X = gdpP0.X
                    spStart.Y = gdpP0.Y
                    Dim x As Integer
                    For x = 0 To iSymCopies - 1
                        ' Copies step down by the offset for direction 0 and right for direction
                        ' 1: from (5, 10) with offset 2 and three copies going down they land at
                        ' (5, 10), (5, 8) and (5, 6).
                        gActiveCAD.SymbolPlace(sSymbolPicked, spStart.X, spStart.Y)
                        Select Case iSymDirection
                            Case 0
                                spStart.Y = spStart.Y - dSymOffset
                            Case 1
                                spStart.X = spStart.X + dSymOffset
                        End Select
                    Next x

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' This also catches the CDbl and CInt failures from non-numeric box text above.
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws iSymCopies circles of the given diameter in a row from gdpP0, spaced by dSymOffset
    ''' downward (0) or to the right (1), and makes each circle its own symbol definition named
    ''' after sSymbolPicked plus a count.
    ''' </summary>
    Friend Sub DrawCircleSymbols(ByVal sSymbolPicked As String, ByVal dSymDiameter As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)

        Dim long_count As Long
        Dim symName As String
        Dim ok As Boolean
        Dim symDefTotal As Integer
        Dim loc As Integer
        Dim fileName As Object
        Dim CounterResult As Integer

        Try
            With gActiveCAD

                Dim i As Integer
                Dim j As Integer
                Dim dpCenter As Point2d
                Dim dpRadius As Point2d
                ' Both points start at gdpP0; dpRadius is then placed half the diameter away from
                ' dpCenter.
                dpCenter.X = gdpP0.X
                dpCenter.Y = gdpP0.Y
                dpRadius.X = gdpP0.X
                dpRadius.Y = gdpP0.Y
                For i = 0 To iSymCopies - 1
                    Select Case iSymDirection
                        Case 0
                            'add circles going down
                            dpRadius.X = gdpP0.X + dSymDiameter / 2
                            Call AddCircleBP(dpCenter, dpRadius)
                            ' Both points move by the same offset, so they stay half a diameter
                            ' apart for every copy.
                            dpCenter.Y = dpCenter.Y - dSymOffset
                            dpRadius.Y = dpRadius.Y - dSymOffset
                        Case 1
                            'add circles going right
                            dpRadius.Y = gdpP0.Y + dSymDiameter / 2
                            Call AddCircleBP(dpCenter, dpRadius)
                            dpCenter.X = dpCenter.X + dSymOffset
                            dpRadius.X = dpRadius.X + dSymOffset

                    End Select

                    ' Last fills long_count with a handle, and the next two calls make that entity
                    ' current and selected, building the selection that SymbolCreateAutoRefPoint
                    ' runs on below.
                    Call gActiveCAD.Last(long_count)
                    ok = gActiveCAD.SetCurrentEntity(long_count)
                    ok = gActiveCAD.SetSelected(long_count, True)

                    'create the symbol with an automatic referance point
                    symDefTotal = .GetSymbolDefinitionCount
                    ReDim fileName(symDefTotal)
                    Dim defName_S As String
                    ' Definition names are walked with a first/next pair, one step per counted
                    ' definition.
                    defName_S = .GetFirstSymbolDefName()
                    ' Reset for each copy so the count includes the definition made on the
                    ' previous pass, giving each circle a new number.
                    CounterResult = 0
                    For j = 0 To symDefTotal - 1
                        ' InStr with CompareMethod.Text is a case-insensitive substring test, so
                        ' any definition whose name contains the picked text counts, for example
                        ' "circle3" when the text is "Circle".
                        loc = InStr(1, defName_S, sSymbolPicked, CompareMethod.Text)
                        If loc > 0 Then
                            CounterResult = CounterResult + 1
                        End If
                        defName_S = .GetNextSymbolDefName()
                    Next j
                    ' With definitions "Circle0" and "Circle1" already present the count is 2, so
                    ' the new name is "Circle2".
                    symName = sSymbolPicked & CStr(CounterResult)
                    ' The DeSelectAll that follows clears the selection, so the next circle's
                    ' symbol takes in only that next circle.
                    ok = gActiveCAD.SymbolCreateAutoRefPoint(symName)
                    Call gActiveCAD.SetDoNotExplodeDef(symName, True)

                    'deselect
                    ok = gActiveCAD.DeSelectAll

                    Call .RedrawTool()
                Next i
            End With
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Tags one entity by its handle: layer 13, color colNotches, current and selected, and the
    ''' code 10 in XData slot 5.
    ''' </summary>
    Friend Sub ChangeDrillHoles(ByVal lEHandle As Long, ByVal dpP0 As Point2d)

        Dim iDrillHole As Integer
        With gActiveCAD
            Call gActiveCAD.SetLayer(lEHandle, 13)
            Call gActiveCAD.SetColor(lEHandle, colNotches)
            Call gActiveCAD.SetCurrentEntity(lEHandle)
            Call gActiveCAD.SetSelected(lEHandle, True)
            ' Slot 5 carries a per-entity code in this module: 10 here, 11 in DrawButtonhole, 12
            ' in DrawPlaceOnFold, and 6, 8 or 203 in ChangeRefLines.
            iDrillHole = 10
            Call gActiveCAD.SetXData(lEHandle, 5, iDrillHole)
        End With

    End Sub

    ''' <summary>
    ''' Draws iSymCopies buttonholes from gdpP0, each a connector line of dSymLength with a 0.25
    ''' cross bar at both ends, and turns each copy into its own symbol. The orientation comes from
    ''' cboYP.Text, not from a parameter.
    ''' </summary>
    Friend Sub DrawButtonhole(ByVal dSymLength As Double, ByVal dSymOffset As Double, _
                              ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)

        Dim long_count As Long = -1
        Dim symName As String
        Dim ok As Boolean
        Dim CounterResult As Integer = 0
        Dim symDefTotal As Integer
        Dim loc As Integer
        Dim fileName As Object

        Try
            With gActiveCAD

                Dim dpCenter As Point2d
                Dim dpEnd As Point2d

                'create the buttonhole
                Select Case frmDockerOB.cboYP.Text
                    ' A vertical buttonhole runs from gdpP0 straight down by the length.
                    Case "Vertical Buttonhole"

                        dpCenter.X = gdpP0.X
                        dpCenter.Y = gdpP0.Y
                        dpEnd.X = gdpP0.X
                        dpEnd.Y = gdpP0.Y - dSymLength

                    ' A horizontal buttonhole runs from gdpP0 to the left by the length, so its
                    ' end point lies left of its start.
                    Case "Horizontal Buttonhole"

                        dpCenter.X = gdpP0.X
                        dpCenter.Y = gdpP0.Y
                        dpEnd.X = gdpP0.X - dSymLength
                        dpEnd.Y = gdpP0.Y

                End Select

                Dim i As Integer
                Dim j As Integer
                Dim dpStart2 As Point2d
                Dim dpEnd2 As Point2d
                ' With iSymCopies at 0 the loop does not run and nothing is drawn.
                For i = 0 To iSymCopies - 1
                    Select Case iSymDirection
                        Case 0
                            'orig dirs
                            'add connector line first
                            Call AddLineBP(dpCenter, dpEnd)
                            Call gActiveCAD.Last(long_count)
                            ok = gActiveCAD.SetCurrentEntity(long_count)
                            ok = gActiveCAD.SetSelected(long_count, True)
                            'make sure these lines are on the tape outline layer and color
                            Dim iTapeOutline As Integer = 11
                            ' Only the connector line gets code 11 in slot 5; the cross bars added
                            ' below get no XData.
                            ok = gActiveCAD.SetXData(long_count, 5, iTapeOutline) 'tape outline
                            Select Case frmDockerOB.cboYP.Text
                                Case "Vertical Buttonhole"
                                    'now axis lines at dpCenter && dpEnd
                                    dpStart2.X = dpCenter.X - 0.125
                                    dpStart2.Y = dpCenter.Y
                                    dpEnd2.X = dpCenter.X + 0.125
                                    dpEnd2.Y = dpCenter.Y
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    dpStart2.X = dpEnd.X - 0.125
                                    dpStart2.Y = dpEnd.Y
                                    dpEnd2.X = dpEnd.X + 0.125
                                    dpEnd2.Y = dpEnd.Y
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    ' The next copy starts one offset below this copy's end and
                                    ' keeps the same length: with gdpP0.Y at 10, length 2 and
                                    ' offset 1, the first spans 10 to 8 and the second 7 to 5.
                                    dpCenter.Y = dpEnd.Y - dSymOffset 'Y only
                                    dpEnd.Y = dpEnd.Y - (dSymLength + dSymOffset) 'Y only

                                Case "Horizontal Buttonhole"
                                    'now axis lines at dpCenter && dpEnd
                                    dpStart2.X = dpCenter.X
                                    ' For a horizontal buttonhole the end bars are vertical, 0.125
                                    ' above and below each point.
                                    dpStart2.Y = dpCenter.Y - 0.125
                                    dpEnd2.X = dpCenter.X
                                    dpEnd2.Y = dpCenter.Y + 0.125
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    dpStart2.X = dpEnd.X
                                    dpStart2.Y = dpEnd.Y - 0.125
                                    dpEnd2.X = dpEnd.X
                                    dpEnd2.Y = dpEnd.Y + 0.125
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    ' Both points drop by the offset and keep their X values, so
                                    ' horizontal copies stack downward.
                                    dpCenter.Y = dpEnd.Y - dSymOffset 'Y only
                                    dpEnd.Y = dpEnd.Y - dSymOffset 'Y only (x stays the same)

                            End Select
                            ' In this branch the drawing is redrawn before the symbol is built;
                            ' the redraw after the symbol is created runs for both directions.
                            Call gActiveCAD.RedrawTool()
                        Case 1
                            'opposite dirs
                            'add connector line first
                            Call AddLineBP(dpCenter, dpEnd)
                            Call gActiveCAD.Last(long_count)
                            ok = gActiveCAD.SetCurrentEntity(long_count)
                            ok = gActiveCAD.SetSelected(long_count, True)
                            'make sure these lines are on the tape outline layer and color
                            Dim iTapeOutline As Integer = 11
                            ok = gActiveCAD.SetXData(long_count, 5, iTapeOutline) 'tape outline
                            Select Case frmDockerOB.cboYP.Text
                                Case "Vertical Buttonhole"
                                    'now axis lines at dpCenter && dpEnd
                                    dpStart2.X = dpCenter.X - 0.125
                                    dpStart2.Y = dpCenter.Y
                                    dpEnd2.X = dpCenter.X + 0.125
                                    dpEnd2.Y = dpCenter.Y
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    dpStart2.X = dpEnd.X - 0.125
                                    dpStart2.Y = dpEnd.Y
                                    dpEnd2.X = dpEnd.X + 0.125
                                    dpEnd2.Y = dpEnd.Y
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    ' A vertical buttonhole has the same X at both ends, so
                                    ' shifting both by the offset moves the next copy one offset
                                    ' to the right.
                                    dpCenter.X = dpEnd.X + dSymOffset 'x only
                                    dpEnd.X = dpEnd.X + dSymOffset 'x only (y stays the same)

                                Case "Horizontal Buttonhole"
                                    'now axis lines at dpCenter && dpEnd
                                    dpStart2.X = dpCenter.X
                                    dpStart2.Y = dpCenter.Y - 0.125
                                    dpEnd2.X = dpCenter.X
                                    dpEnd2.Y = dpCenter.Y + 0.125
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    dpStart2.X = dpEnd.X
                                    dpStart2.Y = dpEnd.Y - 0.125
                                    dpEnd2.X = dpEnd.X
                                    dpEnd2.Y = dpEnd.Y + 0.125
                                    Call AddLineBP(dpStart2, dpEnd2)
                                    Call gActiveCAD.Last(long_count)
                                    ok = gActiveCAD.SetCurrentEntity(long_count)
                                    ok = gActiveCAD.SetSelected(long_count, True)
                                    ' Both points shift right by length plus offset: with gdpP0.X
                                    ' at 0, length 2 and offset 1 the first copy spans -2 to 0 and
                                    ' the second 1 to 3, leaving a gap of exactly the offset.
                                    dpCenter.X = dpCenter.X + (dSymLength + dSymOffset) 'x only
                                    dpEnd.X = dpEnd.X + (dSymLength + dSymOffset) 'x only

                            End Select

                    End Select

                    ' Counting starts from 0 on each copy, so the definition made on the previous
                    ' pass is included.
                    symDefTotal = gActiveCAD.GetSymbolDefinitionCount
                    ReDim fileName(symDefTotal)
                    Dim defName_S As String
                    defName_S = gActiveCAD.GetFirstSymbolDefName()
                    CounterResult = 0
                    For j = 0 To symDefTotal - 1
                        ' Both orientations count any name containing "Buttonhole", so they share
                        ' one counter: after "VButtonhole0" the next horizontal one is named
                        ' "HButtonhole1".
                        loc = InStr(1, defName_S, "Buttonhole", CompareMethod.Text)
                        If loc > 0 Then
                            CounterResult = CounterResult + 1
                        End If
                        defName_S = gActiveCAD.GetNextSymbolDefName()
                    Next j

                    Select Case frmDockerOB.cboYP.Text
                        Case "Vertical Buttonhole"
                            ' Only these two texts set symName, and DrawSymbols calls this method
                            ' only when cboYP shows one of them.
                            symName = "VButtonhole" & CStr(CounterResult)
                        Case "Horizontal Buttonhole"
                            symName = "HButtonhole" & CStr(CounterResult)
                    End Select
                    ok = gActiveCAD.SymbolCreateAutoRefPoint(symName)
                    Call gActiveCAD.SetDoNotExplodeDef(symName, True)
                    ' Clearing the selection after each copy keeps the next copy's lines out of
                    ' this symbol.
                    ok = gActiveCAD.DeSelectAll
                    Call gActiveCAD.RedrawTool()

                Next i
                ' Runs after the loop too, so nothing stays selected even when no copy was drawn.
                ok = gActiveCAD.DeSelectAll
            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a bracket from gdpP0: a main line of dSymLength going down (0) or right (1), plus a
    ''' 0.25 leg at each end on the same side, and makes the three lines one numbered "Place on
    ''' Fold" symbol.
    ''' </summary>
    Friend Sub DrawPlaceOnFold(ByVal dSymLength As Double, ByVal iSymDirection As Integer)
        Dim long_count As Long
        Dim symName As String
        Dim ok As Boolean
        Dim symDefTotal As Integer
        Dim loc As Integer
        Dim CounterResult As Integer
        Dim i As Integer

        Try
            With gActiveCAD
                'generate axis lines
                Dim dpEnd, dpEnd2 As Point2d
                ' Direction 0 ends the main line below gdpP0 and direction 1 ends it to the right.
                Select Case iSymDirection
                    Case 0
                        'down
                        dpEnd.X = gdpP0.X
                        dpEnd.Y = gdpP0.Y - dSymLength
                    Case 1
                        'right
                        dpEnd.X = gdpP0.X + dSymLength
                        dpEnd.Y = gdpP0.Y
                End Select
                Call AddLineBP(gdpP0, dpEnd)
                Call gActiveCAD.Last(long_count)
                ok = gActiveCAD.SetCurrentEntity(long_count)
                ok = gActiveCAD.SetSelected(long_count, True)

                'set to text layer
                Dim iLayer As Integer = 12
                ' Only the main line gets the code 12; the two legs added below get no XData.
                ok = gActiveCAD.SetXData(long_count, 5, iLayer)

                'now other axis
                Select Case iSymDirection
                    Case 0
                        'down
                        dpEnd2.X = gdpP0.X + 0.25
                        dpEnd2.Y = gdpP0.Y
                    Case 1
                        'right
                        dpEnd2.X = gdpP0.X
                        dpEnd2.Y = gdpP0.Y - 0.25
                End Select
                Call AddLineBP(gdpP0, dpEnd2)
                Call gActiveCAD.Last(long_count)
                ok = gActiveCAD.SetCurrentEntity(long_count)
                ok = gActiveCAD.SetSelected(long_count, True)
                Select Case iSymDirection
                    Case 0
                        'down
                        dpEnd2.X = dpEnd.X + 0.25
                        dpEnd2.Y = dpEnd.Y
                    Case 1
                        'right
                        dpEnd2.X = dpEnd.X
                        dpEnd2.Y = dpEnd.Y - 0.25
                End Select
                Call AddLineBP(dpEnd2, dpEnd)
                Call gActiveCAD.Last(long_count)
                ok = gActiveCAD.SetCurrentEntity(long_count)
                ok = gActiveCAD.SetSelected(long_count, True)

                'create the symbol with an automatic referance point
                symDefTotal = .GetSymbolDefinitionCount
                Dim defName_S As String
                defName_S = .GetFirstSymbolDefName()
                ' CounterResult is local and starts at 0 on each call, so the count covers only
                ' definitions that already exist.
                For i = 0 To symDefTotal - 1
                    loc = InStr(1, defName_S, "Place on Fold", CompareMethod.Text)
                    If loc > 0 Then
                        CounterResult = CounterResult + 1
                    End If
                    defName_S = .GetNextSymbolDefName()
                Next i
                ' With "Place on Fold0" already defined the new definition is "Place on Fold1".
                symName = "Place on Fold" & CStr(CounterResult)
                ok = gActiveCAD.SymbolCreateAutoRefPoint(symName)
                Call gActiveCAD.SetDoNotExplodeDef(symName, True)
                ok = gActiveCAD.DeSelectAll
                Call .RedrawTool()

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows a prompt and exits when nothing is selected; otherwise walks the selection with
    ''' FirstSelected and NextSelected, reading each entity's kind, and ends with a redraw.
    ''' </summary>
    Friend Sub AlignSymbols()


        With gActiveCAD
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to align."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
            Dim more As Boolean
            Dim ent As Long
            Dim knd As Long
            more = gActiveCAD.First(ent)
            more = gActiveCAD.FirstSelected(ent)
            While more
                knd = gActiveCAD.GetKind(ent)
                If knd = 14 Then
                End If
                more = gActiveCAD.NextSelected(ent)
            End While
            Call gActiveCAD.RedrawTool()

        End With

    End Sub

    ''' <summary>
    ''' Mirrors each selected entity of kind 14 left to right by reversing the sign of its X scale
    ''' through SetSymbolScaleBP; running it twice restores the original scale.
    ''' </summary>
    Friend Sub FlipHorizontal()

        Try

            Dim knd As Long
            Dim dNewScale As Point2d
            With gActiveCAD
                ' With nothing selected a prompt is shown and no entity is touched.
                If gActiveCAD.IsAnythingSelected = False Then
                    sMsg = "Please select a symbol to flip."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
                Dim more As Boolean
                Dim ent As Long

                more = gActiveCAD.First(ent)
                more = gActiveCAD.FirstSelected(ent)
                ' FirstSelected starts the walk and NextSelected advances it; the loop ends when
                ' either returns False.
                While more
                    knd = gActiveCAD.GetKind(ent)
                    If knd = 14 Then

                        more = gActiveCAD.GetSymScale(ent, dNewScale.X, dNewScale.Y)
                        ' The sign of the X scale is reversed and its size kept, so 0.9 from
                        ' ScaleSymbols becomes -0.9, and Y is written back as it was read.
                        If dNewScale.X < 0 Then
                            dNewScale.X = Math.Abs(dNewScale.X)
                        Else
                            dNewScale.X = -Math.Abs(dNewScale.X)
                        End If

                        Call SetSymbolScaleBP(ent, dNewScale)

                    End If
                    more = gActiveCAD.NextSelected(ent)
                End While
                Call gActiveCAD.RedrawTool()

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors each selected entity of kind 14 top to bottom by reversing the sign of its Y scale;
    ''' running it twice restores the original scale.
    ''' </summary>
    Friend Sub FlipVertical()

        Try
            Dim knd As Long
            Dim dNewScale As Point2d
            With gActiveCAD
                If gActiveCAD.IsAnythingSelected = False Then
                    sMsg = "Please select a symbol to flip."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
                Dim more As Boolean
                Dim ent As Long
                more = gActiveCAD.First(ent)
                more = gActiveCAD.FirstSelected(ent)
                While more
                    knd = gActiveCAD.GetKind(ent)
                    ' Entities of any other kind in the selection are skipped.
                    If knd = 14 Then

                        more = gActiveCAD.GetSymScale(ent, dNewScale.X, dNewScale.Y)
                        ' The sign of the Y scale is reversed and its size kept, and X is
                        ' written back as it was read.
                        If dNewScale.Y < 0 Then
                            dNewScale.Y = Math.Abs(dNewScale.Y)
                        Else
                            dNewScale.Y = -Math.Abs(dNewScale.Y)
                        End If

                        Call SetSymbolScaleBP(ent, dNewScale)


                    End If
                    more = gActiveCAD.NextSelected(ent)
                End While
                Call gActiveCAD.RedrawTool()

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    'method to rotate a symbol 45 degrees
    Friend Sub RotateSymbols()

        ' Adds 45 degrees to the angle of every selected entity of kind 14 on each call.
        Try
            Dim ok As Boolean
            Dim knd As Long
            Dim dNewAngle As Double
            With gActiveCAD
                If gActiveCAD.IsAnythingSelected = False Then
                    sMsg = "Please select a symbol to rotate."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
                'rotate 45 degrees everytime the button is clicked
                Dim more As Boolean
                Dim ent As Long
                more = gActiveCAD.First(ent)
                more = gActiveCAD.FirstSelected(ent)

                While more
                    knd = gActiveCAD.GetKind(ent)
                    If knd = 14 Then
                        dNewAngle = .GetSymAngle(ent)
                        ' The angle grows without being wrapped: starting from 0, eight calls
                        ' leave about 6.283 radians, a full turn.
                        dNewAngle = dNewAngle + DEG2RAD(45)
                        ok = gActiveCAD.SetSymAngle(ent, dNewAngle)
                    End If
                    more = gActiveCAD.NextSelected(ent)
                End While
                Call gActiveCAD.RedrawTool()

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the X and Y scale of each selected entity of kind 14 from the percentages in txtYP0 and
    ''' txtYP1, shrinking for 1 and enlarging for 2.
    ''' </summary>
    Friend Sub ScaleSymbols(ByVal iScaleDirection As Integer)

        Try

            Dim knd As Long
            Dim dNewScale As Point2d
            With gActiveCAD
                If gActiveCAD.IsAnythingSelected = False Then
                    sMsg = "Please select a symbol to scale."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
                Dim more As Boolean
                Dim ent As Long

                more = gActiveCAD.First(ent)
                more = gActiveCAD.FirstSelected(ent)
                While more
                    knd = gActiveCAD.GetKind(ent)
                    If knd = 14 Then
                        Select Case iScaleDirection
                            Case 1 'down
                                ' With 10 in txtYP0, going down gives (100 - 10) / 100 = 0.9 and
                                ' going up gives 1.1.
                                dNewScale.X = (100 - CDbl(frmDockerOB.txtYP0.Text)) / 100
                                dNewScale.Y = (100 - CDbl(frmDockerOB.txtYP1.Text)) / 100
                            Case 2 'up
                                dNewScale.X = (100 + CDbl(frmDockerOB.txtYP0.Text)) / 100
                                dNewScale.Y = (100 + CDbl(frmDockerOB.txtYP1.Text)) / 100
                        End Select
                        ' The scale is set from the percentages alone, not multiplied by the
                        ' current one, so pressing down twice with 10 still leaves 0.9, and a
                        ' negative scale left by a flip becomes positive again.
                        Call SetSymbolScaleBP(ent, dNewScale)
                    End If
                    more = gActiveCAD.NextSelected(ent)
                End While
                Call gActiveCAD.RedrawTool()

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    'tilt applied in radians!!!!
    Friend Sub TiltSymbols(ByVal TiltIndex As Integer)

        ' Tilts each selected entity of kind 14 by one degree per call, up for 0 and down for 1,
        ' then redraws and zooms to all.
        Dim knd As Long

        Try
            Dim ok As Boolean
            Dim dNewAngle As Double
            With gActiveCAD
                If gActiveCAD.IsAnythingSelected = False Then
                    sMsg = "Please select a symbol to tilt."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
                Dim more As Boolean
                Dim ent As Long
                more = gActiveCAD.First(ent)
                more = gActiveCAD.FirstSelected(ent)

                While more
                    knd = gActiveCAD.GetKind(ent)
                    If knd = 14 Then
                        dNewAngle = .GetSymAngle(ent) 'returns the angle in radians
                        Select Case TiltIndex
                            Case 0 'increment the angle by 1 deg
                                ' This constant is pi / 180, one degree in radians, matching the
                                ' radians returned by GetSymAngle.
                                dNewAngle = dNewAngle + 0.017453292519943278
                            Case 1 'decrement the angle by 1 deg
                                dNewAngle = dNewAngle + -0.017453292519943278
                        End Select
                        'the angle goes up and down, but the change cannot be seen
                        'unless the symbol has an axis
                        ok = gActiveCAD.SetSymAngle(ent, dNewAngle)
                    End If
                    more = gActiveCAD.NextSelected(ent)
                End While
                Call gActiveCAD.RedrawTool()

                ' Zooming to all follows the redraw, so the view changes each time a tilt is
                ' applied.
                Call .ZoomAllTool()

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a grainline of dSymLength from gdpP0, down for direction 0 or right for direction 1,
    ''' with two 0.25 strokes set at 45 degrees at the start and, when iGrainType is 2, at the far
    ''' end as well; all lines are then made into one symbol named after sSymbolPicked.
    ''' </summary>
    Friend Sub DrawGrainline(ByVal sSymbolPicked As String, ByVal iGrainType As Integer, _
                                 ByVal dSymLength As Double, ByVal iSymDirection As Integer)

        Dim long_count As Long
        Dim symName As String
        Dim ok As Boolean
        Dim symDefTotal As Integer
        Dim loc As Integer
        Dim CounterResult As Integer = 0

        'this sub draws the grainline and arrows(lines) to show direction
        'and creates a symbol from them
        Try
            With gActiveCAD

                Dim i As Integer
                ' All four points are reused for every stroke, and each stroke's points are set
                ' again before it is drawn.
                Dim dpCenter, dpEnd, dpEnd2, dpStart2 As Point2d
                Select Case iSymDirection
                    Case 0
                        'from original
                        'draw first grainline
                        dpCenter.X = gdpP0.X
                        dpCenter.Y = gdpP0.Y
                        dpEnd.X = gdpP0.X
                        ' For direction 0 the main line runs from gdpP0 down by the length, so its
                        ' far end is at gdpP0.Y - dSymLength.
                        dpEnd.Y = gdpP0.Y - dSymLength
                        Call AddLineBP(dpCenter, dpEnd)
                        Call gActiveCAD.Last(long_count)
                        ok = gActiveCAD.SetCurrentEntity(long_count)
                        ok = gActiveCAD.SetSelected(long_count, True)
                        'add the lines to emphasize the grainline
                        dpStart2.X = dpCenter.X - 0.25
                        dpStart2.Y = dpCenter.Y
                        dpEnd2.X = dpCenter.X
                        dpEnd2.Y = dpCenter.Y
                        ' LinePt is given the stroke's two points, the length 0.25 and a 45-degree
                        ' angle before the stroke is added; the two start strokes use opposite
                        ' angles, one on each side of the line.
                        Call LinePt(dpEnd2, dpStart2, 0.25, DEG2RAD(45), dpStart2)
                        Call AddLineBP(dpStart2, dpEnd2)
                        Call gActiveCAD.Last(long_count)
                        ok = gActiveCAD.SetCurrentEntity(long_count)
                        ok = gActiveCAD.SetSelected(long_count, True)
                        dpStart2.X = dpCenter.X
                        dpStart2.Y = dpCenter.Y
                        dpEnd2.X = dpCenter.X + 0.25
                        dpEnd2.Y = dpCenter.Y
                        Call LinePt(dpStart2, dpEnd2, 0.25, DEG2RAD(-45), dpEnd2)
                        Call AddLineBP(dpStart2, dpEnd2)
                        Call gActiveCAD.Last(long_count)
                        ok = gActiveCAD.SetCurrentEntity(long_count)
                        ok = gActiveCAD.SetSelected(long_count, True)

                        'if iGrainType = 2 then add the 2nd line
                        If iGrainType = 2 Then
                            ' This block runs only when iGrainType is 2, so a one-way grain has
                            ' strokes only at gdpP0.
                            dpStart2.X = dpEnd.X - 0.25
                            dpStart2.Y = dpEnd.Y
                            dpEnd2.X = dpEnd.X
                            dpEnd2.Y = dpEnd.Y
                            Call LinePt(dpEnd2, dpStart2, 0.25, DEG2RAD(-45), dpStart2)
                            Call AddLineBP(dpStart2, dpEnd2)
                            Call gActiveCAD.Last(long_count)
                            ok = gActiveCAD.SetCurrentEntity(long_count)
                            ok = gActiveCAD.SetSelected(long_count, True)
                            dpStart2.X = dpEnd.X
                            dpStart2.Y = dpEnd.Y
                            'the second point has the same y as the 1st but is incremented in x
                            dpEnd2.X = dpEnd.X + 0.25
                            dpEnd2.Y = dpEnd.Y
                            'draw the line
                            Call LinePt(dpStart2, dpEnd2, 0.25, DEG2RAD(45), dpEnd2)
                            Call AddLineBP(dpStart2, dpEnd2)
                            Call gActiveCAD.Last(long_count)
                            ok = gActiveCAD.SetCurrentEntity(long_count)
                            ok = gActiveCAD.SetSelected(long_count, True)
                        End If
                        ' Direction 0 redraws here before the symbol is built; the redraw at the
                        ' end runs for both directions.
                        Call .RedrawTool()

                    Case 1
                        'opposite direction
                        'draw first grainline
                        dpCenter.X = gdpP0.X
                        dpCenter.Y = gdpP0.Y
                        ' For direction 1 the main line runs right from gdpP0, so the start
                        ' strokes are built from points 0.25 above and below it.
                        dpEnd.X = gdpP0.X + dSymLength
                        dpEnd.Y = gdpP0.Y
                        Call AddLineBP(dpCenter, dpEnd)
                        Call gActiveCAD.Last(long_count)
                        ok = gActiveCAD.SetCurrentEntity(long_count)
                        ok = gActiveCAD.SetSelected(long_count, True)
                        'add the lines to emphasize the grainline
                        dpStart2.X = dpCenter.X
                        dpStart2.Y = dpCenter.Y
                        dpEnd2.X = dpCenter.X
                        dpEnd2.Y = dpCenter.Y + 0.25
                        Call LinePt(dpStart2, dpEnd2, 0.25, DEG2RAD(-45), dpEnd2)
                        Call AddLineBP(dpStart2, dpEnd2)
                        Call gActiveCAD.Last(long_count)
                        ok = gActiveCAD.SetCurrentEntity(long_count)
                        ok = gActiveCAD.SetSelected(long_count, True)
                        dpStart2.X = dpCenter.X
                        dpStart2.Y = dpCenter.Y - 0.25
                        dpEnd2.X = dpCenter.X
                        dpEnd2.Y = dpCenter.Y
                        Call LinePt(dpEnd2, dpStart2, 0.25, DEG2RAD(45), dpStart2)
                        Call AddLineBP(dpStart2, dpEnd2)
                        Call gActiveCAD.Last(long_count)
                        ok = gActiveCAD.SetCurrentEntity(long_count)
                        ok = gActiveCAD.SetSelected(long_count, True)
                        'if iGrainType = 2 then add the 2nd line
                        If iGrainType = 2 Then
                            ' The far-end strokes mirror the start strokes, placed around the end
                            ' point gdpP0.X + dSymLength.
                            dpStart2.X = dpEnd.X
                            dpStart2.Y = dpEnd.Y + 0.25
                            dpEnd2.X = dpEnd.X
                            dpEnd2.Y = dpEnd.Y
                            Call LinePt(dpEnd2, dpStart2, 0.25, DEG2RAD(45), dpStart2)
                            Call AddLineBP(dpStart2, dpEnd2)
                            Call gActiveCAD.Last(long_count)
                            ok = gActiveCAD.SetCurrentEntity(long_count)
                            ok = gActiveCAD.SetSelected(long_count, True)
                            dpStart2.X = dpEnd.X
                            dpStart2.Y = dpEnd.Y
                            dpEnd2.X = dpEnd.X
                            dpEnd2.Y = dpEnd.Y - 0.25
                            Call LinePt(dpStart2, dpEnd2, 0.25, DEG2RAD(-45), dpEnd2)
                            Call AddLineBP(dpStart2, dpEnd2)
                            Call gActiveCAD.Last(long_count)
                            ok = gActiveCAD.SetCurrentEntity(long_count)
                            ok = gActiveCAD.SetSelected(long_count, True)
                        End If
                End Select

                ' Definitions whose name contains sSymbolPicked are counted, case-insensitively,
                ' so one-way and two-way grains keep separate counters.
                symDefTotal = .GetSymbolDefinitionCount
                Dim defName_S As String
                defName_S = .GetFirstSymbolDefName()
                For i = 0 To symDefTotal - 1
                    loc = InStr(1, defName_S, sSymbolPicked, CompareMethod.Text)
                    If loc > 0 Then
                        CounterResult = CounterResult + 1
                    End If
                    defName_S = .GetNextSymbolDefName()
                Next i
                ' With "Two-way Grain0" already defined the new definition is "Two-way Grain1".
                symName = sSymbolPicked & CStr(CounterResult)
                ok = gActiveCAD.SymbolCreateAutoRefPoint(symName)
                Call gActiveCAD.SetDoNotExplodeDef(symName, True)
                ok = gActiveCAD.DeSelectAll
                Call .RedrawTool()

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    'this method is to fill in the symbol
    Friend Sub FillSymbol(ByVal FillColor As Color)

        ' Fills only the first selected entity, and only when its kind is 14; otherwise a prompt
        ' is shown.
        Dim ent As Long
        Try
            With gActiveCAD

                Dim ok As Boolean
                Dim knd As Long

                ' Only the first selected entity is checked and filled; any others in the
                ' selection are left as they are.
                ok = gActiveCAD.FirstSelected(ent)
                knd = gActiveCAD.GetKind(ent)

                If knd = 14 Then
                    ' SetFillDisplay takes no entity and is switched on before the entity's own
                    ' fill flag is set.
                    Call gActiveCAD.SetFillDisplay(True)
                    Call gActiveCAD.SetEntityFillFlag(ent, True)
                    'set the fill color
                    Call gActiveCAD.SetColor(ent, FillColor)
                    ok = gActiveCAD.DeSelectAll
                    Call gActiveCAD.RedrawTool()
                Else
                    sMsg = "Please select a symbol to fill."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Puts one entity on the layer and color that belong to the given line type name, with colors
    ''' taken from udtobjCameo, and writes a code into XData slot 5.
    ''' </summary>
    Friend Sub ChangeRefLines(ByVal sSymbolPicked As String, ByVal lEHandle As Long)

        Dim iGrainline As Integer

        Try
            With gActiveCAD

                ' Names are matched exactly; an unmatched name changes neither layer nor color.
                Select Case sSymbolPicked
                    Case "Sew Lines"
                        Call gActiveCAD.SetLayer(lEHandle, 14)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.SEColor)
                    Case "Cut Lines"
                        Call gActiveCAD.SetLayer(lEHandle, 1)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.CEColor)
                    Case "Internal Lines"
                        Call gActiveCAD.SetLayer(lEHandle, 8)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.IEColor)
                    Case "Internal Cut Out"
                        Call gActiveCAD.SetLayer(lEHandle, 14)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.OEColor)
                    Case "Notches"
                        Call gActiveCAD.SetLayer(lEHandle, 14)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.NEColor)
                    Case "DartLeg"
                        Call gActiveCAD.SetLayer(lEHandle, 40)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.DEColor)
                        ' Only DartLeg, FoldLine and Grainline set a code, giving 6, 8 and 203.
                        iGrainline = 6
                    Case "FoldLine"
                        Call gActiveCAD.SetLayer(lEHandle, 49)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.FEColor)
                        iGrainline = 8
                    Case "Grainline"
                        Call gActiveCAD.SetLayer(lEHandle, 7)
                        Call gActiveCAD.SetColor(lEHandle, udtobjCameo.GEColor)
                        iGrainline = 203
                End Select

                ' This runs for every name; for the five names that set no code, and for an
                ' unmatched one, iGrainline is still 0 and 0 is written.
                Call gActiveCAD.SetXData(lEHandle, 5, iGrainline)

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
