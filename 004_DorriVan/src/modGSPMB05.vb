''' <summary>
''' Each public routine writes the sewing instructions for one garment style into the caller's body
''' text, in the same fixed order. It advances the global giStepCounter, sets a title, and asks for
''' an image divider before writing the step title. It then brackets fixed instruction strings
''' between CreateNumberedListRowHTML and EndNumberedListRowHTML and places one or more guide-sheet
''' pictures. The module-level fields are scratch slots that every routine overwrites before use, so
''' nothing carries meaning from one call to the next except the counter. The image calls are never
''' handed sBodyText, unlike the text helpers.
''' </summary>
Module modGSPMB05
    ''' <summary>
    ''' Scratch slot for the single-image path, shared by all routines. Routines that show several
    ''' pictures reassign it between placements, so each placement call must come before the next
    ''' assignment.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' This field and the next are written only by SewKimonoYokeWithPleats, which needs both paths
    ''' at once for its two-picture call; sImageName cannot serve there because it holds one path at
    ''' a time.
    ''' </summary>
    Dim sImageName1 As String
    Dim sImageName2 As String
    ''' <summary>
    ''' Every numbered-list row in this module gets this value, so changing it here changes all of
    ''' them together. It is held as a string because CreateNumberedListRowHTML receives it as text.
    ''' </summary>
    ReadOnly sColspan As String = "3"
    ''' <summary>
    ''' Assigned at the top of each routine and passed straight to InsertStepTitleHTML. Keeping it
    ''' at module level means its value survives between calls, but no routine reads it before
    ''' overwriting it.
    ''' </summary>
    Dim sStepTitle As String

    ''' <summary>
    ''' Writes the chevron step. It is the template for the other routines: step bookkeeping, then
    ''' one numbered-list row of instructions, then the picture. sBodyText is the caller's growing
    ''' document and is passed to each text helper in turn.
    ''' </summary>
    Friend Sub SewChevron(ByRef sBodyText As String)
        ' giStepCounter is global and is raised exactly once per routine, even where a routine
        ' contains several labelled sub-sections. Calling a routine twice therefore consumes two
        ' step numbers.
        giStepCounter += 1
        ' The title is built from whatever udtStyleText.UStyle holds at call time, so the caller
        ' has to set the current style before calling. For a style text of "Chevron" the title
        ' would read "Sew Chevron".
        sStepTitle = "Sew " & udtStyleText.UStyle
        ' The divider is requested before the title in every routine here. Unlike the title and
        ' list helpers, it receives no reference to sBodyText.
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Opens the row that the following Append calls fill. The items carry no numbers of their
        ' own, so the order of the Append calls is the only thing that fixes each instruction's
        ' place in the printed list.
        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        ' SetUnitTextPositions is given the same distance in two written forms, and the text it
        ' returns is spliced into the sentence. The pair ("1", "2.5") recurs unchanged across most
        ' routines that mention reinforcement stitching.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners on each chevron as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the chevron sections together matching the marking symbols and stitch along the seam lines.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        ' Closes the row opened above. Every routine in the module pairs each Create with exactly
        ' one End before placing pictures, and that balance must be kept when adding or removing
        ' steps.
        Call EndNumberedListRowHTML(sBodyText)
        ' The relative part is appended with plain string concatenation and no separator is
        ' inserted, so GuideSheets must already end with a path separator for the result to form a
        ' valid path.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\Chevron.png"
        ' The caption is empty, and no body text is passed, so whatever the placement produces
        ' does not travel through sBodyText.
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Same skeleton as SewChevron with five plain-text items. No measurement helper is involved
    ''' here, so every item is a literal string.
    ''' </summary>
    Friend Sub SewCurvedYokes(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        ' These items are literal strings, so their wording appears exactly as written.
        Call AppendNumberedListItemHTML("Staystitch just to the inside of each curved seam as shown on the garment front And back.", sBodyText)
        Call AppendNumberedListItemHTML("Clip carefully to the staystitching at the center point of each curved yoke as shown.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the curved yoke sections together matching the marking symbols And stitch along the seam lines.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lower back to the upper back And stitch along the seam lines.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' One picture follows the list, with no divider between the closed row and the placement.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\CurvedYokes.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' The longest single row in the module: sixteen items covering seams, lining, turning and
    ''' shoulders all sit inside one Create/End pair. The routine then places three pictures in a
    ''' row.
    ''' </summary>
    Friend Sub SewDeepPlunge(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the center front seam from the hemline to the diamond marking.", sBodyText)
        Call AppendNumberedListItemHTML("Clip the seam allowance to the diamond marking.", sBodyText)
        Call AppendNumberedListItemHTML("Repeat to stitch the lining center front.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the sideseams.", sBodyText)
        Call AppendNumberedListItemHTML("Repeat to stitch the lining sideseams.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lining to the garment as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam lines as shown between the diamond markings at center back.  DO NOT sew the shoulder seams.", sBodyText)
        Call AppendNumberedListItemHTML("Clip the seam allowance to the diamond markings.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances, cut the corners diagonally, and clip the curves.", sBodyText)
        Call AppendNumberedListItemHTML("Turn right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the garment shoulder seams folding the lining seam allowances out of the way.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch the shoulder seams.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        Call AppendNumberedListItemHTML("Fold the lining shoulder seam allowances in to cover the seams and stitch to close.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' sImageName is reassigned before each of the three placements, so each
        ' PlaceImageWithCaptionAboveHTML call consumes the path set immediately above it.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DeepPlunge1.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' No InsertImageDivider call separates the three pictures here, whereas the two-picture
        ' routines further down call it between their images.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DeepPlunge2.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' The third picture comes from the NECKLINES\MAKE folder, not the PMB05 collection folder,
        ' so this routine depends on art kept outside its own collection directory.
        sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\CombinationShoulderFacingFinish.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Ten items in one row, ending with the removal of the basting that an earlier item put in.
    ''' The two items must therefore stay in that relative order.
    ''' </summary>
    Friend Sub SewDeepVee(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        ' Uses the same ("1", "2.5") pair as the other reinforcement steps, so a change to how
        ' SetUnitTextPositions formats its result affects all of them alike.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corner on the skirt pleat And the bottom point of the front as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into the corners just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the two skirt sections And stitch the center seam of the pleat And BASTE along the gray pleat marking as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Open the skirt out And match the basted seam to the stitched center seam And press.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the top seam of the pleat to secure.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin each section 1 to the skirt section 2 matching the marking symbols And stitch along the seam lines.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin section 3 to section 1 matching the marking symbols as shown And stitch along the seam lines pivoting at the corner of the vee.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Carefully remove the basting stitches along the center of the pleat.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DeepVee.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Six items and one picture. The first item sets up basting rows before the reinforcement and
    ''' clipping items that the later seams rely on.
    ''' </summary>
    Friend Sub SewDiamondChemise(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Stitch two rows of basting stitches between the circle markings on each front shoulder seam.", sBodyText)
        ' The measurement text is computed when this line runs, inside the concatenation, and not
        ' when the list is rendered.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch sections together matching the marking symbols.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Repeat to complete the back.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DiamondChemise.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Seven items, then two pictures with a divider placed between them.
    ''' </summary>
    Friend Sub SewDiamondInsets(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of each corner as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the FRONT to the BACK as the sideseams.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam lines on each side of the diamond inset as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the diamond sections to the front And sides And stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' The first picture uses sImageName; the same field is then overwritten for the second.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DiamondInsets1.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' This mid-sequence divider is the only thing separating the two pictures. Removing it
        ' would place them back to back, as SewDeepPlunge does.
        Call InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\DiamondInsets2.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Writes a trim step under a fixed title instead of one built from the style name, so this
    ''' step's heading does not change with udtStyleText.UStyle.
    ''' </summary>
    Friend Sub SewFringedSheath(ByRef sBodyText As String)
        giStepCounter += 1
        ' A literal title here means the style text need not be set for this routine's heading,
        ' unlike every other routine in the module.
        sStepTitle = "Sew Trim"
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Pin fringe or other trim sections to front and back along markings or space as needed for the length of the trim.", sBodyText)
        ' The only call in the module that passes ("1/8", "0.25") to SetUnitTextPositions instead
        ' of the usual pair.
        Call AppendNumberedListItemHTML("Pin trim stopping " & SetUnitTextPositions("1/8", "0.25") & " from the center back seam line.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch to secure.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\Fringed.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' The only routine split into labelled sub-sections: a note, then three labels, each followed
    ''' by its own Create/End row. It still advances giStepCounter just once, so the three
    ''' sub-sections share one step number.
    ''' </summary>
    Friend Sub SewKimonoYokeWithPleats(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The note is written before the first label, so it appears under the step title and ahead
        ' of all three sub-sections.
        Call InsertGSNoteHTML("Pleats can be sewn and pressed as knife pleats, box pleats, or inverted pleats.", sBodyText)

        ' Every Create/End row below is preceded by its own label call, and each label goes into
        ' sBodyText ahead of its row.
        Call InsertStepLabelHTML("Stitch Pleats", sBodyText)
        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Fold, baste, and press the pleats as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Baste pleats along top seam or topstitch, as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' The two glossary paths come from GLOSSARY instead of the collection folder and are held
        ' together in the paired fields because the next call takes both.
        sImageName1 = udtImagePath.GuideSheets & "GLOSSARY\KnifePleats.png"
        sImageName2 = udtImagePath.GuideSheets & "GLOSSARY\BoxPleats.png"
        ' Captions are given positionally: the first caption belongs to sImageName1 and the second
        ' to sImageName2. Swapping either pair would mislabel the pictures.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Knife Pleats", "Box or Inverted Pleats")
        ' Separates the pleat pictures from the yoke sub-section that follows. No divider or
        ' picture sits between the second and third sub-sections.
        Call InsertImageDivider()

        ' Second sub-section, with three items. It places no picture of its own.
        Call InsertStepLabelHTML("Stitch Yoke to Skirt", sBodyText)
        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the yoke front to the skirt front matching the marking symbols and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the yoke back to the skirt back matching the marking symbols and stitch.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        ' Third sub-section, with six items. Its row is followed by the routine's only collection
        ' picture.
        Call InsertStepLabelHTML("Stitch Shoulders and Sideseams", sBodyText)
        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the FRONT to the BACK along the shoulder seams and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Open out the front and back and finish the sleeve hems as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the FRONT to the BACK along the sideseams seams and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Reinforce the corners at the underarms and clip diagonally just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' This single picture comes after all three rows, so it follows the shoulder and sideseam
        ' text instead of the pleat instructions.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\KimonoYokedPleats.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Thirteen items in one row, then two pictures split by a divider. The reinforcement and
    ''' clipping at the rectangle markings are listed before the seams that stop at those markings.
    ''' </summary>
    Friend Sub SewOversizedKimono(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        ' The measurement phrase is inserted mid-sentence. The text around it supplies its own
        ' spaces, so SetUnitTextPositions is expected to return just the distance.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle markings on the hemline of the front and back as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip carefully just to the stitching at each rectangle marking.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the front and back together at the shoulder and waistline seams and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch the waistline seams from the sideseams to the rectangle markings and backstitch.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Open out the front and back and clean finish the front and back sideseams.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the front and back skirt together at the side seams and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the skirt front and back to the top front and back along the waistline seam matching the rectangle markings.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam lines between the rectangle markings as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the garment right side out and align the front and back sideseams.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the marking line to create the armhole opening.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' First of two pictures; the divider and the reassignment of sImageName follow before the
        ' second placement.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\OversizedKimono1.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Call InsertImageDivider()
        ' Reassigning sImageName only after the first placement is what keeps the first picture's
        ' path intact when it is used.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\OversizedKimono2.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Seven plain-text items and one picture. No measurement helper is used.
    ''' </summary>
    Friend Sub SewPieWedgeTop(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        ' The wedge sections are joined in this item, before the item that sets them into the
        ' front opening, so the order of these Append calls mirrors the construction order.
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the four pie wedge sections together And stitch along the seamlines.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the upper front to the lower front And stitch along the seam lines.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the front sections together along the center front seam And stitch along the seam lines above And below the circle opening.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together pin the pie wedge sections into the center front circle opening And stitch around the seam as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PieWedge.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Fourteen items describing two pleats made in sequence, so the order of these calls carries
    ''' the construction logic. The item that removes the basting comes after both basting items.
    ''' </summary>
    Friend Sub SewPleatedCrossover(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the pleat section along the marked center pleat line.  Baste along the marked outside pleat lines.", sBodyText)
        Call AppendNumberedListItemHTML("Open the pleat out and press the pleat toward the edge without the circle marking.", sBodyText)
        ' The reinforcement text names a single corner at the circle marking, but it uses the same
        ' measurement pair as the multi-corner routines.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corner at the circle marking symbol on the right front as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into the corner just to the stitching at the circle marking symbol.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the pleat section to the right front matching the raw edges and circle markings.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam line as shown.  This seam line becomes the center of the second pleat.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Open the pleat section and fold along the seam line just sewn matching the outer pleat markings and circle symbols.", sBodyText)
        Call AppendNumberedListItemHTML("Baste along the pleat markings.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the top seam line of the pleat section to the lower seam line of the right front matching the marking symbols.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam line.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Remove the basting stitches from both pleats.", sBodyText)
        Call AppendNumberedListItemHTML("Press the pleat toward the sideseam.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PleatedCrossover.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Eleven items and one picture. The basting item precedes the pressing item that matches the
    ''' fold to the basted seam.
    ''' </summary>
    Friend Sub SewPrincessPleats(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        ' The same ("1", "2.5") pair again, here applied to each front and back pleat corner.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corner of each front and back pleat as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into the corners just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold along the center of each front and back pleat matching the raw edges above the pleat.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam lines above the pleats to the corner markings.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Baste each pleat from the corner marking to hemline as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Open out the front and back on each side.", sBodyText)
        Call AppendNumberedListItemHTML("From the WRONG side, press the center fold of each pleat to match the basted seam.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the top of each pleat from fold to fold.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the front and back at the sideseams. Stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PrincessPleats.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Only four literal items and one picture. This is among the shortest routines, with no
    ''' measurement text and no second image.
    ''' </summary>
    Friend Sub SewPrincessWithInsetPanel(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the upper and lower side fronts together and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the side fronts to the front and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\PrincessInsetPanel.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Four literal items. It follows the same skeleton as SewPrincessWithInsetPanel, differing
    ''' only in wording and picture path.
    ''' </summary>
    Friend Sub SewScoopAndSwoop(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Stay stitch along the upper and lower curved seams as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip the curves just to the stay stitching as shown.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the upper and lower sections together and stitch along the seam line as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\ScoopSwoop.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Nine items, then two pictures with a divider between them. It mixes staystitching of curves
    ''' with reinforcement of the hemline corners in one row.
    ''' </summary>
    Friend Sub SewSquareHemlineTop(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Staystitch the front back curved underarm seams as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip the curves carefully just to the stay stitching as shown.", sBodyText)
        ' The only measured item in this routine. Its result is concatenated before the row is
        ' closed, so it lands inside the same list as the surrounding items.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the hemline corners as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into the corners just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the FRONT to the BACK matching the shoulder seams and stitch along the shoulder seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Open out the front and the back clean finish the sleeve hems and square hemlines (not shown).", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the FRONT to the BACK match the sideseams and stitch along the sideseams as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Clean finish the front and back bottom hemlines.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\SquareHemline1.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' The divider sits between the two SquareHemline pictures, matching the other two-picture
        ' routines apart from SewDeepPlunge.
        Call InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\SquareHemline2.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Eight items and one picture. It has the same layout as SewDiamondInsets, but adds a
    ''' staystitching item and ends with a single image instead of two.
    ''' </summary>
    Friend Sub SewTeardropInsets(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        ' Reinforcement text is built by the same call as in SewDiamondInsets and SewXYoke, so all
        ' three read identically at this step.
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of each corner as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("Staystitch the curved seams and clip carefully just to the stay stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the FRONT to the BACK as the sideseams.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam lines on each side of the teardrop inset as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the teardrop sections to the front and sides and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\TeardropInset.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Six items and one picture. The reinforcement and clipping items come first because the later
    ''' yoke seams are sewn into those clipped corners.
    ''' </summary>
    Friend Sub SewXYoke(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of each corner as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin each yoke section to the front and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the center front section to the front sections and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\XYoke.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Eight items and one picture. The basting rows come first so that the later gathering item
    ''' can pull them to fit the yoke.
    ''' </summary>
    Friend Sub SewYokedWithShirring(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("Stitch two rows of basting stitches between the circle markings on each front yoke seam.", sBodyText)
        Call AppendNumberedListItemHTML("Stay stitch along the front yoke opening and the bottom seam of the yoke as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Clip carefully along the curved edges just to the stay stitching.", sBodyText)
        Call AppendNumberedListItemHTML("Clip diagonally into each corner of the yoke just to the stitching as shown.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the yoke to the front matching the marking symbols.", sBodyText)
        ' This gathering item depends on the basting item at the top of the list still being
        ' present.
        Call AppendNumberedListItemHTML("Pull the basting stitches to gather the front yoke seams to match the yoke at the circle markings.", sBodyText)
        Call AppendNumberedListItemHTML("Pin and stitch the yoke to the front as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\YokedShirring.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Twelve items, then two pictures split by a divider. The basting along the center front is
    ''' added and then removed within the same row, so both items must stay together in this order.
    ''' </summary>
    Friend Sub SewYokedWithPlacket(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        Call InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        Call CreateNumberedListRowHTML(True, sColspan, sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the left yoke facing to the left yoke and the right yoke facing to the right yoke.", sBodyText)
        Call AppendNumberedListItemHTML("Stitching along the seam lines leaving the shoulder seams and bottom edges open as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances, clip the curves, and turn right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin one side of the godet the left skirt front and the other side of the godet to the right skirt front and stitch along the seam lines as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the front to the skirt front and stitch along the seam line as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Overlap the right yoke over the left yoke matching the center front marking.  Baste along the center front marking.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the right and left yokes to the front and stitch along the seam line as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        Call AppendNumberedListItemHTML("Remove the center front basting.", sBodyText)
        ' The last item in the row. Anything added after it would still fall inside the list only
        ' if it is placed before the End call that follows.
        Call AppendNumberedListItemHTML("Attach buttons and buttonholes, as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' First of the two placket pictures, placed from sImageName before the divider.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\YokedPlacket1.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' The divider between the two placket pictures, as in the other two-image routines.
        Call InsertImageDivider()
        ' The final reassignment of sImageName. Its value is left in the field after the routine
        ' returns, but the next routine overwrites it before using it.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\YokedPlacket2.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

End Module
