''' <summary>
''' Sewing guide routines for the PMB05 skirt collection. Each one raises giStepCounter, writes a
''' title and numbered steps into the ByRef sBodyText, then places the matching image from the
''' COLLECTIONS\PMB05 folder.
''' </summary>
Module modGSPMB05Skirts
    ''' <summary>
    ''' These fields are shared by every routine in the module and overwritten on each call, so they
    ''' carry nothing from one routine to the next.
    ''' </summary>
    Private sStepTitle As String
    Private sImageName As String
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Column span handed to every CreateNumberedListRowHTML call in this module.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Appends the chevron skirt steps to sBodyText. Chevrons 1 to 3 are always listed. NumTiers 2
    ''' adds a fourth, NumTiers 3 adds a fourth and fifth, and any other value adds none. The title
    ''' count is NumTiers + 2, so a change to the tier cases needs a matching look at the title.
    ''' </summary>
    Friend Sub SewSkirtChevron(ByRef sBodyText As String)

        ' Raised once per routine, before any HTML for the step is written.
        giStepCounter += 1
        ' Addition binds tighter than "&", so NumTiers + 2 is summed before the join. NumTiers 3
        ' gives "Sew 5 Chevron Skirt", not "Sew 32 Chevron Skirt".
        sStepTitle = "Sew " & udtStyle.NumTiers + 2 & " Chevron Skirt"

        ' InsertImageDivider and PlaceImageWithCaptionAboveHTML are not handed sBodyText, so their
        ' output does not pass through this parameter.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Every CreateNumberedListRowHTML here is closed by EndNumberedListRowHTML before any
        ' image is placed. Items appended between the two calls form one list.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' SetUnitTextPositions gets the same distance for both unit systems so the text follows
        ' the user's units. Edit both strings together.
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the chevron points.", sBodyText)
        AppendNumberedListItemHTML("Clip just to the stitching at the point.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin Chevron 1 to the bottom edge of the bodice front matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin Chevron 2 to the bottom edge of Chevron 1 matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin Chevron 3 to the bottom edge of Chevron 2 matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
        ' Only tiers 2 and 3 extend the list. Each extra chevron is a pin step followed by a
        ' stitch step, worded like chevrons 1 to 3.
        Select Case udtStyle.NumTiers
            Case 2
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin Chevron 4 to the bottom edge of Chevron 3 matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
            Case 3
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin Chevron 4 to the bottom edge of Chevron 3 matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin Chevron 5 to the bottom edge of Chevron 4 matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
        End Select

        ' These closing steps apply to every tier count, so they sit after the Select Case.
        AppendNumberedListItemHTML("Apply desired seam finish to each seam.", sBodyText)
        AppendNumberedListItemHTML("Press all chevron seams down.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat to complete the back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' GuideSheets is joined with no separator, so it must already end in a backslash. The
        ' assembled name must match the image file on disk exactly.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtChevron" & ".png"
        ' An empty caption is passed. The image follows the list that was just closed.
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Double zigzag: pleats are basted and pressed, front and back are staystitched and clipped,
    ''' then the yokes are joined to the skirt.
    ''' </summary>
    Friend Sub SewSkirtDoubleZigZag(ByRef sBodyText As String)

        giStepCounter += 1
        ' The title comes from udtStyleText.LStyle, so it reads whatever style name is set there
        ' when this runs.
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the pleats along the center line and baste along the outside pleat markings.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Press the pleats flat with the center line matched to the basting stitches.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("Stitch along the top seam of each pleat to secure.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Staystitch along each of the yoked seams and top seam line of the skirt front as shown.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("Carefully clip to the staystitching.", sBodyText)

        ' step 6
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)

        ' step 7
        AppendNumberedListItemHTML("Remove the pleat basting stitches.", sBodyText)

        ' step 8
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the yoke sections and skirt together matching the marking symbols.", sBodyText)

        ' step 9
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtDoubleZigZag" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Eight panel: the godet sections are joined to each other first, then to the front and back
    ''' bodice.
    ''' </summary>
    Friend Sub SewSkirtEightPanel(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the front and back lower seamlines and the top of each godet section as shown.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Clip carefully to the staystitching as shown.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch all the godet sections together matching the marking symbols.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the godet sections to the front and back bodice matching the marking symbols and stitch.", sBodyText)

        ' step 6
        AppendNumberedListItemHTML("Finish seams as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtEightPanel" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Front inset panel: the panel is gathered with two basting rows to fit the skirt front, then
    ''' the same is done for the back.
    ''' </summary>
    Friend Sub SewSkirtFrontInsetPanel(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Stitch two rows of basting stitches along the top of the front inset panel.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the front inset panel to the skirt front pulling up the basting stitches to match the seams.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtFrontInsetPanel" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Flared hip yoke: staystitching and corner reinforcement come before the sections are joined,
    ''' then the same is done for the back.
    ''' </summary>
    Friend Sub SewSkirtFlaredHipYoke(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Staystitch the lower front yoke seam (not shown).", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the corner rectangle markings on the skirts and skirt yokes (not shown).  Clip to but not through the rectangle markings.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch sections together matching the marking symbols as shown.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtFlaredHipYoke" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Gathered side: the lower section is gathered between the circle and rectangle markings to
    ''' match the upper section before the two are joined.
    ''' </summary>
    Friend Sub SewSkirtGatheredSide(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("2", "5") & " on each side of the circle marking.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Clip carefully to the circle marking.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("Stitch two rows of basting stitches along the inside of the long seam line between the circle and rectangle markings.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Pull up the basting stitches to gather the lower section of the skirt to match the upper section of the skirt between the rectangle and circle markings.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch sections together matching the marking symbols.", sBodyText)

        ' step 6
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 7
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtGatheredSide" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Godet insert: the opening steps depend on udtStyle.PanelStyle, and the rest of the list is
    ''' the same for every panel style. Its image file is SkirtGodetInserts, which is not the
    ''' routine name.
    ''' </summary>
    Friend Sub SewSkirtGodetInsert(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        Select Case udtStyle.PanelStyle
            ' StraightCurved appends two items and every other panel style appends one. Every item
            ' after this point therefore sits one place lower in the list for StraightCurved.
            Case PanelStyle.StraightCurved
                AppendNumberedListItemHTML("Stay stitch along the curved seams on the godet insert markings on the skirt front and back and on each godet.", sBodyText)
                AppendNumberedListItemHTML("Clip carefully to the stay stitching.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the godet insert markings on the skirt front and each godet.", sBodyText)
        End Select

        ' step 3
        AppendNumberedListItemHTML("Slash along the center front line to " & SetUnitTextPositions("1", "2.5") & " below the godet insert marking.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Clip carefully to the rectangle, circle, and diamond markings.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the sections to the center front, side front and side back markings matching the marking symbols.", sBodyText)

        ' step 6
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtGodetInserts" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Side panel inset: front and back are joined at the sideseams before the inset panel goes in.
    ''' Its image file is SkirtSideInsetPanel, not named after the routine.
    ''' </summary>
    Friend Sub SewSkirtSidePanelInset(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the circle markings on the skirt front and inset panel (not shown).", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Clip carefully to the circle markings.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the front to the back at the sideseams.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the side inset panel to each sideseam matching the marking symbols and stitch.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtSideInsetPanel" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Stepped yoke: corner reinforcement and clipping come before the yoke is stitched on, then
    ''' the same is done for the back.
    ''' </summary>
    Friend Sub SewSkirtSteppedYoke(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the corners on the skirt and skirt yoke (not shown).", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Clip to but not through the markings as shown.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the yoke to the skirt matching the marking symbols as shown.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtSteppedYoke" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Side pleats: two labeled lists, "Stitch Pleats" and "Stitch Yoke to Skirt", each followed by
    ''' its own images. The general notes go in before the first label.
    ''' </summary>
    Friend Sub SewSkirtSidePleats(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' add note
        Call InsertGSNoteHTML("The center front and center back lines are the centers of a pleat.", sBodyText)
        ' Both notes come before the step label, so they head the whole pleat section rather than
        ' one list.
        Call InsertGSNoteHTML("Pleats can be sewn and pressed as knife pleats, box pleats, or inverted pleats.", sBodyText)

        ' add step label
        Call InsertStepLabelHTML("Stitch Pleats", sBodyText)

        ' start new 1 column table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Fold, baste, and press the pleats as desired.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Baste pleats along top seam or topstitch, as desired.", sBodyText)

        ' end single column steps
        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName1 = udtImagePath.GuideSheets & "GLOSSARY\KnifePleats" & ".png"
        ' The pleat pictures come from the GLOSSARY folder, not the collection folder. They are
        ' placed side by side, knife first, then box or inverted, each with its own caption.
        sImageName2 = udtImagePath.GuideSheets & "GLOSSARY\BoxPleats" & ".png"

        ' add guidesheet image with caption above, if possible
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Knife Pleats", "Box or Inverted Pleats")

        ' add image divider
        Call InsertImageDivider()

        ' add step label
        Call InsertStepLabelHTML("Stitch Yoke to Skirt", sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Staystitch along the bottom seam of the skirt as shown.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Carefully clip to the staystitching at the center front point.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the yoke front to the skirt front matching the marking symbols and stitch.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the yoke back to the skirt back matching the marking symbols and stitch.", sBodyText)


        ' Closes the second list. The yoke back step is its last item, and there is no separate
        ' repeat step.
        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtSidePleats" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Side train: the front yoke is joined to the skirt front, then the same is done for the back.
    ''' </summary>
    Friend Sub SewSkirtSideTrain(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Staystitch along the yoked seam and top seam line of the skirt front as shown.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Carefully clip to the staystitching.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the yoke front to the skirt front matching the marking symbols and stitch.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("Repeat to finish the skirt back.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtSideTrain" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' Wrap around: one list followed by three images, SkirtYokedWrapAround1 to 3. The second and
    ''' third each come after their own divider, and the numbered file names set their order.
    ''' </summary>
    Friend Sub SewSkirtWrapAround(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Clean finish the front facing, turn under along the foldline and press.  Stitch to secure, if desired.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Clean finish the hemline of the curved front section as shown.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the yoke front to the yoke back along the sideseams as shown.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the skirt front to the skirt back along the sideseam as shown.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the yoke front to the skirt front matching the marking symbols and stitch.", sBodyText)

        ' step 5a
        AppendNumberedListItemHTML("NOTE: the curved left front section will be sandwiched between the yoke front and the straight right front section.", sBodyText)

        ' step 6
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtYokedWrapAround1" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")

        ' add image divider
        Call InsertImageDivider()

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtYokedWrapAround2" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")

        ' add image divider
        Call InsertImageDivider()

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtYokedWrapAround3" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
    ''' <summary>
    ''' W overlay: one list followed by two images, SkirtWOverlay1 and SkirtWOverlay2, with a
    ''' divider between them.
    ''' </summary>
    Friend Sub SewSkirtWOverlay(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle

        ' add image divider
        Call InsertImageDivider()

        ' add step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)

        ' start single column steps
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' step 1
        AppendNumberedListItemHTML("Reinforce corners and clip carefully to stitching.", sBodyText)

        ' step 2
        AppendNumberedListItemHTML("Staystitch curves and carefully clip to stitching.", sBodyText)

        ' step 3
        AppendNumberedListItemHTML("Clean finish the sideseams of the side inset panel below the marking symbols.", sBodyText)

        ' step 4
        AppendNumberedListItemHTML("Clean finish the hemline of the side inset panel.", sBodyText)

        ' step 5
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front to the back along the sideseam as shown.", sBodyText)

        ' step 6
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the skirt front to the skirt back along the sideseam as shown.", sBodyText)

        ' step 7
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 8
        AppendNumberedListItemHTML("Pin the WRONG SIDE of the side inset panel to the RIGHT SIDE of the skirt matching the marking symbols and stitch around the curve between the marking symbols.", sBodyText)

        ' step 9
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        ' step 10
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the skirt to the front matching the seamlines, centers, and marking symbols and stitch along the seamlines.", sBodyText)

        ' step 11
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtWOverlay1" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")

        ' add image divider
        Call InsertImageDivider()

        ' set image name
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB05\" & "SkirtWOverlay2" & ".png"

        ' add cutting layout or guidesheet image with caption above, if possible
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub
End Module
