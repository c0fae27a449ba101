' Fills and formats cells of tables in the shared rich-edit document doc. AddTableCells writes a
' label and a value into the first two cells of one row. The other routines set widths, heights,
' alignment, background, border colour or border line style on a given cell or table. Each routine
' catches any exception and passes it, with its own method name, to GeneralError, so a failed
' formatting step does not stop the caller.
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Office.Utils

Module modWordTables
    ''' <summary>
    ''' Holds only the span most recently inserted by AddTableCells, and each insert overwrites it.
    ''' </summary>
    Dim range As DocumentRange = Nothing

    Friend Sub AddTableCells(ByVal table As Table, ByVal iRowNum As Integer, ByVal sLabelStyle As String, ByVal sDataStyle As String, ByVal sLabel As String, ByVal sData As String)
        Try

            ' The text is inserted at the start of cell 0 in row iRowNum, so the table must
            ' already have that row and at least two columns. The returned range covers just the
            ' inserted text, which is what the style calls format.
            range = CType(doc, SubDocument).InsertSingleLineText(table.Rows(iRowNum).Cells(0).Range.Start, sLabel)
            SetCharacterStyles(range, sLabelStyle)
            ' Both cells get the same ParagraphAlignmentStyle arguments, so label and data share
            ' paragraph settings.
            ParagraphAlignmentStyle(range, 1, 0)
            range = CType(doc, SubDocument).InsertSingleLineText(table.Rows(iRowNum).Cells(1).Range.Start, sData)
            SetCharacterStyles(range, sDataStyle)
            ParagraphAlignmentStyle(range, 1, 0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub SetTableHeaderRow(ByVal cell As TableCell, ByVal nHeight As Single)
        Try

            ' Header cells are fixed width, while SetTableCells gives body cells Auto width and a
            ' caller-chosen colour instead of WhiteSmoke.
            cell.PreferredWidthType = WidthType.Fixed
            cell.VerticalAlignment = TableCellVerticalAlignment.Center
            cell.Height = nHeight
            cell.BackgroundColor = Color.WhiteSmoke

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub SetTableCells(ByVal cell As TableCell, ByVal nHeight As Single, ByVal BColor As Color)
        Try

            cell.PreferredWidthType = WidthType.Auto
            cell.VerticalAlignment = TableCellVerticalAlignment.Center
            cell.Height = nHeight
            cell.BackgroundColor = BColor

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' nWidth and the sizes are in inches: every caller sets doc.Unit to Inch before building its
    ''' tables.
    ''' </summary>
    Friend Sub SetColumnWidth(ByVal table As Table, ByVal nWidth As Single)
        Try
            ' Row 0's first two cells get preferred widths of 2.5 and 3.0, together 5.5, before
            ' the overall table width is applied.
            table.Rows(0).FirstCell.PreferredWidthType = WidthType.Fixed
            table.Rows(0).FirstCell.PreferredWidth = 2.5F
            ' table(0, 1) addresses row 0, column 1, the same cell as Rows(0).Cells(1).
            table(0, 1).PreferredWidthType = WidthType.Fixed
            table(0, 1).PreferredWidth = 3.0F
            ' Only the second cell of row 0 gets an exact 0.3 inch height.
            table(0, 1).HeightType = HeightType.Exact
            table(0, 1).Height = 0.3F
            ' The overall preferred width is set after the per-cell widths.
            table.SetPreferredWidth(nWidth, WidthType.Fixed)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub SetImageTableCells(ByVal cell As TableCell)
        Try

            ' Only width type and vertical centring are set. Height and background stay as they
            ' were.
            cell.PreferredWidthType = WidthType.Fixed
            cell.VerticalAlignment = TableCellVerticalAlignment.Center

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ChangeCellBorderColor(ByVal cell As TableCell, ByVal BColor As Color)
        Try

            ' All four sides get the same colour. Line style is set separately by
            ' ChangeCellLineStyle.
            cell.Borders.Bottom.LineColor = BColor
            cell.Borders.Left.LineColor = BColor
            cell.Borders.Right.LineColor = BColor
            cell.Borders.Top.LineColor = BColor

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ChangeCellLineStyle(ByVal cell As TableCell, ByVal iStyle As Integer)
        Try
            ' Only code 1 (single) and code 5 (dashed) draw borders. Any other value, including 0
            ' or a negative number, sets all four sides to None.
            Select Case iStyle
                Case 1
                    cell.Borders.Bottom.LineStyle = BorderLineStyle.Single
                    cell.Borders.Left.LineStyle = BorderLineStyle.Single
                    cell.Borders.Right.LineStyle = BorderLineStyle.Single
                    cell.Borders.Top.LineStyle = BorderLineStyle.Single
                Case 5
                    cell.Borders.Bottom.LineStyle = BorderLineStyle.Dashed
                    cell.Borders.Left.LineStyle = BorderLineStyle.Dashed
                    cell.Borders.Right.LineStyle = BorderLineStyle.Dashed
                    cell.Borders.Top.LineStyle = BorderLineStyle.Dashed
                Case Else
                    cell.Borders.Bottom.LineStyle = BorderLineStyle.None
                    cell.Borders.Left.LineStyle = BorderLineStyle.None
                    cell.Borders.Right.LineStyle = BorderLineStyle.None
                    cell.Borders.Top.LineStyle = BorderLineStyle.None
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
