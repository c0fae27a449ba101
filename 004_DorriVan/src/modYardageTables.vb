' Builds the yardage summary Word document with the DevExpress RichEditDocumentServer and saves it
' as YCSummary.docx under the system path. YardageTable drives the process: it points the shared
' doc at a new server's document and loads the layout names. It then writes a summary table
' through YardageSummaryTable, and for each layout it loads that layout's record and calls
' CreateYardageDetailsTable before placing the swatch and layout images. Both table routines
' append a two-column table at the end of doc, fill its rows through the module-level sLabel and
' sData pair, and then give every cell a white 0.3 border. An exception in any of the three
' procedures goes to GeneralError with the procedure's name.
Option Explicit On
Option Strict On

Imports System.Drawing
Imports System.IO
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modYardageTables

  ''' <summary>
  ''' sLabel and sData are a scratch pair shared by all three procedures: each row sets them just
  ''' before AddTableCells reads them, so a row that skips an assignment writes what the previous
  ''' row left there.
  ''' </summary>
  Private sLabel As String
  Private sData As String

  Friend Sub YardageTable()

    Dim sFileName As String = gsSystemPath & "\Contents\Summary\YCSummary.docx"
    Dim iIdx As Integer
    Dim sImagesPath As String = gsSystemPath & "\Layouts\Images\"

    Try

      Dim sFullName As String
      Using server As New RichEditDocumentServer()
      doc = server.Document
      ' Modify the default document formatting settings.
      With doc
        ' Only the second assignment stays in effect, so the document works in document units
        ' until a table routine switches to inches.
        .Unit = DevExpress.Office.DocumentUnit.Inch
        .Unit = DevExpress.Office.DocumentUnit.Document
      End With

      AddParagraphStyles()
      AddCharacterStyles()

      ' Get Layout Names
      GetLayoutRecordCount()
      ' ReDim sets the upper bound to LayoutCount, giving LayoutCount + 1 slots, so
      ' GetLayoutRecordCount must run first. The loop below reads only 0 to LayoutCount - 1, and
      ' with zero layouts its body never runs.
      ReDim udtLayout.Layouts(udtLayout.LayoutCount)
      GetLayoutNames()

      '' Create Yardage Summary Table
      InsertHeader("SectionTitle", 1, 0, "", "Yardage Summary")

      If udtGuideText.IncludeSectionDividers Then
        InsertSectionDivider(1, 25)
      End If

      YardageSummaryTable()

      If udtGuideText.IncludeSectionDividers Then
        InsertSectionDivider(1, 25)
      End If

      AppendLineFeedText(1)

      '' Create a paragraph for Yardage Layout Summaries.
      InsertHeader("StepLabel", 1, 0, "", "Yardage Details")

      AppendLineFeedText(1)

      '' Insert sections in Document.
      sFullName = ""

      For iIdx = 0 To udtLayout.LayoutCount - 1

        ' Swatch is cleared before LoadLayoutsRecord so the test below cannot see the previous
        ' layout's file name if this record leaves Swatch unset.
        udtLayout.Swatch = ""

        udtLayout.LayoutName = udtLayout.Layouts(iIdx)
        LoadLayoutsRecord()
        '' Details Table
        CreateYardageDetailsTable()
        AppendLineFeedText(1)

        If udtLayout.Swatch <> String.Empty Then
          If udtGuideText.IncludeSectionDividers Then
            InsertSectionDivider(1, 25)
          End If

          sLabel = "Fabric Swatch"
          ' The swatch name is joined to the Images folder, and the picture is placed only when
          ' that file exists.
          sFullName = sImagesPath & udtLayout.Swatch

          If FileExists(sFullName) Then
            PlaceImagesOneWithCaptionWORD(rtfYardage, sFullName, sLabel, 8.0F, 340, 2)
          End If

        End If

        If udtGuideText.IncludeSectionDividers Then
          InsertSectionDivider(1, 25)
        End If

        '' Image
        sFullName = sImagesPath & udtLayout.LayoutName & ".png"

        ' The layout picture is the layout name plus ".png"; when that file is absent, the layout
        ' gets no image and no message.
        If FileExists(sFullName) Then
          PlaceYardageLayoutImages(sFullName, udtLayout.LayoutName)
        End If

        ' With three layouts, only indexes 0 and 1 get a divider here. The last layout gets its
        ' closing divider from the block after the loop, so no divider appears twice.
        If iIdx <> udtLayout.LayoutCount - 1 Then
          If udtGuideText.IncludeSectionDividers Then
            InsertSectionDivider(1, 25)
          End If
        End If

      Next iIdx

      If udtGuideText.IncludeSectionDividers Then
        InsertSectionDivider(1, 25)
      End If

      InsertCopyright()

      If sFileName <> "" Then
        ' Saving happens inside the Using block, while the server that owns doc still exists.
        server.SaveDocument(sFileName, DocumentFormat.OpenXml)
      End If
      End Using

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  Friend Sub YardageSummaryTable()

    Dim iRow As Integer
    Dim r As Integer
    Dim c As Integer
    Dim iTable As Integer
    Dim iCols As Integer = 1

    Try

      doc.Unit = DevExpress.Office.DocumentUnit.Inch

      iTable = doc.Tables.Count
      Dim oSourceRange As Table = doc.Tables.Create(doc.Range.End, 1, 1)
      Dim oCell As TableCell = Nothing
      ' Create an empty top line cell to use when adding tables
      ' Otherwise it picks up the first line of the table above
      oSourceRange.Rows(0).Cells.Append()
      oSourceRange = doc.Tables(iTable)
      SetColumnWidth(oSourceRange, 4.0F)

      '' Header
      sLabel = "Program:"
      sData = udtGlobal.ProgramShortName
      AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

      Dim oRow As TableRow

      ' With no date, iRow stays 0 and sLabel and sData still hold the program values, so the next
      ' AddTableCells rewrites row 0 with the same text.
      If udtStyle.DateEntered <> String.Empty Then
        oRow = oSourceRange.Rows.InsertAfter(iRow)
        iRow += 1
        '' Add Date
        sLabel = "Date Saved:"
        sData = udtStyle.DateEntered
      End If

      AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

      '' Add Units
      oRow = oSourceRange.Rows.InsertAfter(iRow)
      iRow += 1
      sLabel = "Units:"

      ' A unit code other than 0 or 1 leaves sData as the previous row set it.
      Select Case udtGlobal.iUnits
        Case 0
          sData = "Inches"
        Case 1
          sData = "Centimeters"
      End Select

      AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

      '' Now lets fix borders
      oSourceRange.BeginUpdate()

      ' iRow is the last row's index, and the Append above gave each row cells 0 and 1. For
      ' example, with a date this styles rows 0 to 2, which is six cells.
      For r = 0 To iRow
        For c = 0 To iCols
          oCell = oSourceRange.Rows(r).Cells(c)
          SetTableCells(oCell, 0.3F, Color.White)
          ChangeCellLineStyle(oCell, 0)
        Next c
      Next r

      oSourceRange.EndUpdate()

      doc.Unit = DevExpress.Office.DocumentUnit.Document

    Catch ex As Exception
      Dim sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

  Private Sub CreateYardageDetailsTable()

    Dim iRow As Integer
    Dim r As Integer
    Dim c As Integer
    Dim iTable As Integer
    Dim iCols As Integer = 1
    Dim sYardage As String

    Try

      doc.Unit = DevExpress.Office.DocumentUnit.Inch

      iTable = doc.Tables.Count
      ' The table is built the same way as the summary table: its index is captured before Create,
      ' and a second cell is appended.
      Dim oSourceRange As Table = doc.Tables.Create(doc.Range.End, 1, 1)
      Dim oCell As TableCell = Nothing
      oSourceRange.Rows(0).Cells.Append()
      oSourceRange = doc.Tables(iTable)
      SetColumnWidth(oSourceRange, 4.0F)

      '' Header
      sLabel = "Layout Name:"
      sData = udtLayout.LayoutName
      AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' The width row, both length rows and the selvage rows appear only when both dimensions are
      ' positive. The description row below does not depend on this test.
      If udtLayout.FLength > 0.0# And udtLayout.FWidth > 0.0# Then

        Select Case udtGlobal.iUnits
          Case 1
            ' The centimetre length times 0.01 gives metres. For example, 180 cm gives 1.8.
            sYardage = RoundNum(udtLayout.FLength * udtGlobal.dUnits * 0.01).ToString
          Case Else
            ' Divides by 36, the inches in a yard. For example, 90 gives 2.5, which RoundNum
            ' keeps.
            sYardage = RoundNum(udtLayout.FLength / 36).ToString
        End Select

        Dim oRow As TableRow = oSourceRange.Rows.InsertAfter(iRow)
        iRow += 1

        sLabel = "Fabric Width:"
        ' dUnits scales the stored value before rounding, and the unit abbreviation is appended
        ' after a space.
        sData = (RoundNum(udtLayout.FWidth * udtGlobal.dUnits)) & " " & udtGlobal.sUnitsAbr

        AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

        oRow = oSourceRange.Rows.InsertAfter(iRow)
        iRow += 1

        sLabel = "Fabric Length:"
        sData = (RoundNum(udtLayout.FLength * udtGlobal.dUnits)) & " " & udtGlobal.sUnitsAbr

        AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

        oRow = oSourceRange.Rows.InsertAfter(iRow)
        iRow += 1

        ' This second "Fabric Length:" row shows the yardage computed above with sYdUnits, not the
        ' scaled measurement.
        sLabel = "Fabric Length:"
        sData = sYardage & " " & udtGlobal.sYdUnits

        AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)

        ' Each selvage row is added only for a positive value, and its number is shown without a
        ' unit suffix.
        If udtLayout.TopSelvage > 0.0# Then
          oRow = oSourceRange.Rows.InsertAfter(iRow)
          iRow += 1

          sLabel = "Top Selvage:"
          sData = (RoundNum(udtLayout.TopSelvage * udtGlobal.dUnits)).ToString

          AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
        End If

        If udtLayout.BottomSelvage > 0.0# Then
          oRow = oSourceRange.Rows.InsertAfter(iRow)
          iRow += 1

          sLabel = "Bottom Selvage:"
          sData = (RoundNum(udtLayout.BottomSelvage * udtGlobal.dUnits)).ToString

          AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
        End If

      End If

      If udtLayout.FabricDesc <> String.Empty Then
        Dim oRow As TableRow = oSourceRange.Rows.InsertAfter(iRow)
        iRow += 1

        sLabel = "Fabric Description:"
        sData = udtLayout.FabricDesc

        AddTableCells(oSourceRange, iRow, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      '' Now lets fix borders
      oSourceRange.BeginUpdate()

      ' For example, with dimensions, both selvages and a description, iRow ends at 7, and this
      ' loop styles 8 rows of 2 cells.
      For r = 0 To iRow
        For c = 0 To iCols
          oCell = oSourceRange.Rows(r).Cells(c)
          SetTableCells(oCell, 0.3F, Color.White)
          ChangeCellLineStyle(oCell, 0)
        Next c
      Next r

      oSourceRange.EndUpdate()

      doc.Unit = DevExpress.Office.DocumentUnit.Document

    Catch ex As Exception
      Dim sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)

    End Try

  End Sub

End Module
