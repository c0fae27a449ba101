Option Explicit On

Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' Writes headings, dividers, line feeds, indented text, the summary header table and the
''' copyright line at the end of the document being built (doc, which the report routines point at
''' their own document server first), in the styles of modWordStyles.
''' </summary>
Module modWordProcessor

    ''' <summary>
    ''' Divider characters in a line as wide as the text area (100 %).
    ''' </summary>
    Private Const iDividerFullWidth As Integer = 80

    ''' <summary>
    ''' Appends sText at the end of the document and returns its range.
    ''' </summary>
    Private Function AppendAtEnd(ByVal sText As String) As DocumentRange
        Return CType(doc, SubDocument).InsertText(doc.Range.End, sText)
    End Function

    ''' <summary>
    ''' A heading paragraph: sPrefix and sText in the named style, indented iIndent inches; heading
    ''' levels below the first are set smaller by one step each.
    ''' </summary>
    Friend Sub InsertHeader(ByVal sStyle As String, ByVal iLevel As Integer, ByVal iIndent As Integer, ByVal sPrefix As String, ByVal sText As String)
        Try
            Dim range As DocumentRange = AppendAtEnd(sPrefix & sText)
            SetCharacterStyles(range, sStyle)
            If iLevel > 1 Then
                Dim cp As CharacterProperties = doc.BeginUpdateCharacters(range)
                cp.FontSize = Math.Max(8, udtGuideText.SectionTitleFontSize - 2 * (iLevel - 1))
                doc.EndUpdateCharacters(cp)
            End If
            ParagraphAlignmentStyle(range, iAlignLeft, iIndent)
            AppendAtEnd(vbCrLf)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' iLines empty paragraphs.
    ''' </summary>
    Friend Sub AppendLineFeedText(ByVal iLines As Integer)
        Try
            For i As Integer = 1 To iLines
                AppendAtEnd(vbCrLf)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' iLines divider lines of the section divider character, iWidthPercent of the text width long,
    ''' in the divider colour and size.
    ''' </summary>
    Friend Sub InsertSectionDivider(ByVal iLines As Integer, ByVal iWidthPercent As Integer)
        Try
            Dim sChar As String = If(String.IsNullOrEmpty(udtGuideText.SectionDividerStyle), "_", udtGuideText.SectionDividerStyle)
            Dim iCount As Integer = Math.Max(1, iDividerFullWidth * iWidthPercent \ 100)
            For i As Integer = 1 To iLines
                Dim range As DocumentRange = AppendAtEnd(New String(sChar(0), iCount))
                SetCharacterStyles(range, "SectionDivider")
                AppendAtEnd(vbCrLf)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A body-text paragraph indented a quarter inch, bold when bBold.
    ''' </summary>
    Friend Sub AppendIndentedParagraphText(ByVal sText As String, ByVal bBold As Boolean)
        Try
            Dim range As DocumentRange = AppendAtEnd(sText)
            SetCharacterStyles(range, "BodyText")
            If bBold Then
                Dim cp As CharacterProperties = doc.BeginUpdateCharacters(range)
                cp.Bold = True
                doc.EndUpdateCharacters(cp)
            End If
            Dim pp As ParagraphProperties = doc.BeginUpdateParagraphs(range)
            pp.LeftIndent = 0.25F
            doc.EndUpdateParagraphs(pp)
            AppendAtEnd(vbCrLf)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Aligns the paragraphs of range (iAlignLeft, iAlignCenter, iAlignRight, iAlignJustify) and
    ''' indents them iIndent inches.
    ''' </summary>
    Friend Sub ParagraphAlignmentStyle(ByVal range As DocumentRange, ByVal iAlign As Integer, ByVal iIndent As Integer)
        Dim pp As ParagraphProperties = doc.BeginUpdateParagraphs(range)
        Select Case iAlign
            Case iAlignCenter
                pp.Alignment = ParagraphAlignment.Center
            Case iAlignRight
                pp.Alignment = ParagraphAlignment.Right
            Case iAlignJustify
                pp.Alignment = ParagraphAlignment.Justify
            Case Else
                pp.Alignment = ParagraphAlignment.Left
        End Select
        pp.LeftIndent = iIndent
        doc.EndUpdateParagraphs(pp)
    End Sub

    ''' <summary>
    ''' The summary's header table: style, garment type, client, date and units.
    ''' </summary>
    Friend Sub CreateSummaryHeaderTable()
        Dim oTable As Table
        Dim iRow As Integer = 0
        Try
            Dim iNewTable As Integer = doc.Tables.Count
            oTable = doc.Tables.Create(doc.Range.End, 1, 1)
            oTable.Rows(0).Cells.Append()
            oTable = doc.Tables(iNewTable)
            SetColumnWidth(oTable, 4)

            Dim sRows(,) As String = {
                {"Style Name:", If(udtStyle.StyleName, "")},
                {"Garment Type:", GetGarmentType(giGarmentType)},
                {"Client:", Trim(gsFirstName & " " & gsLastName)},
                {"Date Created:", If(String.IsNullOrEmpty(udtStyle.DateEntered), Today.ToShortDateString, udtStyle.DateEntered)},
                {"Units:", If(udtGlobal.iUnits = 1, "Centimeters", "Inches")}}

            For i As Integer = 0 To sRows.GetUpperBound(0)
                If i > 0 Then
                    oTable.Rows.InsertAfter(iRow)
                    iRow += 1
                End If
                AddTableCells(oTable, iRow, "StepLabel", "TableBodyStyle", sRows(i, 0), sRows(i, 1))
            Next
            AppendLineFeedText(1)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The closing copyright and program line of a summary.
    ''' </summary>
    Friend Sub InsertCopyright()
        Try
            Dim range As DocumentRange = AppendAtEnd("Created with " & udtGlobal.ProgramTitle & ".  Copyright © " & Today.Year & " BrivoMex.  All rights reserved.")
            SetCharacterStyles(range, "ImageCaption")
            ParagraphAlignmentStyle(range, iAlignCenter, 0)
            AppendAtEnd(vbCrLf)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
