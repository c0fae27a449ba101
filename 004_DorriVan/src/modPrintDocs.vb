' Prints and previews rich-text documents with DevExpress. RTFLoadDocument reads a file through an
' off-screen document server, drops a blank last page and passes the result to a RichEditControl
' as RTF. SetRTFPageStyle then sets paper, orientation and margins on each section.
' RTFAddPaginationFooter writes one footer into the first section and links each later section to
' it. Page setup and watermark offsets both follow udtGlobal.iUnits, so the offsets match the unit
' chosen for the document.
Option Explicit On

Imports DevExpress.Office
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
IMports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Office.Drawing
Imports DevExpress.Office.Layout
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraNavBar
Imports System.IO
Imports DevExpress.Drawing.Printing
Imports DevExpress.Office.API.Internal


Module modPrintDocs

#Region "DevExpress Printer Calls"
	''' <summary>
	''' Styles the shared preview form, builds the link's pages, scales them to fit and shows the
	''' preview. Nothing is shown when ctrlPrintSys or PrintLink is Nothing, and any exception goes
	''' with the method name to GeneralErrorNoDialog.
	''' </summary>
	Friend Sub PrintRTFDocument(ByVal bModal As Boolean, ByVal PrintLink As PrintableComponentLink)

		Dim bShowModal As Boolean = True

		Try

			If Not IsNothing(ctrlPrintSys) Then
				ctrlPrintSys.PreviewFormEx.AllowFormSkin = True
				ctrlPrintSys.PreviewFormEx.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
				ctrlPrintSys.PreviewFormEx.MinimizeBox = False
				ctrlPrintSys.PreviewFormEx.MaximizeBox = False

				ctrlPrintSys.PreviewFormEx.ShowInTaskbar = False
				ctrlPrintSys.PreviewFormEx.HelpButton = True

				If Not IsNothing(PrintLink) Then
					' The pages must exist before FitToPage runs, because the command acts on the
					' generated document.
					PrintLink.CreateDocument()
					PrintLink.PrintingSystem.ExecCommand(PrintingSystemCommand.FitToPage)

					' Case bShowModal compares bModal with True: True opens a modal dialog, False
					' opens the preview as a child window of frmMain.
					Select Case bModal

						' DevExpress Modal Window
						Case bShowModal
							PrintLink.ShowPreviewDialog()

							' Normal DevExpress Window
						Case Else
							ctrlPrintSys.PreviewFormEx.MdiParent = frmMain
							PrintLink.ShowPreview()

					End Select
				End If
			End If


		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralErrorNoDialog(sProcName, ex)
		End Try

	End Sub
#End Region

#Region "Rich Text Format Routines"

#Region "Set Printing Preferences"
	''' <summary>
	''' Every section gets the same setup. When iUnits is 1 the unit is millimetres and the paper is
	''' A4; any other value gives inches and Letter. The udtGuideText margins are assigned after the
	''' unit, so they are read in it: a margin of 25 means 25 mm when iUnits is 1 and 25 inches
	''' otherwise.
	''' </summary>
	Friend Sub SetRTFPageStyle(rtfCtrl As RichEditControl)

		Dim I As Integer
		Dim intSecs As Integer

		Try
			intSecs = rtfCtrl.Document.Sections.Count

			If Not IsNothing(rtfCtrl) Then
				For I = 0 To intSecs - 1
					rtfCtrl.Document.Sections(I).Page.Landscape = gbLandscapeMode

					Select Case udtGlobal.iUnits
						Case 1
							rtfCtrl.Document.Unit = DocumentUnit.Millimeter
							rtfCtrl.Document.Sections(I).Page.PaperKind = DXPaperKind.A4
						Case Else
							rtfCtrl.Document.Unit = DocumentUnit.Inch
							rtfCtrl.Document.Sections(I).Page.PaperKind = DXPaperKind.Letter
					End Select

					rtfCtrl.Document.Sections(I).Margins.Left = udtGuideText.marginLeft
					rtfCtrl.Document.Sections(I).Margins.Right = udtGuideText.marginRight
					rtfCtrl.Document.Sections(I).Margins.Top = udtGuideText.marginTop
					rtfCtrl.Document.Sections(I).Margins.Bottom = udtGuideText.marginBottom
				Next I
			End If

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralErrorNoDialog(sProcName, ex)
		End Try

	End Sub
#End Region

	''' <summary>
	''' Loads the file into a hidden RichEditDocumentServer so its page layout can be inspected,
	''' removes a last page that holds only line breaks or spaces, then copies the result into
	''' rtfCtrl through an in-memory RTF stream.
	''' </summary>
	Friend Sub RTFLoadDocument(rtfCtrl As RichEditControl, sFileName As String)

		Dim rtfFile As RichEditDocumentServer
		Dim iTotalPages As Integer

		Try

			If Not IsNothing(rtfCtrl) Then

				rtfFile = New RichEditDocumentServer

				rtfFile.LoadDocument(sFileName)

				Dim pageRTF As DevExpress.XtraRichEdit.API.Layout.LayoutPage

				rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Document

				' Counts pages by requesting successive indexes until GetPage returns Nothing; a
				' three-page document leaves iTotalPages at 3. A single-page document is never
				' trimmed.
				pageRTF = rtfFile.DocumentLayout.GetPage(iTotalPages)
				Do Until pageRTF Is Nothing
					iTotalPages += 1
					pageRTF = rtfFile.DocumentLayout.GetPage(iTotalPages)
				Loop
				If iTotalPages > 1 Then
					Dim rtf4RP As LayoutPageAreaCollection = rtfFile.DocumentLayout.GetPage(iTotalPages - 1).PageAreas
					' The range runs from one position before the last page's first area to the
					' end of its last area, so the character that closes the previous page goes
					' with it. Example: areas starting at 120 and 150, the last with length 10,
					' give start 119 and length 150 + 10 - 120 + 1 = 41, ending at 160.
					Dim rng As DocumentRange = rtfFile.Document.CreateRange(rtf4RP(0).Range.Start - 1, rtf4RP(rtf4RP.Count - 1).Range.Start + rtf4RP(rtf4RP.Count - 1).Range.Length - rtf4RP(0).Range.Start + 1)
					Dim strRemoveEmptyPage As String = rtfFile.Document.GetText(rng)
					If strRemoveEmptyPage.Replace(vbCr, String.Empty).Replace(vbLf, String.Empty).Trim() = String.Empty Then
						rtfFile.Document.Delete(rng)
					End If
				End If
				Using stream As New MemoryStream()


					rtfFile.SaveDocument(stream, DocumentFormat.Rtf)
					' SaveDocument leaves the stream at its end, so it is rewound before the
					' control reads it.
					stream.Seek(0, SeekOrigin.Begin)
					rtfCtrl.LoadDocument(stream, DocumentFormat.Rtf)

				End Using

			End If

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralErrorNoDialog(sProcName, ex)
		End Try

	End Sub

