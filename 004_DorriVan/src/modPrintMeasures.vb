' Builds the body-measurement and client-record documents. The shared doc from modWordGlobals is
' pointed at a fresh RichEditDocumentServer, and the style, table and image helpers append to it
' in reading order. Styles are added first, so the headers that follow can name them. Each routine
' saves as OpenXml when a file name is given. The measurement routine can then reload that file
' into rtfSummary for page setup and a footer. Exceptions go to GeneralError with the method name.
Option Explicit On

Imports DevExpress.Office
Imports DevExpress.Office.Drawing
Imports DevExpress.Office.Utils
Imports fastGraph
Imports DevExpress.XtraPrinting
Imports System.IO
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modPrintMeasures

	Private sImageName As String

#Region "Print/Save Body Measurements In RTF"
    ''' <summary>
    ''' bBlankTable asks the table helpers for an empty form, forces the optional section in and
    ''' leaves the name out of the footer. bLoadDocument only has an effect when the file was saved
    ''' and exists.
    ''' </summary>
    Friend Sub PrintMeasurementsRTF(ByVal sFileName As String, ByVal bBlankTable As Boolean, ByVal bLoadDocument As Boolean)

		Try

			Using wordProcessor As New DevExpress.XtraRichEdit.RichEditDocumentServer

			' The helpers write through doc, so it has to be repointed before any of them runs.
			' This local wordProcessor is separate from the module-level one in modWordGlobals.
			doc = wordProcessor.Document

			doc.Unit = DocumentUnit.Inch

			Call modWordStyles.AddParagraphStyles()
			Call modWordStyles.AddCharacterStyles()

			Call modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")
			Call modWordProcessor.AppendLineFeedText(1)

    Call modMeasuresTables.CreateMeasurementsHeaderTable(False)

			If (udtGuideText.IncludeSectionDividers) Then _
			Call modWordProcessor.InsertSectionDivider(1, 25)

			Call modWordProcessor.AppendLineFeedText(1)

			' Main Data Table
    Call modMeasuresTables.CreateMeasurementsTable(bBlankTable)

      modMeasuresOptionalDB.LoadOptionalMeasurementChart()

    ' And binds tighter than Or, so this reads (OptionalDataFlag And CheckForOptionalData()) Or
    ' bBlankTable. Neither operator short-circuits, so CheckForOptionalData runs even when the
    ' flag is off or a blank table was asked for.
    If udtGlobal.OptionalDataFlag And modMeasuresOptional.CheckForOptionalData() Or bBlankTable Then
        ' ********************************************
        '   IF REQUIRED PRINT THE OPTIONAL DIMENSIONS
        ' ********************************************
        If (udtGuideText.IncludeSectionDividers) Then _
        Call modWordProcessor.InsertSectionDivider(1, 25)
        Call modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
        Call modWordProcessor.AppendLineFeedText(1) 'added a line feed

			'Optional Data
        Call modMeasuresTables.CreateOptionalMeasurementsTable(bBlankTable)
    End If

    If udtMeas.Notes <> "" Then
        If (udtGuideText.IncludeSectionDividers) Then _
        Call modWordProcessor.InsertSectionDivider(1, 25)
			Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Notes")
			Call modWordProcessor.AppendLineFeedText(1)

    Call modWordProcessor.AppendIndentedParagraphText(udtMeas.Notes, False)
    End If

			' Photos are added only when the print started from frmCatalog, and only if the name
			' lookup fills at least one of the three photo slots.
			If gsFormFlag = "frmCatalog" Then

      modMeasuresDB.CheckForMeasurementPhotos(gsLastName & "_" & gsFirstName)

      If udtMeas.Photo1 <> String.Empty Or udtMeas.Photo2 <> String.Empty Or udtMeas.Photo3 <> String.Empty Then
          If (udtGuideText.IncludeSectionDividers) Then _
          Call modWordProcessor.InsertSectionDivider(1, 25)
          Call modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")
          Call modWordProcessor.AppendLineFeedText(1)
          Call modWordImages.LoadMeasPics(rtfSummary)
      End If
  End If

			Call modWordProcessor.AppendLineFeedText(1)

			If sFileName <> "" Then _
			wordProcessor.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

			If (bLoadDocument) Then
				If (IO.File.Exists(sFileName)) Then
					RTFLoadDocument(rtfSummary, sFileName)
					SetRTFPageStyle(rtfSummary)
					' A filled-in chart puts the client's name before the page number; a blank
					' form shows only the page number.
					If bBlankTable = False Then
            RTFAddPaginationFooter(rtfSummary, gsFirstName & " " & gsChartLastName, True)
					Else
            RTFAddPaginationFooter(rtfSummary, "", True)
					End If
				End If
			End If
			End Using

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try

	End Sub
#End Region

#Region "Print/Save Client Profile"
    ''' <summary>
    ''' Follows the same pattern as the measurements routine, but the document is only saved and
    ''' never loaded into a control.
    ''' </summary>
    Friend Sub PrintClientRTF(ByVal sFileName As String)

		Dim sPhotoPath As String

		sPhotoPath = gsSystemPath & "\Charts\Photos\"

		Try
			Using wordProcessor As New DevExpress.XtraRichEdit.RichEditDocumentServer

			doc = wordProcessor.Document

			doc.Unit = DocumentUnit.Inch

			Call modWordStyles.AddParagraphStyles()
			Call modWordStyles.AddCharacterStyles()

      Call modWordProcessor.InsertHeader("SectionTitle", 1, 0, "", "Client Record")
      If (udtGuideText.IncludeSectionDividers) Then
          Call modWordProcessor.InsertSectionDivider(1, 25)
      End If

			'fill table with Client Data
      Call modMeasuresTables.CreateClientsTable()

		If udtClient.Notes <> "" Then
			If (udtGuideText.IncludeSectionDividers) Then _
					Call modWordProcessor.InsertSectionDivider(1, 25)
					Call modWordProcessor.InsertHeader("StepLabel", 1, 0, "", "Notes")
					Call modWordProcessor.AppendIndentedParagraphText(udtClient.Notes, False)
				End If

			' From here on, measures given to doc are in document units rather than the inches set
			' at the start.
			doc.Unit = DocumentUnit.Document

    If (udtClient.Photo <> "") Then
        If (udtGuideText.IncludeSectionDividers) Then _
        Call modWordProcessor.InsertSectionDivider(1, 25)
			Call modWordProcessor.AppendLineFeedText(1)

			sImageName = sPhotoPath & udtClient.Photo

			' If the photo name matches no file under Charts\Photos, the section is left with only
			' its divider and line break.
			If (modUtilties.FileExists(sImageName)) Then 'photo is on the disk

      Call modWordImages.PlaceImagesOneWithCaptionWORD(rtfEdit, sImageName, udtClient.FirstName & " " & udtClient.LastName, 4, 340, 2)

			End If
		End If

			Call modWordProcessor.AppendLineFeedText(1)

			'save the new document here
			If sFileName <> "" Then _
			wordProcessor.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
			End Using

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub
#End Region

End Module
