Imports CADEngine.NET

''' <summary>
''' This window lists the selected CAD entities in a rich text box, one block per entity. It has two
''' passes: one shows raw values and one shows values scaled by udtGlobal.dUnits.
''' </summary>
Public Class frmObjectInfo
    ''' <summary>
    ''' These fields are shared by both passes and reused for each entity in the walk. Each case
    ''' fills only the ones it prints.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' lKind holds the GetKind result for the current handle, and both passes compare it with the
    ''' CADDefs.Kind members in their Select Case. A kind that matches none of the listed cases
    ''' writes nothing for that entity, but the walk still moves on to the next one.
    ''' </summary>
    Dim lKind As Long
    ''' <summary>
    ''' dELength receives the EntityLength output. Lines, arcs and circles test it with &gt; 0
    ''' before writing any geometry rows. In GetCMObjectInfo it already holds the value multiplied
    ''' by udtGlobal.dUnits by the time it is tested and printed.
    ''' </summary>
    Dim dELength As Double
    ''' <summary>
    ''' These are the base points of the current entity, read by index through GetPointBP: 0 for P1,
    ''' 1 for P2, 2 for P3.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' lEHandle is the one handle variable both walks share. It is handed to FirstSelected and
    ''' NextSelected, and then to every per-entity lookup in the same loop iteration: GetKind,
    ''' GetPointBP, EntityLength, GetArcData, GetTextString and GetSymbolName.
    ''' </summary>
    Dim lEHandle As Long
    ''' <summary>
    ''' This is the running number printed as "# n" at the head of each entity block.
    ''' </summary>
    Dim iCount As Integer
    ''' <summary>
    ''' dAngle is set only in the line case. It goes through ComputeLineAngle, then RAD2DEG, and is
    ''' finally printed through RoundNum on the Angle row.
    ''' </summary>
    Dim dAngle As Double
    ''' <summary>
    ''' dArcRadius and the start and span angles below are outputs of GetArcData in the arc case. In
    ''' GetCMObjectInfo the radius is multiplied by dUnits, while the two angles are printed as
    ''' GetArcData returns them in both passes.
    ''' </summary>
    Dim dArcRadius As Double
    ''' <summary>
    ''' The start angle gets no RAD2DEG step, unlike the line angle, so it is shown in the unit
    ''' GetArcData returns it in, after RoundNum.
    ''' </summary>
    Dim dArcStartAngle As Double
    Dim dArcSpanAngle As Double
    ''' <summary>
    ''' dCircleRadius comes from LINELENGTH over the circle's first two base points and is printed
    ''' on the circle's Radius row. No case other than the circle reads it.
    ''' </summary>
    Dim dCircleRadius As Double
    ''' <summary>
    ''' sEType is the fixed label each case writes after "Object:". The symbol case uses "Symbols"
    ''' exactly as written, so the text shown is whatever string the case assigns here.
    ''' </summary>
    Dim sEType As String
    ''' <summary>
    ''' sELayer is handed ByRef to GetLayerName in every case. Whatever value it holds afterwards is
    ''' what the "Type:" row prints.
    ''' </summary>
    Dim sELayer As String
    ''' <summary>
    ''' sSymName is filled from GetSymbolName and printed only on the Symbol row of symbol entries.
    ''' </summary>
    Dim sSymName As String
    ''' <summary>
    ''' sTextString holds GetTextString's result and is written only in text entries, without
    ''' rounding or trimming.
    ''' </summary>
    Dim sTextString As String

    ''' <summary>
    ''' Load runs when the form is first loaded, so the whole listing is built before the window is
    ''' shown. No other code in this class writes to the box, so the listing stays as built until
    ''' the form is closed.
    ''' </summary>
    Private Sub frmObjectInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The skin comes from udtGlobal.SkinName so this window matches the rest of the
        ' application.
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        ' All output is appended at the caret through SelectedText, so the box must be empty
        ' before either pass runs.
        txtObjectInfo.Text = ""

        'do appropriate action based upon requested measurement units
        Select Case udtGlobal.iUnits
            Case unCM 'CADMATE units = “Inches”, “Feets”, etc.
                ' Only one of the two passes runs per load, so the box never mixes raw and
                ' converted entries. This pass writes the same rows as GetObjectInfo, but with
                ' line, arc and circle values scaled.
                GetCMObjectInfo()
            Case Else
                ' Every iUnits value other than unCM takes the raw pass. An unrecognised unit
                ' setting therefore still produces a full listing, just without the dUnits factor.
                GetObjectInfo()
        End Select

        ' The caption is set again after the box is filled, so it reads the same whichever pass
        ' ran.
        Me.Text = "Object Information"
    End Sub

    ''' <summary>
    ''' This is the raw-unit pass. Every value is printed as the CAD engine returns it, passed
    ''' through RoundNum where noted.
    ''' </summary>
    Private Sub GetObjectInfo()
        ' dpCenter is filled and read only inside the arc case. Its X and Y are passed directly to
        ' GetArcData as the center outputs, and the Center row prints them afterwards.
        Dim dpCenter As Point2d
        ' The Try covers the whole walk, so an exception from any engine call or row write ends
        ' the listing at that point. The failing entity is not skipped; the walk does not continue
        ' past it.
        Try
            ' Numbering restarts at zero each time this runs, so the first listed object is "# 1".
            iCount = 0

            ' First runs before FirstSelected, but its return value is replaced on the next line.
            ' Whether the loop starts at all therefore depends only on FirstSelected's result.
            bReturnVal = gActiveCAD.First(lEHandle)
            ' The walk follows the selection set, so only selected entities are listed, in the
            ' order NextSelected hands them back.
            bReturnVal = gActiveCAD.FirstSelected(lEHandle)

            ' The loop runs only while FirstSelected and then NextSelected return True. With
            ' nothing selected, no entry is written and the box stays empty.
            Do While bReturnVal = True
                ' iCount rises for every selected handle, even one whose kind matches no case
                ' below. Such an entity writes nothing, so the printed numbers can skip: a line,
                ' then an unlisted kind, then a circle appear as "# 1" and "# 3".
                iCount = iCount + 1

                ' GetKind is called once per entity, and the value kept in lKind is the only thing
                ' that decides which case writes the entry.
                lKind = gActiveCAD.GetKind(lEHandle)

                ' There are seven cases, for line, arc, circle, raster image, point, text and
                ' symbol, and GetCMObjectInfo has the same seven in the same order. A change to
                ' one entry layout usually has to be made in both passes.
                Select Case lKind
                    ' A line entry reads its layer, both endpoints, its angle and its length
                    ' before any text is written. Every row below therefore works only from values
                    ' already in the fields.
                    Case CADDefs.Kind.kLine
                        sEType = "Line"
                        GetLayerName(lEHandle, sELayer)
                        gActiveCAD.GetLayerIndex(lEHandle)
                        ' Base points 0 and 1 are the two ends shown as P1 and P2. They are also
                        ' what ComputeLineAngle receives, in X1, Y1, X2, Y2 order, so swapping
                        ' them changes the printed angle.
                        GetPointBP(lEHandle, 0, dpP0)
                        GetPointBP(lEHandle, 1, dpP1)
                        ' ComputeLineAngle's result is passed through RAD2DEG, so the Angle row is
                        ' in degrees. For example, 1.5708 comes out near 90.
                        dAngle = CADControl.ComputeLineAngle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
                        dAngle = RAD2DEG(dAngle)
                        ' EntityLength's output decides below whether this line gets its point,
                        ' angle and length rows at all.
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)

                        ' Every row is written by setting SelectionFont first and then assigning
                        ' SelectedText, which inserts at the caret in that font. Swapping the two
                        ' lines would give the text the previous font. Labels are bold and values
                        ' are regular.
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        ' Each entry opens with "# n" on its own line, and the space after the
                        ' number is part of the written text.
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        ' The entity number row ends in Lf while the value rows end in CrLf. The
                        ' layout relies on these exact breaks.
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        ' "Object:" gets one tab while "Type:", "P1:" and "Angle:" get two. Keep
                        ' these counts when adding a label so its value starts in the same column
                        ' as the existing rows.
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        ' The object name row ends in Lf alone, unlike the CrLf that ends the
                        ' layer row after it.
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        ' The "Type:" label is followed by sELayer, so this row shows the layer
                        ' field. The entity kind is already on the Object row above it.
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        ' Only an entity with a positive length gets its points, angle and length
                        ' written. A zero or negative length leaves a single red "Length: 0" row
                        ' instead.
                        If dELength > 0 Then
                            ' A non-zero coordinate goes through RoundNum. An exact zero is
                            ' printed by CStr as "0". Each coordinate is tested on its own, so one
                            ' point can mix both forms.
                            If dpP0.X <> 0 Then
                                ' Worked case: a start point of (0, 7.25) takes the Else branch
                                ' for X and writes "P1:" then "0, ". The Y test below then sends
                                ' 7.25 through RoundNum, so one row carries both forms.
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                            End If
                            ' The Y half has no label of its own. It continues the P1 row after
                            ' the ", " written above and closes that row with CrLf.
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                            End If
                            ' P2 follows the same X-then-Y pattern as P1, using base point 1.
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.X) & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.Y) & ControlChars.CrLf
                            End If
                            ' The Angle row is written only inside the positive-length branch. A
                            ' zero-length line therefore shows no angle, even though dAngle was
                            ' already computed for it.
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Angle: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dAngle)) & ControlChars.CrLf
                            ' The Length row is the last of a line entry. Its value ends with CrLf
                            ' plus Lf, so a blank line separates it from the next "# n".
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The length is known to be positive in this branch. Math.Abs is
                            ' applied after RoundNum.
                            txtObjectInfo.SelectedText = CStr(Math.Abs(RoundNum(dELength))) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            ' The zero-length row is written entirely in bold as one piece of
                            ' text, with no separate regular-weight value part.
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            ' SelectionColor is set before SelectedText so the inserted row takes
                            ' the red colour. Setting it afterwards would colour nothing already
                            ' written.
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: " & "0" & ControlChars.CrLf & ControlChars.Lf
                            ' Putting the colour back to ForeColor right after the red row stops
                            ' the next entry's rows from being inserted in red.
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                    ' An arc entry has three points, a center, a radius, start and span angles and
                    ' a length. All of them are read before the first row is written.
                    Case CADDefs.Kind.kArc
                        sEType = "Arc"
                        GetLayerName(lEHandle, sELayer)
                        ' Base points 0, 1 and 2 become the P1, P2 and P3 rows. Only arc entries
                        ' print a P3.
                        GetPointBP(lEHandle, 0, dpP0)
                        GetPointBP(lEHandle, 1, dpP1)
                        GetPointBP(lEHandle, 2, dpP2)
                        ' GetArcData writes the center coordinates straight into dpCenter's fields
                        ' and the radius and angles into the class fields. These values are
                        ' printed as returned, after RoundNum.
                        bReturnVal = gActiveCAD.GetArcData(lEHandle, dpCenter.X, dpCenter.Y, dArcRadius, dArcStartAngle, dArcSpanAngle)
                        ' This arc length fills dELength for the test and the Length row below.
                        ' The Center, Radius and angle rows are written only when that length is
                        ' positive.
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)

                        ' The header rows repeat in every case of both passes, and only sEType
                        ' differs between them, except that the raster case leaves out the Type
                        ' row. Changing the header layout means editing each copy.
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        ' A zero or negative arc length hides all arc geometry, including the
                        ' center and radius, and shows only the red "Length: 0" row.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                            End If
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.X) & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.Y) & ControlChars.CrLf
                            End If
                            ' P3 uses the same zero test as the other points. For example, with
                            ' (12.5, 0) the X goes through RoundNum and the Y is written as "0".
                            If dpP2.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP2.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP2.X) & ", "
                            End If
                            If dpP2.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP2.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP2.Y) & ControlChars.CrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            ' The center coordinates skip the zero test used for the points. Both
                            ' always pass through RoundNum and share one row, separated by a comma
                            ' and a space.
                            txtObjectInfo.SelectedText = "Center: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpCenter.X)) & ", " & CStr(RoundNum(dpCenter.Y)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            ' This radius is the GetArcData value, not one measured from the
                            ' points as in the circle case.
                            txtObjectInfo.SelectedText = "Radius: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dArcRadius)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            ' The start and span angles are printed straight from GetArcData
                            ' through RoundNum, with no RAD2DEG step such as the line angle gets.
                            txtObjectInfo.SelectedText = "Start Angle: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dArcStartAngle)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Span Angle: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dArcSpanAngle)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The arc's Length row closes the entry with CrLf and Lf, like the
                            ' last row of every other entry.
                            txtObjectInfo.SelectedText = CStr(Math.Abs(RoundNum(dELength))) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: " & "0" & ControlChars.CrLf & ControlChars.Lf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                        ' The length is cleared once the arc is written, so a later object never
                        ' starts from this arc's value.
                        dELength = 0
                    ' A circle entry reads two base points and its length. No center is requested
                    ' from the engine, and only P1 and P2 are shown.
                    Case CADDefs.Kind.kCircle
                        sEType = "Circle"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        GetPointBP(lEHandle, 1, dpP1)
                        ' This EntityLength value later appears on the Circum row and also drives
                        ' the positive-length test.
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' The radius is taken as the distance between the first two base points,
                        ' not read from the CAD engine. For example, points (0, 0) and (3, 4) give
                        ' 5.
                        dCircleRadius = LINELENGTH(dpP0, dpP1)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        ' A circle with no positive length writes a plain "Length: 0" row. Unlike
                        ' the line and arc cases, it sets no red colour.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                            End If
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.X) & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.Y) & ControlChars.CrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            ' The Circum row shows the EntityLength value, so for a circle the
                            ' "length" is its circumference.
                            txtObjectInfo.SelectedText = "Circum: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' Math.Abs is applied after RoundNum, as on the Length rows. This row
                            ' ends with CrLf only because the Radius row still follows.
                            txtObjectInfo.SelectedText = CStr(Math.Abs(RoundNum(dELength))) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' Example: base points (1, 1) and (4, 5) give a LINELENGTH of 5. That
                            ' value prints here and closes the entry with a blank line.
                            txtObjectInfo.SelectedText = CStr(RoundNum(dCircleRadius)) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            ' Only the font is set before this row, so it takes the colour
                            ' currently at the caret. The line and arc branches reset that colour
                            ' to ForeColor after their red rows.
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & "0" & ControlChars.CrLf & ControlChars.Lf
                        End If
                    ' A raster image gets only the number, object name and first base point. It
                    ' has no layer row, and its entry ends with a blank line after the
                    ' coordinates.
                    Case CADDefs.Kind.kRasterImage
                        sEType = "Raster Image"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        ' For a raster image the P1 row follows the Object row directly, with
                        ' nothing written between them.
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' CrLf followed by Lf closes the entry and leaves a blank line before
                            ' the next object.
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf & ControlChars.Lf
                        End If
                    ' A point shows its layer and a single coordinate pair, with no length test,
                    ' because it has no extent.
                    Case CADDefs.Kind.kPoint
                        sEType = "Point"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        ' The point's P1 row is its last row. The Y part ends with CrLf and Lf in
                        ' both branches, so the blank line appears whether Y is zero or not.
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf & ControlChars.Lf
                        End If
                    ' A text entry shows its layer, first base point and string, with no length
                    ' test, so no zero-length check can hide it.
                    Case CADDefs.Kind.kText
                        sEType = "Text"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        ' The text string is taken from the engine as it is and printed in full
                        ' after the Text label.
                        sTextString = gActiveCAD.GetTextString(lEHandle)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The Y part here ends with CrLf only, because the Text row still
                            ' follows.
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                        End If
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        ' The Text label takes two tabs, like Type and P1, so its value lines up
                        ' with theirs.
                        txtObjectInfo.SelectedText = "Text: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        ' Line breaks inside the string are inserted as they are, so such an entry
                        ' spans more lines in the box.
                        txtObjectInfo.SelectedText = sTextString & ControlChars.CrLf & ControlChars.Lf
                    ' A symbol entry follows the text layout, with sSymName on the last row in
                    ' place of the string.
                    Case CADDefs.Kind.kSymbol
                        sEType = "Symbols"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        ' The symbol name from GetSymbolName is printed on the Symbol row after
                        ' the insertion point.
                        sSymName = gActiveCAD.GetSymbolName(lEHandle)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                        End If
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        ' "Symbol:" takes one tab, like "Object:", "Center:" and "Length:".
                        txtObjectInfo.SelectedText = "Symbol: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sSymName & ControlChars.CrLf & ControlChars.Lf
                End Select

                ' bReturnVal is overwritten inside several cases by EntityLength and GetArcData,
                ' so this NextSelected result is the only value the loop condition sees. Keep this
                ' call as the last step of the loop body, or a failed length lookup could end or
                ' extend the walk.
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            Loop

            ' This moves the caret back to the start once all entries are appended, so the box
            ' opens at the first object.
            txtObjectInfo.SelectionStart = 0
        Catch ex As System.Exception
            ' Any exception is reported through GeneralError with this method's name. Rows already
            ' written stay in the box.
            Dim sProcName As String
            ' GetCurrentMethod.Name gives "GetObjectInfo" here, so the error report names this
            ' pass without a hard-coded string.
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' GeneralError receives the method name and the exception. This method then returns
            ' normally, and Load goes on to set the caption.
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This pass matches GetObjectInfo row for row. The difference is that points, lengths and the
    ''' circle radius are multiplied by udtGlobal.dUnits before they are tested and printed.
    ''' </summary>
    Private Sub GetCMObjectInfo()
        ' The Try wraps the dpCenter setup and the whole walk. A failure in any conversion or
        ' engine call ends this pass and goes to GeneralError.
        Try
            ' The center is a fresh Point2d on each call, and GetArcData fills it for every arc.
            Dim dpCenter As Point2d
            dpCenter = New Point2d

            ' As in the raw pass, First runs first but only FirstSelected's result is kept for the
            ' first loop test.
            bReturnVal = gActiveCAD.First(lEHandle)
            bReturnVal = gActiveCAD.FirstSelected(lEHandle)

            ' The loop continues only while the latest FirstSelected or NextSelected call returned
            ' True. The NextSelected call must stay the last assignment to bReturnVal before this
            ' test.
            Do While bReturnVal = True
                ' Numbering continues from the field's current value. On a new form instance
                ' iCount starts at 0, so the first entry shown is "# 1".
                iCount = iCount + 1

                lKind = gActiveCAD.GetKind(lEHandle)

                ' These are the same seven cases as in GetObjectInfo. Only the line, arc and
                ' circle cases multiply their values by dUnits.
                Select Case lKind
                    ' The line case reads the same values as in the raw pass, then scales the
                    ' points and the length before writing any row.
                    Case CADDefs.Kind.kLine
                        sEType = "Line"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        GetPointBP(lEHandle, 1, dpP1)
                        ' From here on the points hold converted values, and the angle, length
                        ' test and printed rows all use them. For example, with dUnits at 12 a
                        ' coordinate of 2.5 becomes 30.
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        ' Both axes are multiplied by the same dUnits, so for a positive factor
                        ' the computed angle matches the unconverted one.
                        dAngle = CADControl.ComputeLineAngle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
                        dAngle = RAD2DEG(dAngle)
                        ' EntityLength returns the unconverted length, and the next step scales
                        ' it.
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' The length is converted before the dELength > 0 test. A dUnits of zero
                        ' or less therefore sends every line to the red "Length: 0" row.
                        dELength = dELength * udtGlobal.dUnits

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        ' With dUnits = 12, a raw length of 0.5 becomes 6 and passes the test. A
                        ' raw 0 stays 0 and shows the red row whatever dUnits is.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                ' The zero tests now run on converted coordinates. For any nonzero
                                ' dUnits a raw zero stays zero and a raw nonzero stays nonzero, so
                                ' each branch matches the one the raw pass takes.
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                            End If
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.X) & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.Y) & ControlChars.CrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Angle: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dAngle)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' Example: a raw length of 2.5 with dUnits 12 is written here as the
                            ' RoundNum of 30.
                            txtObjectInfo.SelectedText = CStr(Math.Abs(RoundNum(dELength))) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: " & "0" & ControlChars.CrLf & ControlChars.Lf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                    ' The arc case converts the points, center, radius and length, but not the
                    ' start and span angles.
                    Case CADDefs.Kind.kArc
                        sEType = "Arc"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        GetPointBP(lEHandle, 1, dpP1)
                        GetPointBP(lEHandle, 2, dpP2)
                        ' All three arc points are converted before the arc rows are built, in the
                        ' same way as the line endpoints.
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        dpP2.X = dpP2.X * udtGlobal.dUnits
                        dpP2.Y = dpP2.Y * udtGlobal.dUnits
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' GetArcData fills the dpCenter created above and the three arc fields
                        ' with unconverted values. The center and radius are scaled a few steps
                        ' below.
                        bReturnVal = gActiveCAD.GetArcData(lEHandle, dpCenter.X, dpCenter.Y, dArcRadius, dArcStartAngle, dArcSpanAngle)
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' This is the value both the length test and the Length row use, so the
                        ' conversion must stay after the last EntityLength call.
                        dELength = dELength * udtGlobal.dUnits
                        ' Example: with dUnits 2.54, a raw center of (1, 2) becomes (2.54, 5.08)
                        ' before the Center row prints it through RoundNum.
                        dpCenter.X = dpCenter.X * udtGlobal.dUnits
                        dpCenter.Y = dpCenter.Y * udtGlobal.dUnits
                        ' The radius is scaled here because it is a distance. The start and span
                        ' angles keep the values GetArcData returned.
                        dArcRadius = dArcRadius * udtGlobal.dUnits

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        ' This test uses the scaled length, so with a positive dUnits its outcome
                        ' matches the raw pass. With dUnits of 0, every arc shows the red row.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                            End If
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.X) & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.Y) & ControlChars.CrLf
                            End If
                            If dpP2.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP2.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP2.X) & ", "
                            End If
                            If dpP2.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP2.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP2.Y) & ControlChars.CrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Center: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpCenter.X)) & ", " & CStr(RoundNum(dpCenter.Y)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dArcRadius)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Start Angle: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dArcStartAngle)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Span Angle: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dArcSpanAngle)) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(Math.Abs(RoundNum(dELength))) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: " & "0" & ControlChars.CrLf & ControlChars.Lf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                        ' Clearing dELength after the arc matches the raw pass. The other cases
                        ' leave their converted value in the field until the next length lookup.
                        dELength = 0
                    ' The circle case scales both base points and the circumference. The radius is
                    ' then measured between the already scaled points.
                    Case CADDefs.Kind.kCircle
                        sEType = "Circle"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        GetPointBP(lEHandle, 1, dpP1)
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' The circumference is converted before the positive-length test, the same
                        ' as for lines and arcs.
                        dELength = dELength * udtGlobal.dUnits
                        ' The radius is the distance between the two base points after they have
                        ' been converted.
                        dCircleRadius = LINELENGTH(dpP0, dpP1)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                            End If
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.X)) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & ControlChars.Tab & ControlChars.Tab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.X) & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(RoundNum(dpP1.Y)) & ControlChars.CrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = CStr(dpP1.Y) & ControlChars.CrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            ' The Circum label takes one tab, so its value starts in the same
                            ' column as the Radius and Length values.
                            txtObjectInfo.SelectedText = "Circum: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(Math.Abs(RoundNum(dELength))) & ControlChars.CrLf
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' Worked example: raw points (0, 0) and (3, 4) with dUnits 2 become
                            ' (0, 0) and (6, 8). LINELENGTH then gives 10 for this row, while the
                            ' Circum row shows twice the raw EntityLength.
                            txtObjectInfo.SelectedText = CStr(RoundNum(dCircleRadius)) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & "0" & ControlChars.CrLf & ControlChars.Lf
                        End If
                    ' The raster, point, text and symbol cases in this pass do not multiply their
                    ' point by dUnits. Their P1 rows print the same numbers as in GetObjectInfo.
                    Case CADDefs.Kind.kRasterImage
                        sEType = "Raster Image"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf & ControlChars.Lf
                        End If
                    ' A point's coordinates are written here exactly as GetPointBP returns them,
                    ' with no dUnits factor, even though this is the converted pass.
                    Case CADDefs.Kind.kPoint
                        sEType = "Point"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf & ControlChars.Lf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf & ControlChars.Lf
                        End If
                    ' The text case has no scaling step. The layer, point and string are read and
                    ' written the same way as in the raw pass.
                    Case CADDefs.Kind.kText
                        sEType = "Text"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        sTextString = gActiveCAD.GetTextString(lEHandle)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                        End If
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Text: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sTextString & ControlChars.CrLf & ControlChars.Lf
                    ' The symbol case likewise has no scaling step, and its entry matches the raw
                    ' pass row for row.
                    Case CADDefs.Kind.kSymbol
                        sEType = "Symbols"
                        GetLayerName(lEHandle, sELayer)
                        GetPointBP(lEHandle, 0, dpP0)
                        sSymName = gActiveCAD.GetSymbolName(lEHandle)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = CStr(iCount) & " " & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & ControlChars.Lf
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & ControlChars.Tab & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & ControlChars.CrLf
                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.X)) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & ControlChars.Tab & ControlChars.Tab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.X) & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(RoundNum(dpP0.Y)) & ControlChars.CrLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = CStr(dpP0.Y) & ControlChars.CrLf
                        End If
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Symbol: " & ControlChars.Tab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sSymName & ControlChars.CrLf & ControlChars.Lf
                End Select

                ' NextSelected moves the walk to the next selected handle. Its result alone
                ' decides whether the loop body runs again, because it replaces every value the
                ' cases left in bReturnVal.
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            Loop
        Catch ex As System.Exception
            ' Errors are reported by method name, as in GetObjectInfo. Whatever was appended
            ' before the failure remains visible.
            Dim sProcName As String
            ' Reflection gives "GetCMObjectInfo" here, so the report names the converted pass.
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Inside this sub, lEHandle and sELayer are the parameters, which hide the class fields of the
    ''' same names. The layer of the given entity is read through GetLayer.
    ''' </summary>
    Private Sub GetLayerName(ByVal lEHandle As Long, ByRef sELayer As String)
        Dim lLayer As Long
        lLayer = gActiveCAD.GetLayer(lEHandle)
    End Sub

    ''' <summary>
    ''' Clicking Close clears the global current-tool value and then disposes this form. Nothing in
    ''' this class reads glCurrUserTool, so the reset only matters to code elsewhere that uses it.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The current user tool is reset to 0 before Dispose, because no code on this form runs
        ' after Dispose.
        glCurrUserTool = 0 'clear current user tool

        ' Dispose closes the window and releases the components created in InitializeComponent.
        Me.Dispose()
    End Sub
End Class
