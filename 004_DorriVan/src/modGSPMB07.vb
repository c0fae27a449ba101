''' <summary>
''' Builds the sewing-step HTML for a set of guide-sheet styles, with one Friend Sub per style, each
''' writing its instructions into the caller's sBodyText string. Every Sub follows the same order:
''' increment the shared giStepCounter, build a title from udtStyleText.UStyle, call
''' InsertImageDivider, emit the title, then write one or two labelled numbered-list rows, and
''' finally pass an image path under udtImagePath.GuideSheets to PlaceImageWithCaptionAboveHTML. The
''' private sImageName and sStepTitle fields are scratch values shared by all the Subs and
''' overwritten on each call. sColSpan gives every list row the same span. Callers choose which Sub
''' to run, and nothing in this module chooses between styles.
''' </summary>
Module modGSPMB07
    ''' <summary>
    ''' Holds the full picture path for whichever Sub ran last. Each Sub assigns it just before its
    ''' image call, so its value between calls means nothing.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Scratch title shared by every Sub. Each Sub rebuilds it at its start, so no Sub depends on a
    ''' value left by another.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Column span passed to every CreateNumberedListRowHTML call in the module. It is a String,
    ''' not a number, and editing it changes the span of all front and back rows at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the arcs step: a front list of five items joining sections 1 to 5, a back list of
    ''' four items joining sections 6 to 10, and then the arcs1 image. sBodyText is ByRef, so each
    ''' helper that receives it can change the caller's string in place.
    ''' </summary>
    Friend Sub SewArcs1(ByRef sBodyText As String)

        ' Incremented before any helper runs, so a helper that reads giStepCounter already sees
        ' this step counted. Running the same Sub twice adds two.
        giStepCounter += 1

        ' Example: if UStyle holds "Arcs", the title becomes "Sew Arcs". An empty UStyle leaves
        ' only "Sew " with its trailing space.
        sStepTitle = "Sew " & udtStyleText.UStyle

        ' Called before the title and without sBodyText, so this call does not work through the
        ' string passed in here.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        ' The front label and its row come first. The back label follows with its own row, and
        ' each label comes just before the row it heads.
        InsertStepLabelHTML("Front", sBodyText)

        ' Opens a row that is closed by EndNumberedListRowHTML before the next label or the image
        ' call. The True argument and sColSpan are the same for every row in the module.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 1 to section 2.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to section 2.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4 to section 5.", sBodyText)
        ' Joins the pieces built by the items above, so items 1 to 3 have to stay ahead of this
        ' one.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4/5 to section 2/3.", sBodyText)
        ' Every list in the module ends with this finishing item.
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        ' Closes the row opened above. Create and End calls are paired one for one in every Sub.
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Back", sBodyText)

        ' Second row for the back, built with the same arguments as the front row.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 6 to section 8.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 7 to section 9.", sBodyText)
        ' This item points to the zipper picture, which is placed at the end of the Sub, after
        ' both lists.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 10 to section 8/9 AFTER inserting the back zipper as shown below.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Plain concatenation with no separator added. If GuideSheets were "D:\Guides\", the path
        ' would be "D:\Guides\COLLECTIONS\PMB07\arcs1.png", so GuideSheets has to end with a
        ' backslash.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\arcs1.png"
        ' Receives an empty caption, and unlike the calls above it is not passed sBodyText.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Same layout as SewArcs1, but the front list opens with a clean-finish item before any seam,
    ''' and the back list has only three items.
    ''' </summary>
    Friend Sub SewAsymmetry1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the right side of section 2 and the left side of section 3 as shown by the arrows.", sBodyText)
        ' Relies on item 1: the edges finished there are the ones placed in the sandwich described
        ' here.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 and section 3 to section 1 shown in RED with section 2 sandwiched between section 1 and 3.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4 to section 5.", sBodyText)
        ' Joins the 4/5 piece from item 3 to the 1/2/3 piece from item 2, so this line has to stay
        ' after both.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4/5 to section 1/2/3 along the vertical seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Back", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 6 to section 8.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 7 to section 9.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Like every image in this module, this one sits under the same COLLECTIONS\PMB07 folder
        ' below GuideSheets.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\asymmetry1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front-only variant: two joins onto section 1 and a finishing item, with no Back label and no
    ''' second row.
    ''' </summary>
    Friend Sub SewAsymmetry2(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        ' Only one row is opened here, so there is exactly one matching End call below.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section 1", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to section 1", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\asymmetry2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Builds a front list and a back list of three items each, followed by the image call, in the
    ''' same order as SewArcs1.
    ''' </summary>
    Friend Sub SewAsymmetry3(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch ", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch ", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Back", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch ", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch ", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front-only step with three items. The list speaks of circle halves and two front sections
    ''' rather than numbered sections.
    ''' </summary>
    Friend Sub SewCircles1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Each circle half is attached before the two front sections are joined in the next item.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch one half of each circle to one side of the front.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the two front sections together.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\circles1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Smallest list in the module: one joining item and the finishing item, front only.
    ''' </summary>
    Friend Sub SewCrossover1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' One item covers both side fronts, so the list needs no separate left and right entries.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the side fronts to the right and left front sections.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\crossover1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' The only Sub that calls InsertGSNoteHTML. The note is passed sBodyText after the title and
    ''' before the Front label, so in call order it comes ahead of the list.
    ''' </summary>
    Friend Sub SewCrossover2(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertGSNoteHTML("Buttons can be sewn through both right and left bands or buttonholes can be stitched in the right band, as desired.", sBodyText)

        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Left and right bands are attached in separate items, in line with the note about buttons
        ' sewn through both bands.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the left band to the left front.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the right band to the right front.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\crossover2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front-only step with five items, including a clip-and-trim item just before the finishing
    ''' item.
    ''' </summary>
    Friend Sub SewDiamonds1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section 1.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to section 6.", sBodyText)
        ' Needs the 1/2 and 3/6 pieces made by the two items above.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 4 and 5 to sections 1/2 and 3/6.", sBodyText)
        AppendNumberedListItemHTML("Clip corners and trim diagonally across points.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\diamonds1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front list of four items and a back list of two. The back joins only sections 4 and 5.
    ''' </summary>
    Friend Sub SewFlowerPower1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section 1.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to section 2.", sBodyText)
        ' Clipping comes after the joins and just before finishing. Every Sub in the module that
        ' has a clip item places it the same way.
        AppendNumberedListItemHTML("Clip corners where needed.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Back", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 5 to section 4.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\flowerpower1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front only. The items grow one piece step by step, first 2/4 and then 2/3/4, before the
    ''' flower is joined to section 1, so their order matters.
    ''' </summary>
    Friend Sub SewFlowerPower2(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section 4.", sBodyText)
        ' Uses the 2/4 piece from item 1.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to section 2/4.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 5 to section 2/3/4.", sBodyText)
        ' Here "flower" means the 2/3/4/5 piece built by the three items above.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch flower to section 1.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\flowerpower2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front list of five items, including a conditional centre-front seam item and a clipping
    ''' item.
    ''' </summary>
    Friend Sub SewFlowerPower3(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to section 2.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2/3 to section 1.", sBodyText)
        ' Only needed when the front is not cut on the fold, yet the item is always written.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the center front seam if not cut on the fold.", sBodyText)
        AppendNumberedListItemHTML("Clip corners and curves.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\flowerpower3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front-only step with three items: one join of section 3 to sections 1 and 2, a clipping item
    ''' and the finishing item.
    ''' </summary>
    Friend Sub SewLightning(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to sections 1 and 2.", sBodyText)
        AppendNumberedListItemHTML("Clip corners where necessary.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\lightning.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Largest step in the module: ten front items joining sections 1 to 12 in a chain, where each
    ''' later item uses a piece built by an earlier one, followed by a three-item back list.
    ''' </summary>
    Friend Sub SewMondrian1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 1 to section 2.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 1/2 to section 3.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4 and 6 to section 5.", sBodyText)
        ' Joins the two three-section pieces built by items 2 and 3.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 4/5/6 to sections 1/2/3.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 4/5/6 to section 7.", sBodyText)
        ' From this item on, the front extends past section 7. SewMondrian2 repeats the first five
        ' items and finishes at this point.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 8 and 10 to section 9.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 8/9/10 to section 7.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 8/9/10 to section 11.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 11 to section 12.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Back", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' SewMondrian2 writes the same three back items.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section1.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 1/2 to section 3.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\mondrian1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Shorter form of SewMondrian1: the same first five front items and the same back list, with
    ''' its own image.
    ''' </summary>
    Friend Sub SewMondrian2(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 1 to section 2.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 1/2 to section 3.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4 and 6 to section 5.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 4/5/6 to sections 1/2/3.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 4/5/6 to section 7.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Back", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section1.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 1/2 to section 3.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\mondrian2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes a front list of six items and a back list of six items, each list ending with a
    ''' clipping item and the finishing item.
    ''' </summary>
    Friend Sub SewRectangles1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section 1.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3 to section 4.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4 to section 5.", sBodyText)
        ' Joins the 3/4/5 chain built by items 2 and 3 with the 1/2 piece from item 1.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 3/4/5 to section 1/2.", sBodyText)
        AppendNumberedListItemHTML("Clip corners where necessary.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Back", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 7 to section 8.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 9 to section 10.", sBodyText)
        ' Uses the 9/10 piece from the item above. The 7/8 piece from the first back item stays
        ' separate until the next item.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 9/10 to section 6.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 11 to section 7/8", sBodyText)
        AppendNumberedListItemHTML("Clip corners where necessary.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\rectangles1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front-only step whose five items build 1/2/3 and 4/5 before joining them.
    ''' </summary>
    Friend Sub SewRectangles2(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 1 to section 2.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section 3.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 4 to section 5.", sBodyText)
        ' Needs both pieces built by the three items above.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 1/2/3 to section 4/5.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\rectangles2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front-only step with a single join of three sections to section 1, followed by clipping and
    ''' finishing.
    ''' </summary>
    Friend Sub SewSquaredAway(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch sections 2, 3, and 4 to section 1.", sBodyText)
        AppendNumberedListItemHTML("Clip corners where necessary.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\squaredaway.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Front-only step: two pair joins, then the join of the two pairs, then clipping and
    ''' finishing.
    ''' </summary>
    Friend Sub SewTriangles1(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 1 to section 3.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 2 to section 4.", sBodyText)
        ' Pairs 1/3 and 2/4 are made by the two items above, so that this item can join them.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch section 1/3 to section 2/4.", sBodyText)
        AppendNumberedListItemHTML("Clip corners where necessary.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB07\triangles1.png"
        ' Last call in the Sub, made after both list rows are closed, so nothing in this Sub is
        ' written after the image.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
