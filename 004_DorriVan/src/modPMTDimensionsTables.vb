' Builds a "Garment Dimensions" document from the current pattern measurements and saves it to the
' path in gsDimensionsRTF. GarmentDimensionsRTF sets up the document and picks which tables to
' add. GarmentDimensionsTable and PantsDimensionsTable each append one two-column table of
' label/value rows to the shared doc. Every value is scaled by udtGlobal.dUnits and rounded before
' it is shown. The table builders depend on doc already pointing at a document that has the named
' styles, so they must run inside GarmentDimensionsRTF after the style setup.
Imports DevExpress.Office
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modPMTDimensionsTables

    ''' <summary>
    ''' Scratch label and value shared by both table builders. Each row assigns them and then passes
    ''' them to AddTableCells, so their contents only matter until the next row is written.
    ''' </summary>
    Dim sLabel As String
    Dim sData As String
    ''' <summary>
    ''' Builds the whole dimensions document and writes it to disk. It chooses the garment table,
    ''' the pants table or both from giGarmentType and udtStyleText.UStyle.
    ''' </summary>
    Friend Sub GarmentDimensionsRTF()
        'Create the garment dimension document
        Try

            ' Assigning the server's document to the global doc must come first, because the style
            ' helpers, the header helpers and both table builders all write through doc. The Using
            ' block disposes the server after the save.
            Using server As New RichEditDocumentServer()
            doc = server.Document
            ' Inches are set while content and table widths are built; the unit is reset to
            ' Document just before saving.
            doc.Unit = DocumentUnit.Inch
            ' The paragraph and character styles are created before any content refers to them by
            ' name, such as "SectionTitle", "StepLabel", "TableBodyStyle" and
            ' "TableCellDividerStyle".
            AddParagraphStyles()
            AddCharacterStyles()
            InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(1, 25)

            ' When gsFormFlag is "frmCatalog", "frmPrint" or "frmSave", no tables are added, so
            ' the saved document holds only the header, the optional divider and a line feed.
            If (gsFormFlag <> "frmCatalog" And gsFormFlag <> "frmPrint" And gsFormFlag <> "frmSave") Then

                ' Garment type 5 gets the garment table, a blank line, then the pants table. Type
                ' 6 gets only the pants table. Any other type is decided by the upper style, where
                ' "Fitting Pants" selects the pants table.
                Select Case giGarmentType
                    Case 5

                        GarmentDimensionsTable()
                        AppendLineFeedText(1)
                        PantsDimensionsTable()

                    Case 6

                        PantsDimensionsTable()

                    Case Else

                        Select Case udtStyleText.UStyle

                            Case "Fitting Pants"

                                PantsDimensionsTable()

                            Case Else

                                GarmentDimensionsTable()

                        End Select

                End Select

            End If

            ' Ends the document with a line feed so the last table is followed by a paragraph.
            AppendLineFeedText(1)

            doc.Unit = DocumentUnit.Document
            ' Writes in OpenXml format to the path held in gsDimensionsRTF.
            server.SaveDocument(gsDimensionsRTF, DocumentFormat.OpenXml)
            End Using

        Catch ex As Exception

            ' If anything above throws, the error goes to GeneralError with this method's name,
            ' and the save is skipped when the failure comes before it.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the upper-garment table. Rows are added in a fixed order: neck, center lengths,
    ''' chest, shoulder and armhole, sleeve, waist and hip, leg opening, hem and CB neck to hem.
    ''' Each group is included only when the style, sleeve, armhole or garment type settings call
    ''' for it.
    ''' </summary>
    Friend Sub GarmentDimensionsTable()
        'Garment dimensions table
        Dim nColumns As Integer = 1
        Dim nColumn As Integer
        Dim iRow As Integer
        Dim dFHemLine As Double
        Dim dBHemline As Double
        Dim nTableCount As Integer

        Try

            ' Hem widths are worked out once up front. They come back already doubled, scaled and
            ' rounded, so the hem rows below print them as they are.
            GetFinishedHemWidth(dFHemLine, dBHemline)

            ' The table count taken before Create equals the zero-based index the new table will
            ' have, which is how it is fetched again after the cell is appended.
            nTableCount = doc.Tables.Count

            Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tableCell As TableCell = Nothing

            ' Appending a cell to row 0 gives the table two columns, one for the label and one for
            ' the value. Rows later added with InsertAfter follow this row, and the formatting
            ' loop at the end reads Cells(0) and Cells(1) on every row.
            myTable.Rows(iRow).Cells.Append()
            myTable = doc.Tables.Item(nTableCount)
            SetColumnWidth(myTable, 4)

            'Add front and back neck length
            sLabel = "Front Neck Length:"
            ' Neck values are stored per side, so they are doubled, scaled and rounded to one
            ' decimal. For example, 3.14 with dUnits 1 gives 6.28, which shows as 6.3.
            sData = Math.Round(gdFNeckLength * udtGlobal.dUnits * 2, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Every row after the first follows the same pattern: InsertAfter adds a row after the
            ' current one, then iRow moves onto it before the cells are filled. This keeps iRow
            ' equal to the index of the last filled row.
            Dim row As TableRow = myTable.Rows.InsertAfter(iRow)

            iRow += 1

            sLabel = "Back Neck Length:"
            sData = Math.Round(gdBNeckLength * udtGlobal.dUnits * 2, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Neck Length:"
            ' The total adds the two already rounded parts, so it agrees with the rows above it.
            ' With front and back both 0.52, each shows 1.0 and the total is 2.0, whereas rounding
            ' the raw sum 2.08 would give 2.1.
            sData = (Math.Round(gdFNeckLength * udtGlobal.dUnits * 2, 1) + Math.Round(gdBNeckLength * udtGlobal.dUnits * 2, 1)).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Center Front Length:"
            ' The center front and back lengths are not doubled and keep two decimals, unlike the
            ' width rows.
            sData = Math.Round(gdCFLength * udtGlobal.dUnits, 2).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Center Back Length:"
            sData = Math.Round(gdCBLength * udtGlobal.dUnits, 2).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Divider rows are added only when udtGuideText.IncludeImageDividers is set, and they
            ' use the divider style in both cells. This first divider uses a shorter dash label
            ' than the later ones.
            If udtGuideText.IncludeImageDividers Then
                row = myTable.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "-----"
                sData = "------"

                AddTableCells(myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)
            End If

            row = myTable.Rows.InsertAfter(iRow)

            iRow += 1

            sLabel = "Front Chest Width:"
            ' Chest widths are per side, doubled and rounded to one decimal. Their total again
            ' sums the rounded parts.
            sData = Math.Round(gdFrontChest * 2 * udtGlobal.dUnits, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Chest Width:"
            sData = Math.Round(gdBackChest * 2 * udtGlobal.dUnits, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Chest Width:"
            sData = (Math.Round(gdFrontChest * udtGlobal.dUnits * 2, 1) + Math.Round(gdBackChest * udtGlobal.dUnits * 2, 1)).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then
                row = myTable.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"

                AddTableCells(myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", sLabel, sData)

            End If

            ' The listed upper styles have empty branches, so they get no shoulder or armhole
            ' rows. Every other style gets shoulder length, front, back and total armhole, and
            ' optional dividers.
            Select Case udtStyleText.UStyle

                Case "Shoulder Drape", "Bandeau", "Sleeveless", "Strapless", "Capelet", "Cape", _
                    "Poncho", "Layered Cape", "Deco Cape", "Pleated Capelet", "Petal Capelet", _
                    "Evening Cloak", "Hoodie", "Hooded Wrap", "Crossover Wrap"


                Case Else

                    'Add shoulder length
                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Shoulder Length:"
                    ' The shoulder length is a single value, scaled but not doubled.
                    sData = Math.Round(gdFShLth * udtGlobal.dUnits, 1).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells( _
                            myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                            sLabel, sData)

                    End If

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Armhole Length:"
                    sData = Math.Round(gdFArmLength * udtGlobal.dUnits, 1).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Armhole Length:"
                    sData = Math.Round(gdBArmLength * udtGlobal.dUnits, 1).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Armhole Length:"
                    ' The armhole total sums the two one-decimal rounded parts shown in the rows
                    ' above.
                    sData = (Math.Round(gdFArmLength * udtGlobal.dUnits, 1) + Math.Round(gdBArmLength * udtGlobal.dUnits, 1)).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells( _
                            myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                            sLabel, sData)

                    End If
            End Select

            ' The sleeve rows appear only when SleeveStyle is above 0. The bicep row further down
            ' is added for every such sleeve style.
            If udtStyle.SleeveStyle > 0 Then

                ' Armhole types 1 and 2 show front, back and total cap lengths. Type 3 shows a
                ' single cap length. Any other armhole type adds no cap rows.
                Select Case udtStyle.ArmholeType

                    Case 1, 2

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Sleeve Cap Length:"
                        sData = Math.Round(gdFCapLength * udtGlobal.dUnits, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Sleeve Cap Length:"
                        sData = Math.Round(gdBCapLength * udtGlobal.dUnits, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Sleeve Cap Length:"
                        sData = (Math.Round(gdFCapLength * udtGlobal.dUnits, 1) + Math.Round(gdBCapLength * udtGlobal.dUnits, 1)).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 3

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        ' The single cap length for armhole type 3 is taken from the front cap
                        ' value.
                        sLabel = "Sleeve Cap Length:"
                        sData = Math.Round(gdFCapLength * udtGlobal.dUnits, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                End Select

                ' Only the listed sleeve styles add an overarm row, rounded by RoundNum rather
                ' than Math.Round. The commented cases below and any unlisted value add nothing.
                Select Case udtStyle.SleeveStyle

                    Case 2, 3, 5, 8, 9, 10, 11, 12, 13, 16, 18, 100

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Sleeve Overarm Length:"
                        sData = RoundNum(gdSleeveOverarmLength * udtGlobal.dUnits).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    Case 4 ' Deco

                    Case 6 'Deco

                    Case 7 'Deco
                    Case 14 'Deco
                    Case 15 'Deco

                    Case 17 'drop shoulder cap

                End Select

                ' The bicep width is scaled and rounded to one decimal and is not doubled.
                row = myTable.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "Across Bicep Width:"
                sData = Math.Round(gdBicepWidth * udtGlobal.dUnits, 1).ToString

                AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                If udtGuideText.IncludeImageDividers Then

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "------------------------------"
                    sData = "------"

                    AddTableCells( _
                        myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                        sLabel, sData)

                End If
            End If

            ' Garment type 5 skips everything below, including waist, hip, hem and CB length. For
            ' that type, GarmentDimensionsRTF appends the pants table next, which has its own
            ' waist and hip rows.
            If giGarmentType <> 5 Then

                ' The listed styles have an empty branch and get no waist or hip rows. All others
                ' get front, back and total waist, then front, back and total hip, each width
                ' doubled.
                Select Case udtStyleText.UStyle

                    Case "Panel", "Bike Shirt", "Wrap Shirt", "Panel Shirt", "Blazer", _
                        "Cape", "Poncho", "Box", "Hoodie", "Hooded Wrap", "Jeans", "Bolero", _
                        "Bolero Vest", "Classic Vest", "Oversized", "Oversized Shirt", _
                        "Casual Shirt", "Casual", "Caftan"

                    Case Else

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Waist Width:"
                        sData = Math.Round(gdFrontWaist * udtGlobal.dUnits * 2, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Waist Width:"
                        sData = Math.Round(gdBackWaist * udtGlobal.dUnits * 2, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Waist Width:"
                        sData = (Math.Round(gdFrontWaist * udtGlobal.dUnits * 2, 1) + Math.Round(gdBackWaist * udtGlobal.dUnits * 2, 1)).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtGuideText.IncludeImageDividers Then

                            row = myTable.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells( _
                                myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                                sLabel, sData)

                        End If


                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Hip Width:"
                        sData = Math.Round(gdFrontHip * udtGlobal.dUnits * 2, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Hip Width:"
                        sData = Math.Round(gdBackHip * udtGlobal.dUnits * 2, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Hip Width:"
                        sData = (Math.Round(gdFrontHip * udtGlobal.dUnits * 2, 1) + Math.Round(gdBackHip * udtGlobal.dUnits * 2, 1)).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        If udtGuideText.IncludeImageDividers Then

                            row = myTable.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells( _
                                myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                                sLabel, sData)

                        End If
                End Select

                Select Case udtStyleText.UStyle

                    ' Only "Fitting Leotard" gets leg opening rows.
                    Case "Fitting Leotard"

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Front Leg Opening:"
                        sData = Math.Round(gdFLegLength * udtGlobal.dUnits * 2, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Back Leg Opening:"
                        sData = Math.Round(gdBLegLength * udtGlobal.dUnits * 2, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "Total Leg Opening:"
                        ' Unlike the other totals, this one rounds the raw sum. Front 2.04 and
                        ' back 2.04 each show 4.1, but the total shows 8.2 rather than 8.2 from
                        ' adding the rounded parts; with 2.02 and 2.02 the rows show 4.0 and 4.0
                        ' while the total shows 8.1.
                        sData = Math.Round((gdFLegLength + gdBLegLength) * udtGlobal.dUnits * 2, 1).ToString

                        AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                End Select

                ' Leotard styles get no hem rows. Every other style gets front, back and total hem
                ' from the values computed at the start.
                If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Fitting Leotard" Then

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Hem Width:"
                    sData = dFHemLine.ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Hem Width:"
                    sData = dBHemline.ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Hem Width:"
                    ' The total adds the two values GetFinishedHemWidth already rounded, so it
                    ' matches the rows.
                    sData = (dFHemLine + dBHemline).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' Garment type 1 stops after the hem rows. Other types add an optional divider
                    ' and the CB neck to hem row.
                    If giGarmentType <> 1 Then

                        If udtGuideText.IncludeImageDividers Then

                            row = myTable.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells( _
                                myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                                sLabel, sData)

                        End If

                        Dim lHemFinLength As Integer
                        ' The finished length is received into an Integer, so any fraction is
                        ' already gone before udtMeas.Cb is added.
                        lHemFinLength = GetSkirtSummaryFinishedLength()

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "CB Neck to Hem Length:"
                        ' CInt rounds to the nearest whole number and sends halves to the even
                        ' neighbor. A finished length of 20 plus a Cb of 16.5 with dUnits 1 gives
                        ' 36.5, which shows as 36.
                        sData = CInt((lHemFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString

                        AddTableCells( _
                            myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                    End If
                End If
            End If

            ' A final pass applies the same cell settings and line style to both cells of every
            ' row. BeginUpdate and EndUpdate group these changes into one table update.
            myTable.BeginUpdate()
            ' The range 0 To iRow is inclusive and matches the row count exactly, because iRow was
            ' left on the last filled row. The range 0 To nColumns covers the two cells created at
            ' the start.
            For x As Integer = 0 To iRow
                For col As Integer = 0 To nColumns
                    tableCell = myTable.Rows(x).Cells(col)
                    SetTableCells(tableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(tableCell, 0)
                Next

            Next
            myTable.EndUpdate()

        Catch ex As Exception

            ' Failures are reported to GeneralError with this method's name. Rows already added
            ' stay in the document.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the pants table in the same two-column layout as the garment table. Waist and hip
    ''' rows are always present. Crotch, knee, hem and inseam rows depend on the lower style and the
    ''' garment type.
    ''' </summary>
    Friend Sub PantsDimensionsTable()
        'Pants dimensions table
        Dim nColumns As Integer = 1
        Dim nColumn As Integer
        Dim iRow As Integer
        Dim nTableCount As Integer

        Try

            nTableCount = doc.Tables.Count

            Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim tableCell As TableCell = Nothing

            myTable.Rows(iRow).Cells.Append()
            ' The new table is fetched again by the zero-based index equal to the table count
            ' taken before Create, as in the garment table.
            myTable = doc.Tables.Item(nTableCount)
            SetColumnWidth(myTable, 4)

            ' This overwrites the shared gdFrontWaist and gdBackWaist globals with the pants waist
            ' lengths. Any code that reads those globals after this call sees the pants values.
            gdFrontWaist = gdFWaistLength
            gdBackWaist = gdBWaistLength

            sLabel = "Front Waist Width:"
            ' Waist and hip widths are per side, doubled, scaled and rounded to one decimal. Their
            ' totals add the rounded parts.
            sData = Math.Round(gdFrontWaist * udtGlobal.dUnits * 2, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            Dim row As TableRow = myTable.Rows.InsertAfter(iRow)

            iRow += 1

            sLabel = "Back Waist Width:"
            sData = Math.Round(gdBackWaist * udtGlobal.dUnits * 2, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Waist Width:"
            sData = (Math.Round(gdFrontWaist * udtGlobal.dUnits * 2, 1) + Math.Round(gdBackWaist * udtGlobal.dUnits * 2, 1)).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then

                row = myTable.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"

                AddTableCells( _
                    myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                    sLabel, sData)

            End If

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Front Hip Width:"
            sData = Math.Round(gdFrontHip * udtGlobal.dUnits * 2, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Back Hip Width:"
            sData = Math.Round(gdBackHip * udtGlobal.dUnits * 2, 1).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            row = myTable.Rows.InsertAfter(iRow)
            iRow += 1

            sLabel = "Total Hip Width:"
            sData = (Math.Round(gdFrontHip * udtGlobal.dUnits * 2, 1) + Math.Round(gdBackHip * udtGlobal.dUnits * 2, 1)).ToString

            AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

            If udtGuideText.IncludeImageDividers Then

                row = myTable.Rows.InsertAfter(iRow)
                iRow += 1

                sLabel = "------------------------------"
                sData = "------"

                AddTableCells( _
                    myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                    sLabel, sData)

            End If

            ' The listed lower styles skip every remaining row, including crotch, knee, hem and
            ' inseam, so their table ends after the hip rows.
            Select Case udtStyleText.LStyle

                Case "Boxers", "Briefs", "Bikini Briefs", "Running Shorts"
                    'donot add crotch

                Case Else

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Crotch Length:"
                    ' Crotch lengths are rounded by RoundNum, and the total adds the two RoundNum
                    ' results.
                    sData = RoundNum(gdFCrotchLength * udtGlobal.dUnits).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Crotch Length:"
                    sData = RoundNum(gdBCrotchLength * udtGlobal.dUnits).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Crotch Length:"
                    sData = (RoundNum(gdFCrotchLength * udtGlobal.dUnits) + RoundNum(gdBCrotchLength * udtGlobal.dUnits)).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells( _
                            myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                            sLabel, sData)

                    End If

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Knee Width:"
                    ' The knee rows show two decimals, and the total adds the parts rounded to two
                    ' decimals.
                    sData = Math.Round(gdFKneeWidth * udtGlobal.dUnits, 2).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Knee Width:"
                    sData = Math.Round(gdBKneeWidth * udtGlobal.dUnits, 2).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Knee Width:"
                    sData = (Math.Round(gdFKneeWidth * udtGlobal.dUnits, 2) + Math.Round(gdBKneeWidth * udtGlobal.dUnits, 2)).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    If udtGuideText.IncludeImageDividers Then

                        row = myTable.Rows.InsertAfter(iRow)
                        iRow += 1

                        sLabel = "------------------------------"
                        sData = "------"

                        AddTableCells( _
                            myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                            sLabel, sData)

                    End If

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Front Hem Width:"
                    ' Pants hem widths come straight from gdFHemline and gdBHemline. They are not
                    ' doubled and have no closure extension removed, unlike the hem rows from
                    ' GetFinishedHemWidth in the garment table.
                    sData = Math.Round(gdFHemline * udtGlobal.dUnits, 1).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Back Hem Width:"
                    sData = Math.Round(gdBHemline * udtGlobal.dUnits, 1).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    row = myTable.Rows.InsertAfter(iRow)
                    iRow += 1

                    sLabel = "Total Hem Width:"
                    sData = (Math.Round(gdFHemline * udtGlobal.dUnits, 1) + Math.Round(gdBHemline * udtGlobal.dUnits, 1)).ToString

                    AddTableCells(myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

                    ' The inseam row is added only when giGarmentType is not 1.
                    If giGarmentType <> 1 Then

                        If udtGuideText.IncludeImageDividers Then

                            row = myTable.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "------------------------------"
                            sData = "------"

                            AddTableCells( _
                                myTable, iRow, "TableCellDividerStyle", "TableCellDividerStyle", _
                                sLabel, sData)

                        End If

                        ' When PantsHemline is above 0, the ruffle width is added to the inseam.
                        If udtStyle.PantsHemline > 0 Then  'add flounce/ruffle width

                            row = myTable.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Inseam Length:"
                            ' The finished length is turned into a whole number by CInt, and the
                            ' ruffle width is rounded to one decimal before the two are added. For
                            ' example, a length of 30.4 and a ruffle of 1.5 with dUnits 1 give 30
                            ' + 1.5 = 31.5.
                            sData = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits) + (Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, 1))).ToString

                            AddTableCells( _
                            myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        Else

                            row = myTable.Rows.InsertAfter(iRow)
                            iRow += 1

                            sLabel = "Inseam Length:"
                            ' Without a ruffle, the inseam is the finished pants length scaled and
                            ' turned into a whole number by CInt, which sends halves to the even
                            ' neighbor.
                            sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

                            AddTableCells( _
                            myTable, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
                        End If

                    End If

            End Select

            ' The same final formatting pass as the garment table runs over rows 0 through iRow
            ' and both cells of each row.
            myTable.BeginUpdate()
            For x As Integer = 0 To iRow
                For col As Integer = 0 To nColumns
                    tableCell = myTable.Rows(x).Cells(col)
                    SetTableCells(tableCell, 0.3F, Color.White)
                    ChangeCellLineStyle(tableCell, 0)
                Next
            Next
            myTable.EndUpdate()

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the front and back hem widths through the ByRef parameters. Each is scaled, doubled
    ''' and rounded to one decimal, with the closure extension removed first when the closure type
    ''' calls for it.
    ''' </summary>
    Friend Sub GetFinishedHemWidth(ByRef dFHemLine As Double, ByRef dBHemline As Double)

        Dim dFxLength As Double
        Dim dBxLength As Double

        ' GetExtensions fills the front and back extension lengths. They are only subtracted for
        ' the closure types matched below.
        Call GetExtensions(dFxLength, dBxLength)

        Select Case udtStyle.UClosure

            ' Upper closure types 1, 2, 4 and 5 remove the front extension before doubling. For
            ' example, a hem of 12 with an extension of 1.5 and dUnits 1 gives (12 - 1.5) * 2 =
            ' 21.0, while other closure types give 24.0.
            Case 1, 2, 4, 5

                dFHemLine = Math.Round( _
                (gdFHemline - dFxLength) * udtGlobal.dUnits * 2, 1)

            Case Else

                dFHemLine = Math.Round( _
                gdFHemline * udtGlobal.dUnits * 2, 1)

        End Select

        Select Case udtStyle.BClosure

            ' Back closure types 3 and 4 remove the back extension in the same way. All other
            ' types double the raw back hem.
            Case 3, 4

                dBHemline = Math.Round( _
                (gdBHemline - dBxLength) * udtGlobal.dUnits * 2, 1)

            Case Else

                dBHemline = Math.Round( _
                gdBHemline * udtGlobal.dUnits * 2, 1)

        End Select
    End Sub

End Module
