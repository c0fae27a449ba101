''' <summary>
''' Each routine appends one numbered sewing step for a historic mantle or cloak to the HTML text
''' passed by reference. It raises the shared global step counter, inserts a divider and the step
''' title, writes a numbered list of instructions in a row, then places the step's picture. The
''' title and image path live in module fields that every call overwrites before use. Steps appear
''' in the order the caller runs these routines.
''' </summary>
Module modGSHistoricCloaks
    Private sStepTitle As String
    Private sImageName As String
    ''' <summary>
    ''' Column span handed to every list row in this module, so each step's instructions share one
    ''' three-column layout.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region "COLLECTION1"
    Friend Sub HistoricSewMantle1(ByRef sBodyText As String)
        ' Counted before any HTML is written, so the shared counter already includes this step.
        giStepCounter += 1
        sStepTitle = "Sew Mantle 1"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the mantle matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the entire outside edge.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the mantle right side out and press.", sBodyText)
        ' Closes the row opened by CreateNumberedListRowHTML, so the list items must be appended
        ' between these two calls.
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\Mantle1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    Friend Sub HistoricSewMantle2(ByRef sBodyText As String)
        giStepCounter += 1
        ' Unlike the first mantle step, the heading follows the current style text while the
        ' picture stays fixed.
        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the entire outside edge.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the garment right side out and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\Mantle2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
#End Region

#Region "COLLECTION2"

    Friend Sub HistoricSewCloak(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only this step joins the center back seams, for both garment and lining, before lining
        ' and garment are sewn together.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the garment along the center back seam and stitch." _
                                   & "  Repeat for the lining.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the entire outside edge.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the garment right side out and press.", sBodyText)
        ' The spacing for the second row is built by SetUnitTextPositions from the two given
        ' measurements.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline." _
                                   & "  The first row should be just inside the seam line and the second row should be about " _
                                   & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\Cloak.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
#End Region

End Module