#Region "Footers"
#Region "Add Pagination Field to Footer"
	''' <summary>
	''' Appends sFooter, a space and a PAGE field after whatever the first section's footer already
	''' holds, so calling it twice on one control repeats the text. It can also add the logo, then
	''' formats the whole footer as bold, centred 8-point Verdana.
	''' </summary>
	Friend Sub RTFAddPaginationFooter(rtfCtrl As RichEditControl, sFooter As String, bWatermark As Boolean)

		Dim sImageName As String

		Try

			sImageName = gsSystemPath & "\Contents\HTML\Images\wg-logo.png"

			If Not IsNothing(rtfCtrl) Then

				rtfCtrl.BeginUpdate()

				' ********************************************************
				'			LINK HEADER AND FOOTERS TO THE FIRST SECTION
				' ********************************************************

				Dim section As Section = rtfCtrl.Document.Sections(0)
				Dim subDocument As SubDocument = section.BeginUpdateFooter()
				Dim DocumentRange1 As DocumentRange
				Dim footerCharacterProperties As CharacterProperties
				Dim footerParagraphProperties As ParagraphProperties

				' Append the footer text prior to the current field result.
				DocumentRange1 = subDocument.InsertText(subDocument.CreatePosition(subDocument.Range.End.ToInt), sFooter & " ")


				' Create a field that displays the current page number.
				Dim pageField As Field
				pageField = subDocument.Fields.Create(subDocument.CreatePosition(subDocument.Range.End.ToInt), "PAGE")

				' Create the watermark and return it as a Shape. 
				'(http://documentation.help/DevExpress-WindowsFormsControls/CustomDocument16814.htm)
				If bWatermark Then
					If File.Exists(sImageName) Then
						' The image comes from an in-memory copy of the file's bytes, so it does
						' not keep the file open. A missing logo file is skipped without notice.
						Dim shpWatermark As Shape = subDocument.Shapes.InsertPicture(subDocument.CreatePosition(subDocument.Range.End.ToInt), System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(sImageName))))
						Select Case udtGlobal.iUnits
							Case 1
								shpWatermark.OffsetX = 180
								shpWatermark.OffsetY = 280
							Case Else
								shpWatermark.OffsetX = 7.25
								shpWatermark.OffsetY = 10.375
						End Select

					End If
				End If

				footerCharacterProperties = subDocument.BeginUpdateCharacters(subDocument.Range)

				' Footer Formatting
				footerCharacterProperties.Bold = True
				footerCharacterProperties.FontSize = 8
				footerCharacterProperties.FontName = "Verdana"
				footerCharacterProperties.ForeColor = Color.DarkSlateGray

				subDocument.EndUpdateCharacters(footerCharacterProperties)

				footerParagraphProperties = subDocument.BeginUpdateParagraphs(subDocument.Range)
				footerParagraphProperties.Alignment = ParagraphAlignment.Center

				subDocument.EndUpdateParagraphs(footerParagraphProperties)

				' With DifferentFirstPage off, page one shows this footer instead of a separate
				' first-page footer.
				section.DifferentFirstPage = False

				' Updating the fields makes the PAGE field show a number straight away.
				subDocument.Fields.Update()

				section.EndUpdateFooter(subDocument)

				rtfCtrl.EndUpdate()

				' Link the footers of the remaining sections to the first section
				For I As Integer = 1 To rtfCtrl.Document.Sections.Count - 1
					Dim currSection As Section = rtfCtrl.Document.Sections(I)
					' A quarter inch in the unit that SetRTFPageStyle set: 6.35 in millimetres, 0.25 in inches.
					currSection.Margins.Top = If(udtGlobal.iUnits = 1, 6.35F, 0.25F)
					' Each section links to the one before it, so all of them show the footer
					' written into section 0.
					currSection.LinkFooterToPrevious()
					currSection.DifferentFirstPage = False
				Next I

			End If

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralErrorNoDialog(sProcName, ex)
		End Try

	End Sub

#End Region
#End Region

#End Region

End Module
