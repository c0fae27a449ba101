''' <summary>
''' Three routines each append one sewing step to the HTML guide-sheet text passed by reference.
''' Each routine advances the shared step counter, inserts a divider and a step title, then writes a
''' numbered list row of fixed instructions. The module-level title and image name are overwritten
''' on every call, so they carry nothing from one step to the next. Only the hip belt step adds a
''' step label and a picture.
''' </summary>
Module modGSHistoricAccessories
    Private sStepTitle, sImageName As String
    ''' <summary>
    ''' This same span value is passed to every numbered list row opened in this module.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Inserts HTML to construct a hip belt
    ''' </summary>
    Friend Sub SewHipBelt(ByRef sBodyText As String)
        ' The counter advances once per step, before any HTML for the step is added.
        giStepCounter += 1
        sStepTitle = "Sew Hip Belt"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Make Hip Belt", sBodyText)

        ' The row must be opened here before items are appended and closed by
        ' EndNumberedListRowHTML afterwards. Items between those two calls land in this row in
        ' call order.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the hip belt, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold strap in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the long seam line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowance and turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Attach knotted cords or other trim to each end of the belt, as desired.", sBodyText)
        AppendNumberedListItemHTML("Turn in the seam allowances on each short end and stitch to close.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The path joins the guide-sheet folder with the Historic subfolder, and the caption is
        ' left empty.
        sImageName = udtImagePath.GuideSheets & "Historic\" & "BliautOne4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Inserts HTML to construct a shaped collar
    ''' </summary>
    Friend Sub SewPilgrimCollar(ByRef sBodyText As String)
        giStepCounter += 1
        ' The title is taken from the current style text rather than a fixed string, so it
        ' reflects whatever UStyle holds when this runs.
        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the front and back collar facings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch front to the back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the facings.", sBodyText)
        AppendNumberedListItemHTML("Trim and finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the collar facing to the collar and stitch around the entire outside edge leaving an opening at center back for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seams, turn right side out, and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening closed.", sBodyText)
        AppendNumberedListItemHTML("Attach ties, hooks, or buttons to close the collar.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' Inserts HTML to construct a girdle
    ''' </summary>
    Friend Sub SewGirdle(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Girdle"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' This list has the same open, append and close order as the other steps, but no image
        ' follows it.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the girdle facing, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together stitch the girdle sections together along the short end.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the girdle facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the girdle facing to the girdle and stitch around the entire girdle leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowance and turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Turn in the seam allowances on the opening and stitch to close.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub


End Module
