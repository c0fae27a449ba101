' Builds four two-column label/value tables at the end of the shared rich-edit document doc: a
' chart header, the main body measurements, the optional measurements and a client contact sheet.
' Every builder takes the same path. It records the current table count, creates a one-row,
' one-cell table at the document end, appends a second cell and re-reads the table by the recorded
' index. It then fills row 0 and grows the table one InsertAfter at a time, passing each label and
' value to AddTableCells, before styling every filled row. Each table goes at doc.Range.End, so
' tables appear in the order callers invoke these methods. Values come from shared structures such
' as udtMeas, udtOptionalChart, udtClient and udtGlobal, which must be loaded first, and
' exceptions go to GeneralError with the method's name rather than being rethrown.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Office.Tables
Imports DevExpress.Office.Characters
Imports System.Linq

Module modMeasuresTables

    ''' <summary>
    ''' Scratch label text for the row being written, overwritten before each AddTableCells call;
    ''' CreateClientsTable declares its own local sLabel, so only the three measurement builders
    ''' write this field.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Scratch value text shared the same way; CreateMeasurementsTable and
    ''' CreateOptionalMeasurementsTable declare a local sData that hides this field, so only the
    ''' header and client tables write here.
    ''' </summary>
    Private sData As String

    ''' <summary>
    ''' Writes the chart header rows: chart name, creation date, unit system and, only when
    ''' udtMeas.SeatedFigure is True, a fourth row. With bBlankTable True only the name cell is left
    ''' empty; date and units are still written. Worked count: without a seated figure the rows are
    ''' 0, 1 and 2, so iFirstRow ends at 2 and the styling loop covers rows 0 to 2; with one it ends
    ''' at 3.
    ''' </summary>
    Friend Sub CreateMeasurementsHeaderTable(ByVal bBlankTable As Boolean)
        Dim lCount As Integer
        Dim iRow As Integer
        Dim iFirstRow As Integer
        Dim iCol As Integer = 1
        Dim iFirstCol As Integer
        Dim oTable As Table
        Dim oCell As TableCell = Nothing
        Try

            ' Taken before Create, this count becomes the zero-based index of the new table,
            ' because a table created at the document end is the last entry in doc.Tables.
            Dim iNewTable As Integer = doc.Tables.Count
            ' Starts with one row and one cell; the value column is added by appending a cell
            ' rather than at creation.
            oTable = doc.Tables.Create(doc.Range.End, 1, 1) 'create a new table

            Dim tblRow As TableRow = oTable.Rows(0)
            ' Appending to row 0 gives it two cells, and every later row is inserted after an
            ' existing two-cell row, which the styling loop depends on when it reads Cells(1).
            tblRow.Cells.Append()
            ' Reloads the table from the document's collection using the index captured before
            ' creation, and all later work uses this reference.
            oTable = doc.Tables(iNewTable)
            SetColumnWidth(oTable, 4)
            'fill the table with the next client's information

            sLabel = "Chart Name:"
            sData = ""
            If Not bBlankTable Then
                sData = gsFirstName & " " & gsLastName
            End If
            ' iFirstRow is still 0 here, so the name goes into the row the table was created with
            ' and no InsertAfter is needed.
            AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each new row is inserted after the current one and the index is then advanced,
            ' keeping iFirstRow equal to the last filled row; the returned row is not used because
            ' AddTableCells addresses rows by index.
            Dim row As TableRow = oTable.Rows.InsertAfter(iFirstRow)
            iFirstRow += 1
            ' An empty DateEntered is replaced by today's short date and written back into
            ' udtStyle, so the default outlives this table for any later reader of that structure;
            ' the date format follows the current culture.
            If udtStyle.DateEntered = String.Empty Then udtStyle.DateEntered = Today.ToShortDateString
            sLabel = "Date Created:"
            sData = udtStyle.DateEntered
            AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            row = oTable.Rows.InsertAfter(iFirstRow)
            iFirstRow += 1
            sLabel = "Units:"
            ' Only iUnits = 1 prints Centimeters; 0, 2 or any other value falls through to Inches.
            Select Case udtGlobal.iUnits
                Case 1
                    sData = "Centimeters"
                Case Else
                    sData = "Inches"
            End Select
            AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' Optional fourth row: when SeatedFigure is False nothing is inserted and iFirstRow
            ' stays at 2.
            If udtMeas.SeatedFigure Then
                row = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Seated Figure:"
                sData = "Yes"
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Styling happens once, after all rows exist, inside BeginUpdate/EndUpdate, so the
            ' table's formatting changes are applied as one batch.
            oTable.BeginUpdate()
            ' lCount holds the last filled row index and the For bounds are inclusive, so rows
            ' 0..lCount are all visited; iFirstRow is then reused as the loop counter and no
            ' longer means the last row.
            lCount = iFirstRow
            For iFirstRow = 0 To lCount
                ' iCol is 1, so cells 0 and 1 (label and value) of each row get the same
                ' SetTableCells and ChangeCellLineStyle treatment.
                For iFirstCol = 0 To iCol
                    oCell = oTable.Rows(iFirstRow).Cells(iFirstCol)
                    SetTableCells(oCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception
            ' Reflection supplies this method's name for the error report; after GeneralError the
            ' sub simply ends, so rows added before the failure stay in the document.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the main measurement table. Lengths are multiplied by udtGlobal.dUnits and passed
    ''' through RoundNum before display, while weight is shown as stored. udtGlobal.ProgramFlag adds
    ''' rows: 1 adds front length and front shoulder width, 2 adds age and figure type, 1, 4 and 5
    ''' add bra cup size, and 4 adds seven bust rows. Worked count: flag 1 fills rows 0 to 12, flag
    ''' 2 fills 0 to 11, flag 4 fills 0 to 17, flag 5 fills 0 to 10, and any other flag gives the
    ''' ten common rows, 0 to 9.
    ''' </summary>
    Friend Sub CreateMeasurementsTable(ByVal bBlankTable As Boolean)
        Dim lCount As Integer
        Dim iCol As Integer = 1
        Dim iRow As Integer
        Dim row As TableRow
        ' Local sData hides the module field; its initial empty value is what the first row shows
        ' in a blank table, and every later row resets it to empty before the optional fill.
        Dim sData As String = ""
        Dim sGender As String
        Try
            Dim iNewTable As Integer = doc.Tables.Count
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim oCell As TableCell = Nothing
            ' iRow is 0 here and, from now on, always equals the index of the last row filled.
            Dim tblRow As TableRow = oTable.Rows(iRow)
            tblRow.Cells.Append()
            oTable = doc.Tables(iNewTable)
            SetColumnWidth(oTable, 4)

            sLabel = "Chest Circumference:"
            If Not bBlankTable Then
                ' dUnits scales the stored value into the display unit before rounding; for
                ' example, with dUnits = 2 a stored 18.25 is passed to RoundNum as 36.5.
                sData = RoundNum(udtMeas.ChestCir * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            ' Single-branch Select: only ProgramFlag 1 gets the Center Front Length row, which
            ' lands between chest and center back.
            Select Case udtGlobal.ProgramFlag
                Case 1 'woman
                    row = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Center Front Length:"
                    sData = ""
                    If Not bBlankTable Then
                        sData = RoundNum(udtMeas.Cf * udtGlobal.dUnits).ToString
                    End If
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Center Back Length:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.Cb * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Again only ProgramFlag 1 adds a row, Front Shoulder Width, placed just before Back
            ' Shoulder Width.
            Select Case udtGlobal.ProgramFlag
                Case 1 'woman
                    row = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Front Shoulder Width:"
                    sData = ""
                    If Not bBlankTable Then
                        sData = RoundNum(udtMeas.FWidth * udtGlobal.dUnits).ToString
                    End If
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Back Shoulder Width:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.BWidth * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Neck Circumference:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.NeckCir * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Waist Circumference:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Hip Circumference:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.HipCir * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Crotch Length:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.CrotchLength * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Bicep Circumference:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.Bicep * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Height:"
            sData = ""
            If Not bBlankTable Then
                sData = RoundNum(udtMeas.Height * udtGlobal.dUnits).ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = oTable.Rows.InsertAfter(iRow)
            iRow += 1
            sLabel = "Weight:"
            sData = ""
            If Not bBlankTable Then
                ' Weight is the only measurement not multiplied by dUnits or rounded, so it prints
                ' in its stored form whatever the unit setting.
                sData = udtMeas.Weight.ToString
            End If
            AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' ProgramFlag 2 adds two rows after weight: the age as stored and a figure type
            ' derived from udtMeas.Gender.
            Select Case udtGlobal.ProgramFlag
                Case 2 'Girl
                    row = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Child's Age:"
                    sData = ""
                    If Not bBlankTable Then
                        ' Age is assigned without ToString; Option Strict Off lets any needed
                        ' conversion to String happen implicitly.
                        sData = udtMeas.Age
                    End If
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Gender 1 maps to Girls, 2 to Boys, and any other value, including 0, to N/A;
                    ' the mapping runs even for a blank table, but its result is then not written.
                    Select Case udtMeas.Gender
                        Case 1
                            sGender = "Girls"
                        Case 2
                            sGender = "Boys"
                        Case Else
                            sGender = "N/A"
                    End Select
                    row = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Figure Type:"
                    sData = ""
                    If Not bBlankTable Then
                        sData = sGender
                    End If
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Bra cup size appears for flags 1, 4 and 5 only; since the age and figure rows need
            ' flag 2, the two groups never appear together.
            Select Case udtGlobal.ProgramFlag
                Case 1, 4, 5
                    row = oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                    sLabel = "Bra Cup Size:"
                    sData = ""
                    If Not bBlankTable Then
                        ' BraCupSize is written as stored, without the unit scaling and rounding
                        ' used for lengths.
                        sData = udtMeas.BraCupSize
                    End If
                    AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End Select

            ' Flag 4 alone adds seven bust rows after the cup size; with flag 4 the cup size is at
            ' row 10 and these rows take indexes 11 to 17.
            If udtGlobal.ProgramFlag = 4 Then

                row = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Bra Bust Circumference:"
                sData = ""
                If Not bBlankTable Then
                    sData = RoundNum(udtMeas.BraBustCir * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Bra Bust Point:"
                sData = ""
                If Not bBlankTable Then
                    sData = RoundNum(udtMeas.BraBustPt * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Bust Depth:"
                sData = ""
                If Not bBlankTable Then
                    sData = RoundNum(udtMeas.BustDepth * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Bust Point:"
                sData = ""
                If Not bBlankTable Then
                    sData = RoundNum(udtMeas.BustPoint * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Bust Mound:"
                sData = ""
                If Not bBlankTable Then
                    sData = RoundNum(udtMeas.BustMound * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Bust Curve:"
                sData = ""
                If Not bBlankTable Then
                    sData = RoundNum(udtMeas.BustCurve * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                row = oTable.Rows.InsertAfter(iRow)
                iRow += 1
                sLabel = "Bust Radius:"
                sData = ""
                If Not bBlankTable Then
                    sData = RoundNum(udtMeas.BustRadius * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            oTable.BeginUpdate()
            ' iRow is the last filled index, for example 12 for flag 1, so rows 0..12 are styled.
            ' A row inserted without its increment would be left unstyled, and an extra increment
            ' would make Rows(iRow) run past the last row and end in the Catch.
            lCount = iRow
            For iRow = 0 To lCount
                For iCell As Integer = 0 To iCol
                    oCell = oTable.Rows(iRow).Cells(iCell)
                    SetTableCells(oCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            ' Same error path as the header table: the method name is reported and any rows
            ' already added remain.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the optional measurements. Each fixed row appears only when its value is non-zero or
    ''' bBlankTable is True, so a blank form lists every fixed label. The dart rows additionally
    ''' need flag 1, 4 or 5, and underbust needs giBodyType 0 unless the table is blank. The ten
    ''' custom rows depend only on non-empty label text in MeasText1..MeasText10, even for a blank
    ''' table, which then shows the label with an empty value.
    ''' </summary>
    Friend Sub CreateOptionalMeasurementsTable(ByVal bBlankTable As Boolean)
        Dim lCount As Integer
        Dim iCol As Integer = 1
        Dim iRow As Integer
        Dim iFirstCol As Integer
        ' Local sData hides the module field; each block sets it to empty or to the rounded value
        ' before use.
        Dim sData As String
        Try
            Dim iNewTable As Integer = doc.Tables.Count
            ' iRow is still 0 and iCol is 1, so this creates one fixed-width row with a single
            ' cell; the second cell is appended next.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, iRow + 1, iCol, AutoFitBehaviorType.FixedColumnWidth)
            Dim oCell As TableCell = Nothing
            ' In this method iFirstCol is used as the row index: it starts at 0 and is advanced
            ' once per inserted row.
            Dim tblRow As TableRow = oTable.Rows(iFirstCol)
            tblRow.Cells.Append()

            oTable = doc.Tables(iNewTable)
            SetColumnWidth(oTable, 4)

            ' The first fixed row writes straight into row 0, the row the table was created with,
            ' and inserts nothing.
            If (udtOptionalChart.ShortLength <> 0) Or (bBlankTable = True) Then
                sLabel = "Center Back/Top Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.ShortLength * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' Every later block inserts after the current last row and advances iFirstCol, so the
            ' rows that do appear stay in the order of these checks.
            If (udtOptionalChart.KneeLength <> 0) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Center Back/Knee Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.KneeLength * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If (udtOptionalChart.FloorLength <> 0) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Center Back/Floor Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.FloorLength * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If (udtOptionalChart.InseamLength <> 0) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Pant Inseam Length:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.InseamLength * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If (udtOptionalChart.KneeDepth <> 0) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Knee Depth:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.KneeDepth * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            Select Case udtGlobal.ProgramFlag
                Case 1, 4, 5
                    ' For a numeric field, comparing with Nothing compares with its default value
                    ' 0, so these tests act like the <> 0 checks on the other rows.
                    If (udtOptionalChart.DartPtVert <> Nothing) Or (bBlankTable = True) Then
                        tblRow = oTable.Rows.InsertAfter(iFirstCol)
                        iFirstCol += 1
                        sLabel = "Dart Point Vertical:"
                        sData = ""
                        If bBlankTable = False Then
                            sData = RoundNum(udtOptionalChart.DartPtVert * udtGlobal.dUnits).ToString
                        End If
                        AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                    If (udtOptionalChart.DartPtHorz <> Nothing) Or (bBlankTable = True) Then
                        tblRow = oTable.Rows.InsertAfter(iFirstCol)
                        iFirstCol += 1
                        sLabel = "Dart Point Horizontal:"
                        sData = ""
                        If bBlankTable = False Then
                            sData = RoundNum(udtOptionalChart.DartPtHorz * udtGlobal.dUnits).ToString
                        End If
                        AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
            End Select
            If (udtOptionalChart.SideseamFloor <> 0) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Sideseam to Floor:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.SideseamFloor * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' Outside a blank table the row needs both giBodyType = 0 and a non-zero UnderBust; a
            ' blank table shows it for any body type.
            If ((giBodyType = 0) And (udtOptionalChart.UnderBust <> Nothing)) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Underbust Circumference:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.UnderBust * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If (udtOptionalChart.HighHipCir <> Nothing) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Low Waist Circumference:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.HighHipCir * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If (udtOptionalChart.ElbowLength <> Nothing) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Underarm to Elbow:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.ElbowLength * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If (udtOptionalChart.WristLength <> Nothing) Or (bBlankTable = True) Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = "Underarm to Wrist:"
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.WristLength * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            ' Custom rows take their label from the stored text: a non-empty label adds the row
            ' even when its value is 0, and an empty label hides the row even when a value is
            ' stored.
            If Not udtOptionalChart.MeasText1 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText1
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas1 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText2 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText2
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas2 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText3 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText3
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas3 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText4 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText4
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas4 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText5 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText5
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas5 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText6 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText6
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas6 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText7 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText7
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas7 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText8 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText8
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas8 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText9 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText9
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas9 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If Not udtOptionalChart.MeasText10 = "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstCol)
                iFirstCol += 1
                sLabel = udtOptionalChart.MeasText10
                sData = ""
                If bBlankTable = False Then
                    sData = RoundNum(udtOptionalChart.Meas10 * udtGlobal.dUnits).ToString
                End If
                AddTableCells(oTable, iFirstCol, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            oTable.BeginUpdate()
            ' iFirstCol now holds the last filled row index; for example, with only ShortLength,
            ' KneeLength and InseamLength set it is 2, so rows 0..2 are styled.
            lCount = iFirstCol
            For iFirstCol = 0 To lCount
                ' In this loop iRow serves as the cell index, running 0 to iCol (1) across the
                ' label and value cells.
                For iRow = 0 To iCol
                    oCell = oTable.Rows(iFirstCol).Cells(iRow)
                    SetTableCells(oCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            oTable.EndUpdate()
        Catch ex As Exception
            ' Errors are reported under this method's name, and the partly built table stays in
            ' the document.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the client contact sheet from udtClient. Name, creation date and the Active row
    ''' always appear. Each other field adds a row only when its text is not empty, in the fixed
    ''' order company, title, two address lines, city, state, zip, country, telephone, fax, email,
    ''' website. This table takes no blank-form flag and sets a fixed preferred table width instead
    ''' of calling SetColumnWidth. Worked count: a client with only a telephone gets name 0, date 1,
    ''' telephone 2 and Active 3.
    ''' </summary>
    Friend Sub CreateClientsTable()
        Dim lCount As Integer
        Dim iCol As Integer = 1
        Dim iRow As Integer
        ' Local sLabel hides the module field, while sData here is the module field, so this
        ' method leaves its last value in the module.
        Dim sLabel As String
        Dim iFirstRow As Integer
        Try

            Dim iNewTable As Integer = doc.Tables.Count
            ' iRow is 0 and iCol is 1, giving one row with one fixed-width cell before the value
            ' cell is appended.
            Dim oTable As Table = doc.Tables.Create(doc.Range.End, iRow + 1, iCol, AutoFitBehaviorType.FixedColumnWidth)
            Dim oCell As TableCell = Nothing
            Dim tblRow As TableRow = oTable.Rows(0)
            tblRow.Cells.Append()

            oTable = doc.Tables(iNewTable)
            oTable.SetPreferredWidth(5, WidthType.Fixed)

            'fill the table with the next client's information
            sLabel = "Client Name:"
            sData = ""
            ' The name row is always written, first and last name joined by one space, and
            ' iFirstRow is still 0, so it fills the table's original row.
            sData = udtClient.FirstName & " " & udtClient.LastName
            AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            'Date entered
            tblRow = oTable.Rows.InsertAfter(iFirstRow)
            iFirstRow += 1
            sLabel = "Date Created:"
            ' The date is copied as stored with no default, unlike the header table; an empty
            ' DateEntered leaves this cell empty.
            sData = udtClient.DateEntered
            AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' From here each field is optional: an empty string adds no row and leaves iFirstRow
            ' unchanged, so the rows that do appear follow one another in order.
            If udtClient.CompanyName <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Company:"
                sData = udtClient.CompanyName
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.Title <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Title:"
                sData = udtClient.Title
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            If udtClient.Address1 <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Address:"
                sData = udtClient.Address1
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.Address2 <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Address"
                sData = udtClient.Address2
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.City <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "City:"
                sData = udtClient.City
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.State <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "State/Province:"
                sData = udtClient.State
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.Zip <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Zip/Postal Code:"
                sData = udtClient.Zip
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.Country <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Country:"
                sData = udtClient.Country
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.Telephone <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Telephone:"
                sData = udtClient.Telephone
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.Fax <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Fax:"
                sData = udtClient.Fax
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.Email <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "eMail:"
                sData = udtClient.Email
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If
            If udtClient.URL <> "" Then
                tblRow = oTable.Rows.InsertAfter(iFirstRow)
                iFirstRow += 1
                sLabel = "Website:"
                sData = udtClient.URL
                AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)
            End If

            ' Active is always the last row; GetYesNo supplies the text shown for ChartActive.
            tblRow = oTable.Rows.InsertAfter(iFirstRow)
            iFirstRow += 1
            sLabel = "Active"
            sData = GetYesNo(udtClient.ChartActive)
            AddTableCells(oTable, iFirstRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            oTable.BeginUpdate()
            ' iFirstRow is the last filled index; with every optional field empty it is 2 (name,
            ' date, Active), so rows 0..2 are styled.
            lCount = iFirstRow
            For iFirstRow = 0 To lCount
                For iRow = 0 To iCol
                    oCell = oTable.Rows(iFirstRow).Cells(iRow)
                    SetTableCells(oCell, 0.3F, Color.White)
                    ChangeCellLineStyle(oCell, 0)
                Next
            Next
            oTable.EndUpdate()

        Catch ex As Exception
            ' Errors are reported under this method's name; rows added before the failure remain
            ' in the document.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
