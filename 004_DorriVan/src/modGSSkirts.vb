' Builds the skirt pages of a sewing guide sheet. Each Friend Sub adds one to the shared step
' counter giStepCounter and sets a step title. It then passes the caller's sBodyText by reference
' to the HTML helpers for labels, notes and numbered instruction lists, and finally places one to
' three illustrations. The global records udtStyle, udtStyleText and udtSetting, plus
' giGarmentType and gbSmallPatterns, decide which sentences and pictures appear. Every list opened
' with CreateNumberedListRowHTML is closed with EndNumberedListRowHTML before the next label or
' image. The private fields are scratch values shared by all routines and keep their contents
' between calls.
Imports DorriVan.modConstantsPMB
Imports DorriVan.modStructures
Imports DorriVan.modUtilties
Imports System.Windows.Forms

''' <summary>
''' The module holds only private scratch fields. Each routine overwrites the fields it reads, and
''' no routine clears them, so whatever one call stores stays there until a later call assigns it
''' again.
''' </summary>
Module modGSSkirts
    ''' <summary>
    ''' Holds the heading passed to InsertStepTitleHTML. Most routines assign it just before that
    ''' call. SkirtWrapFront assigns it only for garment types 3, 6, 8 and gtPMB06, so for any other
    ''' type the title from an earlier call is printed.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Full path of a single illustration: udtImagePath.GuideSheets followed by a relative folder
    ''' and file name. Where a Select below leaves it unassigned for an unlisted value, the path
    ''' stored by an earlier call is what gets placed.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' First path for the multi-image helpers. The three numbered fields are passed left to right
    ''' in this order to PlaceImagesTwoWithCaptionHTML and PlaceImagesThreeWithCaptionHTML.
    ''' </summary>
    Private sImageName1 As String
    ''' <summary>
    ''' Second path for the two- and three-image layouts. Some routines leave it as the
    ''' closure-specific picture and some as a seam view.
    ''' </summary>
    Private sImageName2 As String
    ''' <summary>
    ''' Third path, read only by PlaceImagesThreeWithCaptionHTML calls. These occur in
    ''' SewEightPanelSkirt for small patterns and in SewSlinkySkirt when a centre-back opening is
    ''' shown.
    ''' </summary>
    Private sImageName3 As String
    ''' <summary>
    ''' Skirt name from GetGSSkirtName. SewCircleSkirt uses the same value in the step title and
    ''' inside the side-seam image file name, so the heading and the picture always name the same
    ''' style.
    ''' </summary>
    Private sStyle As String
    ''' <summary>
    ''' Closure abbreviation used as a file-name prefix. SewCircleSkirt, SewTieredSkirt and
    ''' SewYokedSkirt fill it from GetGSLowerClosureAbbr. SewSlinkySkirt fills it from
    ''' GetGSLowerSideClosureAbbr.
    ''' </summary>
    Private sClosure As String

    ''' <summary>
    ''' Column span passed as the text "3" to every CreateNumberedListRowHTML call in this module,
    ''' so every instruction list here is opened with the same span value.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ' *** SKIRTS ***
    Friend Sub SewAsymmetricalSkirt(ByRef sBodyText As String)

        ' Sew Asymmetrical Skirt Front

        giStepCounter += 1
        ' The title is built from the style description, so it changes with the selected style.
        ' For example, an LStyle of Asymmetrical produces "Sew Asymmetrical Skirt".
        sStepTitle = "Sew " & udtStyleText.LStyle & " Skirt"

        ' Every routine here calls the divider before writing its title. That order puts the
        ' separator between the previous routine's images and this step's heading.
        InsertImageDivider()
        ' The same ByRef sBodyText is handed to every helper that follows. Labels and lists
        ' therefore go in after this heading, in the order the calls appear.
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Insert the Godet
        InsertStepLabelHTML("Insert the Godet", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The godet is joined to the left skirt front and then the right skirt front before the
        ' yokes are touched. Stitching only to the godet point leaves the point free for the yoke
        ' pivot described in the next list.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the godet to the left skirt front and stitch just to the point of the godet and backstitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the godet to the right skirt front and stitch just to the point of the godet and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams out toward the skirt sections.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Sew the Yoke
        InsertStepLabelHTML("Sew the Yokes", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The reinforcement stitches and clip at the front yoke point let the yoke turn the corner
        ' when the seam pivots at the godet, two steps later.
        AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the front yoke point and clip.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front yoke to the skirt front.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line pivoting at the point where the godet is attached.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams down.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the back yoke to the skirt back.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams down.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' The single illustration is placed after the last list closes, so it follows every
        ' instruction in the step.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\AsymmetricalSkirt.png"
        ' The caption argument is vbNullString. Most single-image placements in this module pass
        ' no caption text this way.
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes one list with no step label. Its wording and its picture both depend on
    ''' udtStyleText.SkirtFlounce: the text Gathered gets the ruffle sequence, and every other value
    ''' gets the flat-flounce sequence.
    ''' </summary>
    Friend Sub SewCabanaSkirt(ByRef sBodyText As String)

        ' Sew Cabana Skirt
        giStepCounter += 1
        ' The title is fixed, unlike most routines here, which build it from udtStyleText.LStyle.
        sStepTitle = "Sew Cabana Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start a numbered list
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only the exact text Gathered selects the ten-step ruffle branch. Any other spelling, or
        ' an empty value, falls to Case Else.
        Select Case udtStyleText.SkirtFlounce
            Case "Gathered"  ' Attach ruffle to the skirt front
                AppendNumberedListItemHTML("With RIGHT sides together, pin two flounce sections together at the sideseams and stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                ' The flounce is folded in half lengthwise, so the fold itself forms the hem. That
                ' is why this branch has no separate hem step, while the Case Else branch asks for
                ' one.
                AppendNumberedListItemHTML("To hem the flounce, with WRONG sides together, fold the flounce in half lengthwise matching the raw edges and press.", sBodyText)
                ' SetUnitTextPositions receives two measurement texts, and the string it returns
                ' is spliced into the middle of the sentence. The same "1/8" and "0.25" pair
                ' appears wherever ease stitches are described in this module.
                AppendNumberedListItemHTML("Baste two rows of ease stitches through both thicknesses along the front and back top seamline breaking the stitches at each sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce along the skirt front edge.", sBodyText)
                AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                AppendNumberedListItemHTML("Baste the flounce to the skirt along the seam line.", sBodyText)
                ' The side front is stitched over the basted flounce, so the flounce ends up
                ' sandwiched in the front skirt seam.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt side front over the flounce along the front skirt edge and stitch.", sBodyText)
                AppendNumberedListItemHTML("Finish the seam as desired.", sBodyText)
                AppendNumberedListItemHTML("Press the flounce down toward the hem.", sBodyText)
            ' Any flounce value other than Gathered, including an empty one, uses this shorter
            ' four-step sequence with no gathering.
            Case Else
                AppendNumberedListItemHTML("Finish the flounce hem as desired.  The flounce can be lined, if desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce along the skirt front edge and baste the flounce to the skirt.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt side front over the flounce along the front skirt edge and stitch.", sBodyText)
                AppendNumberedListItemHTML("Finish the seam as desired.", sBodyText)
        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' This second Select tests the same field with the same single case as the one above, so
        ' the picture always matches the instructions. If a case is added to one Select and not
        ' the other, the text and the image will disagree.
        Select Case udtStyleText.SkirtFlounce
            Case "Gathered"  ' Attach ruffle to the skirt front
                sImageName = udtImagePath.GuideSheets & "SKIRTS\CabanaSkirtRuffle.png"

            Case Else
                sImageName = udtImagePath.GuideSheets & "SKIRTS\CabanaSkirtFlounce.png"
        End Select

        ' Placed after the list closes, using whichever of the two Cabana images the Select above
        ' chose.
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes three labelled lists: reinforce and clip the top point, join the chevrons from the
    ''' skirt front downward, then finish and press. The number of chevrons follows
    ''' udtStyle.NumTiers.
    ''' </summary>
    Friend Sub SewChevronSkirt(ByRef sBodyText As String)

        ' Sew Chevron Skirt
        giStepCounter += 1
        ' NumTiers + 2 is computed in parentheses before it is joined to the text. NumTiers 1
        ' gives "Sew 3 Chevron Skirt", 2 gives "Sew 4 Chevron Skirt" and 3 gives "Sew 5 Chevron
        ' Skirt", matching the number of chevrons listed below.
        sStepTitle = "Sew " & (udtStyle.NumTiers + 2) & " Chevron Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Prepare Chevrons
        InsertStepLabelHTML("Prepare Chevrons", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The reinforcement length is unit text spliced in from SetUnitTextPositions. The same "1"
        ' and "2.5" pair is used for the inset hem points in SewInsetHemSkirt.
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the top chevron point.", sBodyText)
        ' Clipping only to the reinforcement stitching lets the point open when the chevron
        ' pivots, without cutting past the stitching.
        AppendNumberedListItemHTML("Clip just to the stitching at the point.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Front and Back Chevrons to Skirt Yoke
        InsertStepLabelHTML("Stitch Front and Back Chevrons to Skirt Yoke", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Chevrons 1 to 3 are always listed, each pinned to the bottom edge of the piece above it.
        ' The skirt front takes chevron 1.
        AppendNumberedListItemHTML("With RIGHT sides together, pin Chevron 1 to the bottom edge of the skirt front matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin Chevron 2 to the bottom edge of Chevron 1 matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin Chevron 3 to the bottom edge of Chevron 2 matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)

        ' NumTiers 2 adds chevron 4, and NumTiers 3 adds chevrons 4 and 5. Any other value,
        ' including 1, stops at chevron 3, which matches the title count for 1 but not for values
        ' outside 1 to 3.
        Select Case udtStyle.NumTiers
            Case 2
                AppendNumberedListItemHTML("With RIGHT sides together, pin Chevron 4 to the bottom edge of Chevron 3 matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
            Case 3
                AppendNumberedListItemHTML("With RIGHT sides together, pin Chevron 4 to the bottom edge of Chevron 3 matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin Chevron 5 to the bottom edge of Chevron 4 matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Finish Chevrons
        InsertStepLabelHTML("Finish Chevrons", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The finishing list is the same for every tier count. It refers to all the seams made in
        ' the list above.
        AppendNumberedListItemHTML("Apply desired seam finish to each seam.", sBodyText)
        AppendNumberedListItemHTML("Press all chevron seams down.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' A single ChevronSkirt image is used whatever the chevron count.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\ChevronSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes the side-seam step. For a standalone skirt (giGarmentType 3) the wording follows the
    ''' upper and back closure codes. For any other garment it follows the lower closure code. The
    ''' picture depends only on gbSmallPatterns and on the two helper values read first.
    ''' </summary>
    Friend Sub SewCircleSkirt(ByRef sBodyText As String)

        ' Both helpers are called before anything is written. sStyle and sClosure are therefore
        ' current for the title and for the image path built at the end.
        sStyle = GetGSSkirtName()
        sClosure = GetGSLowerClosureAbbr()

        giStepCounter += 1
        ' The title reuses sStyle. For a style name of Circle it reads "Sew Circle Skirt".
        sStepTitle = "Sew " & sStyle & " Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Case Is = 3 matches only garment type 3. Every other type takes Case Else and is keyed
        ' on LClosure.
        Select Case giGarmentType
            Case Is = 3  ' Skirt

                ' Start Numbered List
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' When the upper and back closure codes are both 0, both seams are sewn in one
                ' step with no opening left.
                If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the seams.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the seams.", sBodyText)

                Else
                    ' Upper closure 3 or 7, or back closure 1, leaves the left seam partly basted
                    ' for a zipper. Any other non-zero combination sews the left seam fully.
                    If (udtStyle.UClosure = 3 Or udtStyle.UClosure = 7) Or udtStyle.BClosure = 1 Then
                        ' Finish the back marking the left seam for a zipper
                        Select Case udtSetting.ZipperType
                            ' Only zipper types 0 and 1 get the stitched-and-basted left seam. Any
                            ' other zipper type writes no left-seam line in this branch.
                            Case Is = 0, 1
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the LEFT seam from the hem to the zipper marking.", sBodyText)
                                AppendNumberedListItemHTML("Baste the LEFT seam from the zipper marking to the waistline.", sBodyText)
                                AppendNumberedListItemHTML("Press the seam open.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish to each side of the seam separately.", sBodyText)
                        End Select

                        ' This line comes after the inner Select, so the right seam is listed for
                        ' every zipper type in this branch.
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the RIGHT seam.", sBodyText)

                    Else
                        ' Sew the left seam and finish.
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the LEFT seam.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the seams.", sBodyText)

                    End If

                End If

                ' End List
                EndNumberedListRowHTML(sBodyText)

            ' Every garment type other than 3 comes here, and the lower closure code LClosure
            ' replaces UClosure and BClosure as the deciding value.
            Case Else
                ' Start Numbered List
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)


                ' LClosure 0 sews both seams closed, and 1 or 2 sews the left seam. Any other code
                ' defers to the zipper type.
                Select Case udtStyle.LClosure
                    Case Is = 0
                        ' Skirt or knit skirt
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the seams.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the seams.", sBodyText)

                    ' Codes 1 and 2 share a single branch that sews and presses the left seam
                    ' open. The right seam is not mentioned here.
                    Case Is = 1, 2
                        ' Finish the left seam
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the LEFT seam.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the seam open.", sBodyText)

                    Case Else
                        ' Zipper types 0 and 1 sew the right seam, then the left seam up to the
                        ' zipper mark with basting above it. Type 3 bastes the whole left seam,
                        ' and any other type lists only the right seam.
                        Select Case udtSetting.ZipperType
                            Case Is = 0, 1
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the RIGHT seam.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the seam.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the LEFT seam from the hem to the zipper marking.", sBodyText)
                                AppendNumberedListItemHTML("Baste the LEFT seam from the zipper marking to the waistline.", sBodyText)
                                AppendNumberedListItemHTML("Press the seam open.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish to each side of the seam separately.", sBodyText)

                            Case Is = 3
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the RIGHT seam.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the seam.", sBodyText)
                                ' For zipper type 3 the left seam is basted from hem to waist with
                                ' no permanently stitched section.
                                AppendNumberedListItemHTML("Baste the LEFT seam from the hemline to the waistline.", sBodyText)
                                AppendNumberedListItemHTML("Press the seam open.", sBodyText)

                            Case Else

                                ' This fallback writes only the right seam and presses it open. No
                                ' left-seam line is written for these zipper types.
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back along the RIGHT seam.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the seam open.", sBodyText)
                        End Select

                End Select

                ' End List
                EndNumberedListRowHTML(sBodyText)

        End Select

        ' With small patterns, the placket and zipper variants are shown side by side with
        ' captions. Otherwise a single closure-specific image is used.
        If gbSmallPatterns Then
            ' The path is folder, then prefix, then style, then Sideseams.png. A style name of
            ' Circle gives SIDE\SPCircleSideseams.png here and SIDE\ZIPCircleSideseams.png on the
            ' next line.
            sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\SP" & sStyle & "Sideseams.png"
            sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\ZIP" & sStyle & "Sideseams.png"

            ' The two captions, Placket and Zipper, label the two fixed-prefix images in the same
            ' order as the paths.
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Placket", "Zipper")

        Else
            ' The prefix is sClosure from GetGSLowerClosureAbbr. The picture therefore follows
            ' that helper, not the branch of the Select that chose the wording.
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure & sStyle & "Sideseams.png"
            PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        End If

    End Sub
    ''' <summary>
    ''' Writes fixed text in two labelled lists, the side drape and then the skirt-to-bodice join.
    ''' Two illustrations follow, separated by a divider.
    ''' </summary>
    Friend Sub SewDropDrapedSkirt(ByRef sBodyText As String)

        ' Adds one to the shared counter even though the title does not show a number. Each step
        ' routine here does the same once per call.
        giStepCounter += 1
        sStepTitle = "Sew Draped Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Sew the Side Drape
        InsertStepLabelHTML("Sew the Side Drape", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only the left back is joined to the front at the sideseam first. The right back stays
        ' free, so the drape can be stitched between the markings next.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt front to the LEFT skirt back at the sideseam matching the rectangle markings and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
        ' The colour names in this and later steps are the only cue in the text that links each
        ' seam to the lines in the pictures placed at the end.
        AppendNumberedListItemHTML("With RIGHT sides together, match the front and back side drape sections at the circle markings and stitch from the circle marking to the hem (shown in green).", sBodyText)
        AppendNumberedListItemHTML("Stitch the front and back side drape along the top seamline for the side drape between the rectangle and circle marking symbols (shown in red).", sBodyText)
        ' The clip at the rectangle marking is what allows the drape seam and the bodice seam to
        ' part in the next list.
        AppendNumberedListItemHTML("Clip through both seam allowances to the stitching at the rectangle marking.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish to the seam allowances.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Sew Skirt to Bodice
        InsertStepLabelHTML("Sew Skirt to Bodice", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Open out the front and back sections just stitched.", sBodyText)
        ' The warning about the side drape is needed because the drape lies next to the waist seam
        ' being pinned.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front skirt to the front bodice, the left skirt back to the left bodice back, and the right skirt back to the right bodice back matching the marking symbols and center front markings.  Be careful not to catch the side drape when pinning.", sBodyText)
        ' The front and left back are stitched as one run, and the right back is stitched
        ' separately, so the seam breaks at the rectangle marking where the drape leaves.
        AppendNumberedListItemHTML("Stitch the front and left back to the bodice (shown in red) from the center back to the rectangle marking where the side drape is attached.", sBodyText)
        AppendNumberedListItemHTML("Stitch the right back to the back bodice (shown in green) between the rectangle marking and the center back.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finish and press seam.", sBodyText)
        AppendNumberedListItemHTML("Turn the skirt right side out and pull the side drape out.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' The two images are placed after both lists, and the divider between them keeps them
        ' apart.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\DrapedSkirt1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        InsertImageDivider()

        ' DrapedSkirt1 and DrapedSkirt2 are placed again by SewYokedDrapedSkirt, so replacing
        ' either file changes both steps.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\DrapedSkirt2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes the hem facing list, an optional zipper seam section with its own images, the panel
    ''' join, and the facing attachment. The middle section depends on udtSetting.ZipperType and
    ''' gbSmallPatterns.
    ''' </summary>
    Friend Sub SewEightPanelSkirt(ByRef sBodyText As String)
        ' Sew Eight Panel Skirt
        giStepCounter += 1
        ' The title comes from udtStyleText.LStyle, not a fixed string, so it follows the selected
        ' style description.
        sStepTitle = "Sew " & udtStyleText.LStyle & " Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Make the Facing
        InsertStepLabelHTML("Make the Hem Facing", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The facing is prepared first because it is sewn to the hem in the last list of this
        ' step.
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of skirt facing, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing panels together at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the raw upper edges as desired.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Sew the Zipper Seam
        Select Case udtSetting.ZipperType
            ' Zipper types 0 and 1 add the zipper-seam list and the images that go with it. Every
            ' other type places only the make-panel image.
            Case 0, 1
                ' With small patterns, a placket list is written before the zipper list. Its
                ' picture is the middle one of the three placed below.
                If gbSmallPatterns Then
                    ' Sew the Placket from the lables above
                    InsertStepLabelHTML("Side Placket", sBodyText)

                    ' Start Numbered List
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                    ' The back stitch at the marking secures the end of the placket opening,
                    ' because the seam above it stays unsewn.
                    AppendNumberedListItemHTML("Stitch along one seamline from the hem to the marking and back stitch at the marking", sBodyText)
                    ' The second sentence explains why the finish must allow the seam to be
                    ' pressed open: the placket depends on the seam lying open.
                    AppendNumberedListItemHTML("Apply desired seam finish and press the seam open.  Seam finish must allow the seam to be pressed open.", sBodyText)

                    ' End List
                    EndNumberedListRowHTML(sBodyText)

                End If

                ' Sew the Zipper Seam
                InsertStepLabelHTML("Sew the Zipper Seam", sBodyText)

                ' Start Numbered List
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' Two SetUnitTextPositions calls give the zipper top-stop offsets: the first for a
                ' waistline facing, the second for every other finish.
                AppendNumberedListItemHTML("Mark the location for the zipper on one panel side seam.  The zipper length must extend just past the fullest part of the lower body typically the hip depth. Place the top stop of the zipper " & SetUnitTextPositions("1/2", "1.25") & " below the waist seam if applying a waistine facing.  Place the top stop of the zipper " & SetUnitTextPositions("1/4", "0.6") & " below the waist seam for all other waistline finishes.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch two panels together along the sideseam to the zipper marking.", sBodyText)
                ' Basting above the zipper marking keeps the opening temporarily closed for the
                ' zipper to be set in later.
                AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Press the seam open.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to each side of the seam separately.", sBodyText)

                ' End List
                EndNumberedListRowHTML(sBodyText)

                ' Small patterns get three images: make panel, placket and zipper. Only the last
                ' two get captions, so the first appears unlabelled.
                If gbSmallPatterns Then
                    sImageName1 = udtImagePath.GuideSheets & "SKIRTS\MakeEightPanel.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\SPEightPanel.png"
                    sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\ZIPEightPanel.png"

                    ' The caption arguments line up with the paths: none, then Placket, then
                    ' Zipper.
                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, vbNullString, "Placket", "Zipper")

                Else
                    ' Without small patterns, only the make-panel and zipper images are shown,
                    ' both with no caption.
                    sImageName1 = udtImagePath.GuideSheets & "SKIRTS\MakeEightPanel.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\ZIPEightPanel.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, vbNullString)

                End If

            ' Zipper types other than 0 and 1 show only the make-panel image, with no zipper
            ' section before it.
            Case Else
                sImageName = udtImagePath.GuideSheets & "SKIRTS\MakeEightPanel.png"
                PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        End Select

        ' This divider runs on every path. It separates the images above from the Make the Skirt
        ' section.
        InsertImageDivider()

        ' Make the Skirt
        InsertStepLabelHTML("Make the Skirt", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Panels are joined pairwise from hem to waist. The step that says to repeat for the
        ' remaining panels covers the rest of the skirt.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch two panels along the one seam matching markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch from the hemline to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the remaining panels.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams flat.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Attach Facing to Skirt
        InsertStepLabelHTML("Attach Facing to Skirt", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The facing made in the first list is sewn to the hem now, matching seams, so each facing
        ' seam lines up with a panel seam.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the hem facing to the skirt hem matching marking symbols, seams and raw edges.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip the corners diagonally.", sBodyText)
        ' Clipping into each corner where the seams meet lets the points turn out cleanly in the
        ' following step.
        AppendNumberedListItemHTML("Clip into each corner where the seams meet.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside pulling the points out.", sBodyText)
        AppendNumberedListItemHTML("Press the facing and topstitch if desired.", sBodyText)
        AppendNumberedListItemHTML("Tack the facing to the skirt at each seam.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' A single image for the finished skirt closes the step on every zipper path.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\EightPanelSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Opens one list before branching on udtStyleText.SkirtFlounce and closes it after the Select.
    ''' The list is therefore balanced even when no case matches. Each branch also chooses the image
    ''' placed at the end.
    ''' </summary>
    Friend Sub SewFlouncedSkirt(ByRef sBodyText As String)

        ' Attach Flounces
        giStepCounter += 1
        ' The title is fixed as Attach Flounces for every flounce type.
        sStepTitle = "Attach Flounces"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Select Case udtStyleText.SkirtFlounce
            ' Five spellings share the circular-flounce steps. The inner Select only adds the
            ' Handkerchief joining steps and chooses between two images.
            Case "Circle", "Handkerchief", "Flounce", "Flounces", "Circular"
                Select Case udtStyleText.SkirtFlounce
                    Case "Handkerchief"
                        ' Only the Handkerchief type starts with a seam joining two sections along
                        ' the short seams. The circular spellings go straight to the hem step.
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch two flounce sections together along the short seams.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                        sImageName = udtImagePath.GuideSheets & "SKIRTS\FlounceHandkerchief.png"

                    Case "Circle", "Flounce", "Flounces", "Circular"
                        sImageName = udtImagePath.GuideSheets & "SKIRTS\FlounceCircular.png"
                End Select

                ' These lines follow the inner Select, so all five values share the hem, attach,
                ' repeat, finish and press steps. Handkerchief gets its two joining steps first.
                AppendNumberedListItemHTML("Finish the flounce hem.  The flounce can be lined, if desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing DOWN toward the hem.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the flounces down toward the hem.", sBodyText)

            ' Gathered and Ruffles share the ruffle steps. The flounce is folded in half
            ' lengthwise as its own hem before it is eased.
            Case "Gathered", "Ruffles"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch two flounce sections together along the short sides.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                AppendNumberedListItemHTML("To hem the flounce, with WRONG sides together, fold the flounce in half lengthwise matching the raw edges and press.", sBodyText)
                ' The basting is broken at each sideseam, so the front and back can be gathered
                ' separately.
                AppendNumberedListItemHTML("Baste two rows of ease stitches through both thicknesses along the front and back top seamline breaking the stitches at each sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing DOWN toward the hem and matching the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                AppendNumberedListItemHTML("Stitch the flounce around the skirt along the flounce seam line.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the flounces down toward the hem.", sBodyText)

                sImageName = udtImagePath.GuideSheets & "SKIRTS\FlounceRuffle.png"

            ' Pleated and Pleats share the pleat steps. Each sideseam becomes the centre of one
            ' pleat.
            Case "Pleated", "Pleats"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce front to the flounce back at the sideseams and stitch.  Each sideseam will be the center of one pleat.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Finish the flounce hem as desired.", sBodyText)
                AppendNumberedListItemHTML("Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.", sBodyText)
                AppendNumberedListItemHTML("Baste long raw edge to hold pleats in place.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing DOWN toward the hem and matching the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the flounces down toward the hem.", sBodyText)

                sImageName = udtImagePath.GuideSheets & "SKIRTS\FlouncePleated.png"

            ' Petal and Petals use a two-layer flounce that is sewn and turned right side out, so
            ' there is no separate hem step.
            Case "Petal", "Petals"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the two flounce sections together and stitch around the curved edge leaving the long marked edge open.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances and clip curves.", sBodyText)
                AppendNumberedListItemHTML("Turn the flounce right side out and press.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing DOWN toward the hem and matching the sideseams.", sBodyText)
                ' The marking symbols position the petals: rectangles at the sideseams and
                ' diamonds at centre front, where the petals overlap.
                AppendNumberedListItemHTML("Match the rectangle marking symbols to the sideseams and the diamond marking symbols to center front.  The petal flounce will overlap at center front.", sBodyText)
                AppendNumberedListItemHTML("Stitch the flounce around the skirt along the flounce seam line.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the flounces down toward the hem.", sBodyText)

                sImageName = udtImagePath.GuideSheets & "SKIRTS\FlouncePetal.png"

        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Placed once after the list. If no case matched, the list is empty and sImageName still
        ' holds the path from the last routine that set it.
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' The pleat list is always written. The panel insertion text and its image come from
    ''' udtStyleText.InsetPleats. A value other than Side Panel or Back Panel leaves only the pleat
    ''' list, with no image.
    ''' </summary>
    Friend Sub SewInsetHemSkirt(ByRef sBodyText As String)

        giStepCounter += 1
        ' The title comes from udtStyleText.LStyle, like the other style-named skirts in this
        ' module.
        sStepTitle = "Sew " & udtStyleText.LStyle & " Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Sew the Panel
        InsertStepLabelHTML("Make the Panel", sBodyText)
        ' The note is written after the label and before the list opens, so it appears outside the
        ' numbered items.
        InsertGSNoteHTML("Panel can be gathered instead of pleated, if desired.", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.", sBodyText)
        AppendNumberedListItemHTML("Baste long raw edge to hold pleats in place.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Only the exact texts Side Panel and Back Panel are handled. There is no Case Else, so
        ' any other value adds nothing further.
        Select Case udtStyleText.InsetPleats
            Case "Side Panel"
                ' Insert Panel
                InsertStepLabelHTML("Insert Panel", sBodyText)

                ' Start Numbered List
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' The reinforcement length uses the same unit pair as the chevron point in
                ' SewChevronSkirt.
                AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the inside points of the skirt front and back.", sBodyText)
                AppendNumberedListItemHTML("Clip just to the stitching at the point.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the inset panel across the bottom of the skirt front and back sideseam.", sBodyText)
                ' The clipped inside corner is spread open so the short side of the panel can be
                ' pinned along it, which turns the corner in one seam.
                AppendNumberedListItemHTML("Spread the clipped sections apart and pivot the panel to pin the short side of the panel to the skirt as shown.", sBodyText)
                AppendNumberedListItemHTML("Stitch the inset panel to the skirt front and back pivoting at the corners.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the seam allowances toward the skirt.", sBodyText)

                ' End List
                EndNumberedListRowHTML(sBodyText)

                ' Image placement sits inside each case here. When neither case matches, no stale
                ' path is placed.
                sImageName = udtImagePath.GuideSheets & "SKIRTS\InsetHemSideSkirt.png"
                PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Case "Back Panel"
                ' Sew Front
                InsertStepLabelHTML("Sew Front", sBodyText)

                ' Start Numbered List
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' The Back Panel style first joins the front gore seam, because the inset panel
                ' goes only into the skirt back.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the gore seam matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the gore seam flat.", sBodyText)

                ' End List
                EndNumberedListRowHTML(sBodyText)

                ' Sew Back
                InsertStepLabelHTML("Sew Back", sBodyText)

                ' Start Numbered List
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' The panel is sewn straight across the bottom of the back, so no pivoting or
                ' clipping step is needed here.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the inset panel to the bottom of the skirt back.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the seam allowances toward the skirt.", sBodyText)

                ' End List
                EndNumberedListRowHTML(sBodyText)

                sImageName = udtImagePath.GuideSheets & "SKIRTS\InsetHemBackSkirt.png"
                PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
        End Select

    End Sub
    ''' <summary>
    ''' A short step used for pants and skirts. The text is identical for both, and only the image
    ''' folder depends on giGarmentType.
    ''' </summary>
    Friend Sub SewFrontInsetPanel(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Inset Panel"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the inset panel to the front.", sBodyText)
        AppendNumberedListItemHTML("Clip the curves and finish the seams as desired.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Type 6 picks the PANTS folder and type 8 the SKIRTS folder. Any other garment type
        ' leaves sImageName as the last routine stored it.
        Select Case giGarmentType
            Case Is = 6  ' Pants
                sImageName = udtImagePath.GuideSheets & "PANTS\InsetPanelPants.png"

            Case Is = 8  ' Skirt
                sImageName = udtImagePath.GuideSheets & "SKIRTS\InsetPanelSkirt.png"

        End Select

        ' Placed unconditionally after the list, whichever path the Select above left in
        ' sImageName.
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes three fixed lists: the right sideseam, the stitched pleats, then the left placket
    ''' seam with snaps.
    ''' </summary>
    Friend Sub SewKnifePleatsSkirt(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle & " Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Stitch Sideseam
        InsertStepLabelHTML("Stitch Sideseam", sBodyText)
        ' The note is placed before the list so it qualifies the first seam. The note at the third
        ' label says the same for the LEFT seam.
        InsertGSNoteHTML("The RIGHT seam is the center of one pleat and contains the placket opening.", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the two skirt sections together and stitch along the RIGHT sideseam line from the hem to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the seam flat.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Pleats
        InsertStepLabelHTML("Stitch Pleats", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Each pleat is folded on its red centre line and stitched down only to the circle
        ' marking, so the fabric below stays free to fold.
        AppendNumberedListItemHTML("To create each pleat, with RIGHT sides together, fold the pleat along the center red line matching the two outside lines and the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch from the waistline down to the circle marking.", sBodyText)
        ' Trimming above the circle removes pleat depth only where the pleat is stitched closed.
        AppendNumberedListItemHTML("Trim the pleat above the circle marking and apply any desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the seam.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Placket Opening Seam
        InsertStepLabelHTML("Stitch Placket Opening Seam", sBodyText)
        InsertGSNoteHTML("The LEFT seam is the center of one pleat and contains the placket opening.", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Stopping at the rectangle marking leaves the upper part of the left seam open as the
        ' placket.
        AppendNumberedListItemHTML("Stitch along the LEFT seam line from the hem to the rectangle marking.", sBodyText)
        AppendNumberedListItemHTML("Press the seam open and apply desired seam to each raw edge separately.", sBodyText)
        AppendNumberedListItemHTML("Attach snaps as shown.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' One image covers all three lists.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\KnifePleatSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes three labelled lists, for the pocket, the seams and the waistline. Two illustrations
    ''' follow, separated by a divider.
    ''' </summary>
    Friend Sub SewPaperBagSkirt(ByRef sBodyText As String)

        ' Sew Paper Bag Skirt
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle & " Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Stitch Side Front Pocket
        InsertStepLabelHTML("Stitch Side Front Pocket", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The triangle markings align the lower side front to the upper one before the pocket is
        ' folded.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lower side front to the upper side front matching the triangle marking symbols and stitch.", sBodyText)
        ' Folding the lower side front up along the foldline creates the pocket bag from the same
        ' pieces, so no separate pocket piece is sewn.
        AppendNumberedListItemHTML("Open out the upper and lower side fronts and with the upper side front on top and the RIGHT side up, fold the lower side front up along the marked foldline matching the rectangle and circle marking symbols to create the pocket bag.", sBodyText)
        ' Basting along the side holds the folded pocket in place so the long side-front seam in
        ' the next list catches it.
        AppendNumberedListItemHTML("Press along the foldline and baste along the side to hold in place.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Center and Side Seams
        InsertStepLabelHTML("Stitch Center and Side Seams", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the side fronts to the front along the long unmarked seams and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the side back to the back and stitch.", sBodyText)
        ' The rectangle markings set where front and back meet at the sideseams after the side
        ' panels are attached.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back together at the sideseams matching the rectangle marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)


        ' Stitch Waistline
        InsertStepLabelHTML("Waistline", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The waistline list mixes two parts: the folded-down facing, and the separately sewn
        ' waist tab that gathers the fabric.
        AppendNumberedListItemHTML("Finish the top raw edge of the waistline facing as desired.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the casing down to the inside of the skirt and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch or tack the facing in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch around the waist tab leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn right side out.", sBodyText)
        ' Pinning the tab at the side seams bunches the fabric between them, which gives the
        ' gathered waist look.
        AppendNumberedListItemHTML("Pin the waist tab to the side front and side back seams bunching the fabric in between.", sBodyText)
        AppendNumberedListItemHTML("Stitch buttonholes in the front side of the tab and attach buttons.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Both images are placed after all three lists, with a divider between them.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\PaperBagSkirt1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SKIRTS\PaperBagSkirt2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes one fixed list with no labels and a single image.
    ''' </summary>
    Friend Sub SewPuzzleSkirt(ByRef sBodyText As String)

        ' Sew Puzzle Skirt
        giStepCounter += 1
        sStepTitle = "Sew Puzzle Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Front sections are joined in pairs, 1 with 2 and 3 with 4. The pairs are then joined,
        ' section 5 is added, and the assembled block is sewn to the skirt front.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch front section 1 to section 2 matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch front section 3 to section 4 matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch front sections 1/2 to sections 3/4 matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch front section 5 to sections 1/2/3/4 matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch sections 1-5 to the skirt front.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        ' The back is covered by a single repeat step instead of its own section list.
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' One image serves both front and back, since the text asks for the back to be built the
        ' same way.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\PuzzleSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes four labelled lists covering the tie, the sideseams with the tie end, the lining
    ''' seams and the final assembly. Two images follow, separated by a divider.
    ''' </summary>
    Friend Sub SewSarongSkirt(ByRef sBodyText As String)

        ' Sew Sarong Skirt
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle & " Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Sarong Tie
        InsertStepLabelHTML("Sarong Tie", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The tie is made first so its end is ready to be caught in the left sideseam in the next
        ' list.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the tie sections together.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the tie leaving the short end open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the right side out and press", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Sideseams and Tie End
        InsertStepLabelHTML("Stitch Sideseams and Tie End", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The tie end is pinned before the left sideseam is sewn, so the seam catches it and is
        ' stitched through all thicknesses.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the tie end to the sideseam of the left skirt front matching the circle marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the left skirt front to the skirt back LEFT sideseam matching marking symbols and stitch though all thicknesses.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the right skirt front to the skirt back RIGHT sideseam matching marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Skirt Lining
        InsertStepLabelHTML("Stitch Skirt Lining", sBodyText)
        ' The note precedes the lining list because the lining steps are optional, as the note
        ' states.
        InsertGSNoteHTML("The sarong skirt can be clean finished or overlocked instead of lined, as desired.", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The lining sideseams are sewn right then left, the reverse of the outer skirt. Neither
        ' order depends on the other.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the right skirt front to the skirt back RIGHT sideseam matching marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the left skirt front to the skirt back LEFT sideseam matching marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Finish Skirt
        InsertStepLabelHTML("Finish Skirt", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the skirt matching the raw edges and seams.", sBodyText)
        ' Leaving an opening at the bottom of the back lets the skirt be turned; it is closed two
        ' steps later.
        AppendNumberedListItemHTML("Stitch around the lining along the seam line leaving an opening at the bottom of the skirt back.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the skirt right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening.", sBodyText)
        AppendNumberedListItemHTML("Toptstitch around the skirt, if desired.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Both images come after every list, with a divider between them.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\SarongSkirt1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SKIRTS\SarongSkirt2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)


    End Sub
    ''' <summary>
    ''' The right seam is gathered before being sewn. The left seam's wording depends on
    ''' udtStyle.LWaist.
    ''' </summary>
    Friend Sub SewShirredSkirt(ByRef sBodyText As String)

        ' Sew Shirred Skirt
        giStepCounter += 1
        sStepTitle = "Sew Shirred Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The ease stitches go only along the RIGHT seamlines, so only that side is shirred.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the front and back RIGHT seamlines.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the RIGHT front sideseam to the RIGHT back sideseam.", sBodyText)
        ' The right sideseam is gathered until it is no longer than the left, which is what makes
        ' the skirt shirred on one side.
        AppendNumberedListItemHTML("Pull up on the basting stitches on both the front and back to gather the fabric until RIGHT sideseam is the same length or shorter than the LEFT sideseam (as desired).", sBodyText)
        AppendNumberedListItemHTML("Stitch to secure the seamline.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam flat.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the LEFT front sideseam to the LEFT back sideseam.", sBodyText)

        ' LWaist 1 adds the zipper opening, the zipper insertion and the hem step. Any other value
        ' sews the left seam straight to the waist.
        Select Case udtStyle.LWaist
            Case 1
                AppendNumberedListItemHTML("Stitch from the skirt hem to the zipper marking and back stitch.", sBodyText)
                AppendNumberedListItemHTML("Baste from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Press the seam open and apply desired seam finish on each side separately.", sBodyText)
                AppendNumberedListItemHTML("Insert the zipper.", sBodyText)
                AppendNumberedListItemHTML("Finish the skirt hem as desired.", sBodyText)

            Case Else
                ' In this branch the list ends with the left seam. No zipper or hem step is
                ' written here.
                AppendNumberedListItemHTML("Stitch from the skirt hem to the waistline back stitch.", sBodyText)
        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' One image covers both LWaist paths.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\ShirredSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Writes two notes, then a single list and two images, the second from the waistline folder.
    ''' </summary>
    Friend Sub SewSlashWaistSkirt(ByRef sBodyText As String)

        ' Sew Slash Waist Skirt
        giStepCounter += 1
        sStepTitle = "Sew Slash Waist Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The two notes are written one after the other before the list opens, so both sit above
        ' the numbered steps.
        InsertGSNoteHTML("The skirt will hang differently depending upon the waistline opening selected.", sBodyText)
        InsertGSNoteHTML("The waistline opening has been marked to fit over the hips.  Elastic is required in the waistband.", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Finish the raw outside edges as desired.", sBodyText)
        ' Only one of the two marked slash lines is cut. The first note says the skirt hangs
        ' differently depending on that choice.
        AppendNumberedListItemHTML("Choose one of the two marked slash lines and cut along the marked line to create the waistline opening.", sBodyText)
        AppendNumberedListItemHTML("Stitch the short ends of the waistband together to form a tube.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the waistband in half lengthwise and press.", sBodyText)
        ' The opening left in the waistband seam is the one used for the elastic in the next step.
        AppendNumberedListItemHTML("With RIGHT sides together, pin both edges of the waistband along the slash opening and stitch leaving an opening for inserting elastic.", sBodyText)
        AppendNumberedListItemHTML("Insert elastic through the opening, adjust to fit, and secure the two ends together.", sBodyText)
        AppendNumberedListItemHTML("Finish sewing the waistband to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam as desired.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SKIRTS\SlashWaistSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        InsertImageDivider()

        ' The second image comes from the WAISTLINES folder rather than SKIRTS, covering the knit
        ' elastic waistband.
        sImageName = udtImagePath.GuideSheets & "WAISTLINES\KnitElasticWaistband.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Seam order and any zipper steps depend on LClosure, udtSetting.ZipperType and gbGSWaistSeam.
    ''' The images test the same values, so pictures and text stay in step.
    ''' </summary>
    Friend Sub SewSlinkySkirt(ByRef sBodyText As String)

        ' Sew Slinky 
        giStepCounter += 1
        sStepTitle = "Sew Slinky Skirt"
        ' The side-closure abbreviation is read here. It is used only in the LClosure 7 branch, to
        ' prefix the side-seam image.
        sClosure = GetGSLowerSideClosureAbbr()

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' LClosure 7 puts the opening in the left sideseam and sews both centre seams closed.
        ' Every other code sews the sideseams and puts any opening in the centre back.
        Select Case udtStyle.LClosure
            Case Is = 7
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam.", sBodyText)
                AppendNumberedListItemHTML("Clip through both seam allowances to the stitching, as shown.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to the seam allowances and press.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the RIGHT skirt sideseam from hemline to waistline.", sBodyText)

                ' Not binds more loosely than =, so the test reads as ZipperType not 2 and no
                ' waist seam. And evaluates both operands. Either a type-2 zipper or a waist seam
                ' drops the zipper steps.
                If Not udtSetting.ZipperType = 2 And Not gbGSWaistSeam Then
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the LEFT sideseam from the hemline to the zipper marking and back stitch.", sBodyText)
                    AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking to the waistline.", sBodyText)
                    AppendNumberedListItemHTML("Clip through both seam allowances to the stitching, as shown.", sBodyText)
                    AppendNumberedListItemHTML("Press the seam open and finish the raw edges separately.", sBodyText)
                End If

            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Clip through both seam allowances to the stitching, as shown.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to the seam allowances and press.", sBodyText)

                ' Same condition as in the LClosure 7 branch, applied here to the centre back seam
                ' instead of the left sideseam.
                If Not udtSetting.ZipperType = 2 And Not gbGSWaistSeam Then
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and back stitch.", sBodyText)
                    AppendNumberedListItemHTML("Baste the center back seam from the zipper marking to the waistline.", sBodyText)
                    AppendNumberedListItemHTML("Clip through both seam allowances to the stitching, as shown.", sBodyText)
                    AppendNumberedListItemHTML("Press the seam open and finish the raw edges separately.", sBodyText)
                End If

        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' The images repeat the LClosure test of the text Select above, so each branch shows the
        ' seams it described.
        Select Case udtStyle.LClosure
            Case Is = 7
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\SlinkyCenterSeams.png"
                ' The side-seam file name is the side-closure prefix plus SlinkySideseams.png, so
                ' it follows GetGSLowerSideClosureAbbr.
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure & "SlinkySideseams.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, vbNullString)

            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\NCSlinkyCFSeam.png"
                ' This Or test is the exact negation of the And test used for the text. The
                ' no-zipper images appear exactly when the zipper steps were left out.
                If udtSetting.ZipperType = 2 Or gbGSWaistSeam Then
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\NCSlinkySideseams.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, vbNullString)

                ElseIf udtSetting.ZipperType = 3 Then
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\SEPSlinkyCBSeam.png"
                    sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\NCSlinkySideseams.png"
                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, vbNullString, vbNullString, vbNullString)

                Else
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\ZIPSlinkyCBSeam.png"
                    sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\NCSlinkySideseams.png"
                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, vbNullString, vbNullString, vbNullString)

                End If

        End Select

    End Sub
    ''' <summary>
    ''' The number of tiers follows udtStyle.NumTiers. Values 1, 2 and 3 give three, four and five
    ''' tiers in both lists and pick TieredSkirt1, 2 or 3.png.
    ''' </summary>
    Friend Sub SewTieredSkirt(ByRef sBodyText As String)

        giStepCounter += 1
        ' The title uses the text field udtStyleText.NumTiers, while every step and file name
        ' below uses the numeric udtStyle.NumTiers.
        sStepTitle = "Sew " & udtStyleText.NumTiers & " Skirt"

        sClosure = GetGSLowerClosureAbbr()

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Stitch Tier Seams
        InsertStepLabelHTML("Stitch Tier Seams", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' LClosure 7 joins only the right sideseam of the yoke and Tier 1 and adds a centre back
        ' seam. Other codes join both sideseams of each.
        Select Case udtStyle.LClosure
            Case 7
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front yoke to the skirt back yoke along the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the Tier 1 skirt front together along the center front seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the Tier 1 skirt front to the Tier 1 skirt back along the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the Tier 1 skirt backs together along the center back seam.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front yoke to the skirt back yoke along the sideseams.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the Tier 1 skirt front together along the center front seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the Tier 1 skirt front to the Tier 1 skirt back along the sideseams.", sBodyText)
        End Select

        ' These lines follow the Select, so they apply to both closure branches.
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the seams flat.", sBodyText)
        ' The ease stitches on the top seamline of each tier are what get pulled up when the tiers
        ' are attached in the next list.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the top seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Repeat for Tier 2 sections.", sBodyText)
        ' Exactly one of these three Ifs fires for NumTiers 1, 2 or 3. Any other value adds no
        ' later tier and no clean-finish line.
        If udtStyle.NumTiers = 1 Then
            AppendNumberedListItemHTML("Repeat for Tier 3 sections.", sBodyText)
            AppendNumberedListItemHTML("Clean finish the bottom edge of Tier 3.", sBodyText)

        End If

        If udtStyle.NumTiers = 2 Then
            AppendNumberedListItemHTML("Repeat for Tier 3 and Tier 4 sections.", sBodyText)
            AppendNumberedListItemHTML("Clean finish the bottom edge of Tier 4.", sBodyText)
        End If

        If udtStyle.NumTiers = 3 Then
            AppendNumberedListItemHTML("Repeat for Tier 3, Tier 4, and Tier 5 sections.", sBodyText)
            AppendNumberedListItemHTML("Clean finish the bottom edge of Tier 5.", sBodyText)
        End If

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Tiers to Skirt
        InsertStepLabelHTML("Stitch Tiers to Skirt", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Tiers 1 to 3 are always attached in this list. The Select below adds tier 4 for NumTiers
        ' 2, and tiers 4 and 5 for NumTiers 3.
        AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 1 to the bottom edge of the skirt front and back matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 2 to the bottom edge of Tier 1 and back matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 3 to the bottom edge of Tier 2 and back matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
        Select Case udtStyle.NumTiers
            Case 2
                AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 4 to the bottom edge of Tier 3 and back matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
            Case 3
                AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 4 to the bottom edge of Tier 3 and back matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 5 to the bottom edge of Tier 4 and back matching centers and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' The numeric NumTiers is joined into the file name, so 2 gives SKIRTS\TieredSkirt2.png.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\TieredSkirt" & udtStyle.NumTiers & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        ' Separates the tier overview image from the front and back pair placed next.
        InsertImageDivider()

        ' The front slot is fixed. Only the back slot varies with LClosure.
        sImageName1 = udtImagePath.GuideSheets & "SKIRTS\TieredSkirtFront.png"
        ' LClosure 7 and 0 place TieredSkirtFront in the back slot as well. Every other code uses
        ' TieredSkirtBack. All three branches pass the captions Front and Back.
        Select Case udtStyle.LClosure
            Case Is = 7
                sImageName2 = udtImagePath.GuideSheets & "SKIRTS\TieredSkirtFront.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Case Is = 0
                sImageName2 = udtImagePath.GuideSheets & "SKIRTS\TieredSkirtFront.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "SKIRTS\TieredSkirtBack.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        End Select

    End Sub
    ''' <summary>
    ''' Branches on udtStyleText.TrimType, and the Flounces case is split further on SkirtFlounce.
    ''' The list is opened and closed around the Select, so it stays balanced for any value.
    ''' </summary>
    Friend Sub SewTrims(ByRef sBodyText As String)

        ' Attach Trim
        giStepCounter += 1
        sStepTitle = "Attach Trim"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Four TrimType texts are handled: Flounces, Ruffles, Pleats and Petals. There is no Case
        ' Else, so any other value leaves the list empty.
        Select Case udtStyleText.TrimType
            Case "Flounces"
                ' Only Handkerchief and the four circular spellings set sImageName here. Any other
                ' SkirtFlounce value keeps the path from an earlier call.
                Select Case udtStyleText.SkirtFlounce
                    Case "Handkerchief"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch two flounce sections together along the short seams.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                        sImageName = udtImagePath.GuideSheets & "SKIRTS\FlounceHandkerchief.png"

                    Case "Circle", "Flounce", "Flounces", "Circular"
                        sImageName = udtImagePath.GuideSheets & "SKIRTS\FlounceCircular.png"
                End Select

                ' These lines follow the inner Select, so every Flounces trim shares them
                ' whichever SkirtFlounce matched.
                AppendNumberedListItemHTML("Finish the flounce hem as desired.  The flounce can be lined, if desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing toward the hem.", sBodyText)
                AppendNumberedListItemHTML("Stitch the around the skirt along the flounce seam line.", sBodyText)
                AppendNumberedListItemHTML("Press the flounce down toward the hem.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)

            ' The ruffle is folded lengthwise so the fold forms its hem, and it is gathered along
            ' its top by the two basting rows.
            Case "Ruffles"
                AppendNumberedListItemHTML("With RIGHT sides together, pin two flounce sections together at the sideseams and stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                AppendNumberedListItemHTML("To hem the flounce, with WRONG sides together, fold the flounce in half lengthwise matching the raw edges and press.", sBodyText)
                AppendNumberedListItemHTML("Baste two rows of ease stitches through both thicknesses along the front and back top seamline breaking the stitches at each sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing toward the hem and matching the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                AppendNumberedListItemHTML("Stitch the flounce around the skirt along the flounce seam line.", sBodyText)
                AppendNumberedListItemHTML("Press the flounce down toward the hem.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "SKIRTS\FlounceRuffle.png"

            ' The pleat steps match the Pleated case in SewFlouncedSkirt, except that the
            ' pleat-centre remark is in the seam-finish step.
            Case "Pleats"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce front to the flounce back at the sideseams and stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.  Each sideseam will be the center of one pleat.", sBodyText)
                AppendNumberedListItemHTML("Finish the flounce hem as desired.", sBodyText)
                AppendNumberedListItemHTML("Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.", sBodyText)
                AppendNumberedListItemHTML("Baste long raw edge to hold pleats in place.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing toward the hem and matching the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the around the skirt along the flounce seam line.", sBodyText)
                AppendNumberedListItemHTML("Press the flounce down toward the hem.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)

                sImageName = udtImagePath.GuideSheets & "SKIRTS\FlouncePleated.png"

            ' The petal steps match those in SewFlouncedSkirt, so the overlap at centre front is
            ' described the same way.
            Case "Petals"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the two flounce sections together and stitch around the curved edge leaving the long marked edge open.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowance and clip curves.", sBodyText)
                AppendNumberedListItemHTML("Turn the flounce right side out and press.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce around the skirt along the top flounce mark with the raw edge of the flounce seam pointing toward the hem and matching the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Match the rectangle marking symbols to the sideseams and the diamond marking symbols to center front.  The petal flounce will overlap at center front.", sBodyText)
                AppendNumberedListItemHTML("Stitch the flounce around the skirt along the flounce seam line.", sBodyText)
                AppendNumberedListItemHTML("Press the flounce down toward the hem.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the remaining flounces.", sBodyText)

                sImageName = udtImagePath.GuideSheets & "SKIRTS\FlouncePetal.png"

        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Placed after the list. For a TrimType outside the four cases, the list is empty and the
        ' last stored path is placed.
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Either hands the whole step to SewYokedDrapedSkirt or writes one unlabelled list keyed on
    ''' udtStyleText.LYoke. The step counter rises once on either path, because the delegate adds to
    ''' it itself.
    ''' </summary>
    Friend Sub SewYokedSkirt(ByRef sBodyText As String)

        ' Only the exact text Draped delegates. Nothing below runs in that case, including the
        ' counter increment.
        If udtStyleText.LYoke = "Draped" Then
            SewYokedDrapedSkirt(sBodyText)

        Else
            sClosure = GetGSLowerClosureAbbr()

            ' This portion of the procedure creates the layout for any style except DrapedSkirt which
            ' has its own procedure.
            giStepCounter += 1
            ' The title is fixed for every non-draped yoke. The yoke type shows only in the list
            ' text and the image names.
            sStepTitle = "Sew Yokes to Skirt"

            InsertImageDivider()
            InsertStepTitleHTML(sStepTitle, sBodyText)

            ' Sew front and back yokes to the skirt
            Select Case udtStyleText.LYoke
                ' Gored joins the gore seams of front and back first and then attaches the yokes,
                ' so the yoke meets a complete skirt section.
                Case "Gored"
                    'Sew Gored Yokes To Gored Skirt
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt side front along the gore seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt back to the skirt side back along the gore seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt yokes to the skirt sections matching centers and sideseams.", sBodyText)
                    AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the seams.", sBodyText)

                    ' End List
                    EndNumberedListRowHTML(sBodyText)

                ' Gathered bastes ease rows and pulls them up to fit the yoke. The front and back
                ' are gathered separately because the basting is broken at each sideseam.
                Case "Gathered"
                    ' Start Numbered List
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                    AppendNumberedListItemHTML("Baste two rows of ease stitches along front and back the top seamline breaking the stitches at each sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt front yoke to the skirt front matching centers and sideseams.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt back yoke to the skirt back matching centers and sideseams.", sBodyText)
                    AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                    AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the seam.", sBodyText)

                    ' End List
                    EndNumberedListRowHTML(sBodyText)

                ' Pleated folds and bastes the pleats before the yoke is stitched on, so the
                ' basting holds them during the join.
                Case "Pleated"
                    ' Start Numbered List
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                    AppendNumberedListItemHTML("Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.", sBodyText)
                    AppendNumberedListItemHTML("Baste long raw edge to hold pleats in place.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt yoke to the skirt matching centers and sideseams.", sBodyText)
                    AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the seams.", sBodyText)

                    ' End List
                    EndNumberedListRowHTML(sBodyText)

                ' Any other yoke text, including an empty one, gets the plain four-step join with
                ' no shaping.
                Case Else
                    ' Start Numbered List
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front yoke to the skirt front matching centers and sideseams.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt back yoke to the skirt back matching centers and sideseams.", sBodyText)
                    AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the seams.", sBodyText)

                    ' End List
                    EndNumberedListRowHTML(sBodyText)

            End Select

            ' Gathered, Gored and Pleated show a make-yoke picture beside the yoked one. The names
            ' come from the LYoke text: Gored gives MakeYokeGored.png and YokedGored.png.
            Select Case udtStyleText.LYoke
                Case "Gathered", "Gored", "Pleated"
                    ' Add graphic
                    sImageName1 = udtImagePath.GuideSheets & "SKIRTS\MakeYoke" & udtStyleText.LYoke & ".png"
                    sImageName2 = udtImagePath.GuideSheets & "SKIRTS\Yoked" & udtStyleText.LYoke & ".png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, vbNullString)

                Case Else
                    ' Other yoke values show only the yoked image. Its name is Yoked plus the
                    ' LYoke text, so each such value names its own file.
                    sImageName = udtImagePath.GuideSheets & "SKIRTS\Yoked" & udtStyleText.LYoke & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            End Select

        End If

    End Sub
    ''' <summary>
    ''' Called from SewYokedSkirt when LYoke is Draped. It writes three lists and three images, and
    ''' the last two images are shared with SewDropDrapedSkirt.
    ''' </summary>
    Friend Sub SewYokedDrapedSkirt(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Yoked Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Sew Yoke
        InsertStepLabelHTML("Sew Yoke", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The front and back yokes are joined at both sideseams first, so they form a ring before
        ' the skirt is attached.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front yoke to the back yoke along the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Sew the Side Drape
        InsertStepLabelHTML("Sew the Side Drape", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The side-drape steps repeat the wording in SewDropDrapedSkirt. Keep the two aligned if
        ' either changes.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt front to the LEFT skirt back at the sideseam matching the rectangle markings and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, match the front and back side drape sections at the circle markings and stitch from the circle marking to the hem (shown in green).", sBodyText)
        AppendNumberedListItemHTML("Stitch the front and back side drape along the top seamline for the side drape between the rectangle and circle marking symbols (shown in red).", sBodyText)
        AppendNumberedListItemHTML("Clip through both seam allowances to the stitching at the rectangle marking.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish to the seam allowances.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Sew Skirt to Yoke
        InsertStepLabelHTML("Sew Skirt to Yoke", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Open out the front and back sections just stitched.", sBodyText)
        ' Unlike the drop-waist version, the pieces here meet the yoke instead of a bodice. The
        ' colour-keyed stitching steps that follow split the seam at the rectangle marking.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front skirt to the front bodice, the left skirt back to the left yoke back, and the right skirt back to the right yoke back matching the marking symbols and center front markings.  Be careful not to catch the side drape when pinning.", sBodyText)
        AppendNumberedListItemHTML("Stitch the front and left back to the yoke (shown in red) from the center back to the rectangle marking where the side drape is attached.", sBodyText)
        AppendNumberedListItemHTML("Stitch the right back to the back yoke (shown in green) between the rectangle marking and the center back.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finish and press seam.", sBodyText)
        AppendNumberedListItemHTML("Turn the skirt right side out and pull the side drape out.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' The YokedDraped image comes first. The two DrapedSkirt images shared with the drop-waist
        ' step follow, each after a divider.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\YokedDraped.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SKIRTS\DrapedSkirt1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SKIRTS\DrapedSkirt2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub
    ''' <summary>
    ''' Shared by skirts, dresses, blouses, bodysuits and pants. The title comes from giGarmentType,
    ''' the facing steps from the text shape, and the images from the numeric shape plus ULength.
    ''' </summary>
    Friend Sub SkirtWrapFront(ByRef sBodyText As String)

        ' Sew Wrap Skirt or Wrap Front
        Select Case giGarmentType
            ' Garment type 3 gets the title Wrap Skirt, and 6 gets Skort Front. Types 8 and
            ' gtPMB06 share Wrap Front.
            Case 3   'Skirt
                sStepTitle = "Wrap Skirt"

            Case 8, gtPMB06  'Dress, Blouse, Bodysuit
                sStepTitle = "Wrap Front"

            Case 6   ' Pants
                sStepTitle = "Skort Front"

        End Select
        ' The counter is added to after the title is chosen. Neither step depends on the other.
        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only the exact text Straight uses the fold-back facing steps. Any other shape uses the
        ' separately applied, interfaced facing.
        Select Case udtStyleText.SkirtWrapShape
            Case Is = "Straight"

                AppendNumberedListItemHTML("With RIGHT sides together, fold the facing back along the foldine and stitch the lower edge of the facing along the hemline.", sBodyText)
                AppendNumberedListItemHTML("Trim carefully just to the pressed raw edge, as shown.", sBodyText)
                AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
                ' Tucking the hem side inside the front facing closes the corner before both are
                ' stitched down.
                AppendNumberedListItemHTML("Fold up the hem along the hemline and tuck the side of the hem inside the center front facing.", sBodyText)
                AppendNumberedListItemHTML("Stitch the hem to secure.", sBodyText)
                AppendNumberedListItemHTML("Stitch the center front facing to secure.", sBodyText)

                ' The lap-and-baste lines appear only for garment type 3. The other garments stop
                ' after the hem step.
                Select Case giGarmentType
                    Case Is = 3
                        AppendNumberedListItemHTML("Lap the right front over the left front matching center fronts.", sBodyText)
                        AppendNumberedListItemHTML("Baste along the waistline seam.", sBodyText)
                End Select

            Case Else

                ' Trimming the interfacing seam allowances before fusing is suggested for iron-on
                ' interfacing, as the text says.
                AppendNumberedListItemHTML("Apply interfacing to the WRONG side of wrap front facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                AppendNumberedListItemHTML("Finish the outside raw edge of the facing as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing to the wrap front, as shown.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances, clip any curves, and cut corners diagonally.", sBodyText)
                AppendNumberedListItemHTML("Turn the facing to the inside pulling out corners and curves and press.", sBodyText)
                AppendNumberedListItemHTML("Understitch where possible and top stitch, if desired.", sBodyText)
                AppendNumberedListItemHTML("Press up remaining hem allowance and stitch to secure.", sBodyText)

                ' As in the Straight branch, only garment type 3 gets the final lap-and-baste
                ' lines.
                Select Case giGarmentType
                    Case Is = 3
                        AppendNumberedListItemHTML("Lap the right skirt front over the left skirt front matching center fronts.", sBodyText)
                        AppendNumberedListItemHTML("Baste along the waistline seam.", sBodyText)
                End Select

        End Select

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Keyed on the numeric udtStyle.SkirtWrapShape, not the text tested above. The value 100
        ' gives one image, WrapFront plus the shape text. Any other value gives two images ending
        ' 1.png and 2.png, with a divider between them.
        Select Case udtStyle.SkirtWrapShape
            Case Is = 100
                ' PLace graphic for a NON-Straight facing
                sImageName = udtImagePath.GuideSheets & "CLOSURES\WrapFront" & udtStyleText.SkirtWrapShape & ".png"
                If Not sImageName = vbNullString Then
                    PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

                End If

            Case Else
                ' PLace graphic for a NON-Straight facing
                sImageName = udtImagePath.GuideSheets & "CLOSURES\WrapFront" & udtStyleText.SkirtWrapShape & "1.png"
                If Not sImageName = vbNullString Then
                    PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

                End If

                ' The divider sits between the two numbered images, so they are placed apart.
                InsertImageDivider()

                ' PLace graphic for a NON-Straight facing
                sImageName = udtImagePath.GuideSheets & "CLOSURES\WrapFront" & udtStyleText.SkirtWrapShape & "2.png"
                If Not sImageName = vbNullString Then
                    PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

                End If

        End Select

        ' ULength 4 adds a third picture, WrapFront plus the shape text plus Drop.png, after its
        ' own divider, on top of the images chosen above.
        If udtStyle.ULength = 4 Then
            ' Not skorts - add an image for dropped waistline wrap front
            InsertImageDivider()

            ' PLace graphic for a dropped waistline front
            sImageName = udtImagePath.GuideSheets & "CLOSURES\WrapFront" & udtStyleText.SkirtWrapShape & "Drop.png"
            If Not sImageName = vbNullString Then
                PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

            End If

        End If

    End Sub
    ''' <summary>
    ''' The lining seams depend on LClosure, the gathering and joining steps are fixed, the last
    ''' waist step depends on giGarmentType, and the picture depends on LClosure.
    ''' </summary>
    Friend Sub SewBubbleSkirt(ByRef sBodyText As String)
        ' Sew Bubble Skirt

        giStepCounter += 1
        sStepTitle = "Sew Bubble Skirt"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Sew Lining Sideseams
        InsertStepLabelHTML("Sew Lining Sideseams", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin lining front and back at sideseams matching marking symbols and hiplines.", sBodyText)

        ' LClosure 7 leaves the left lining seam open above the zipper marking. The slip-stitch
        ' line near the end of the step refers to that opening.
        If udtStyle.LClosure = 7 Then
            AppendNumberedListItemHTML("Stitch the RIGHT sideseam from the hem to the waistline.", sBodyText)
            AppendNumberedListItemHTML("Stitch the LEFT sideseam from the hem to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the LEFT sideseam open.", sBodyText)
        Else
            AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press sideseams.", sBodyText)
        End If

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Sew Basting Stitches
        InsertStepLabelHTML("Sew Basting Stitches", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The ease rows along the skirt hemline let the larger skirt hem be gathered down to the
        ' lining hem in the next list.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the hemline of the skirt front and skirt back.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        ' The basting is broken at cross seams, so each section between seams can be gathered on
        ' its own.
        AppendNumberedListItemHTML("Break the basting stitches at any cross seams.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' Stitch Lining to Skirt
        InsertStepLabelHTML("Stitch Lining to Skirt", sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Joining the two hemlines right sides together and then turning is what forms the bubble
        ' shape.
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the hemline of the lining to the hemline of the skirt matching sideseams and center front and center back.", sBodyText)
        AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the hemline.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches and trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the skirt right side out and press.", sBodyText)

        ' Type 3 slip-stitches the lining along the waistline. Any other type bastes the skirt and
        ' lining waistlines together.
        If giGarmentType = 3 Then
            AppendNumberedListItemHTML("Slip stitch the lining along the bodice waistline.", sBodyText)
        Else
            AppendNumberedListItemHTML("Pin the skirt front and back waistline to match the lining front and back waistline and baste around the waistline.", sBodyText)

        End If
        AppendNumberedListItemHTML("Slip stitch the lining long the zipper opening.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' The picture follows the same LClosure test as the lining seams: ZIP for code 7, SIDE for
        ' every other code.
        Select Case udtStyle.LClosure
            Case 7
                sImageName = udtImagePath.GuideSheets & "SKIRTS\ZIPBubbleSkirt.png"
                PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

            Case Else
                sImageName = udtImagePath.GuideSheets & "SKIRTS\SIDEBubbleSkirt.png"
                PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        End Select

    End Sub
    ''' <summary>
    ''' The waist treatment step uses the numeric udtStyle.TrainWaist, while the image name uses the
    ''' text udtStyleText.TrainWaist.
    ''' </summary>
    Friend Sub SewDetachedTrain(ByRef sBodyText As String)

        ' Sew Detached Train
        giStepCounter += 1
        sStepTitle = "Sew Detached Train"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Start Numbered List
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the train lining to the train.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the train leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip seam allowances and turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)
        ' Both ribbon ends are finished before the ribbon is stitched, because they remain exposed
        ' where they fasten to the garment.
        AppendNumberedListItemHTML("Clean finish both short ends of the grosgrain ribbon", sBodyText)

        ' TrainWaist 3 gathers the train onto the ribbon, 2 pleats it first, and any other value
        ' stitches it on flat.
        If udtStyle.TrainWaist = 3 Then
            AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
            AppendNumberedListItemHTML("Stitch the grosgrain ribbon to the train along the waistline pulling up the basting stitches to gather and distribute the fullness evenly.", sBodyText)

        ElseIf udtStyle.TrainWaist = 2 Then
            AppendNumberedListItemHTML("Fold each pleat matching the marking symbols and press.  Baste along the waistline to hold them in place.", sBodyText)
            AppendNumberedListItemHTML("Stitch the grosgrain ribbon to the train along the waistline.", sBodyText)

        Else
            AppendNumberedListItemHTML("Stitch the grosgrain ribbon to the train along the waistline.", sBodyText)
        End If

        ' This line follows the If, so every waist treatment ends with the fastening step.
        AppendNumberedListItemHTML("Attach buttons or snaps to the grosgrain ribbon and the garment waistline.", sBodyText)

        ' End List
        EndNumberedListRowHTML(sBodyText)

        ' The file name is built from the text field, not the numeric one tested above. The image
        ' matches the steps only if both fields describe the same treatment.
        sImageName = udtImagePath.GuideSheets & "HEMLINES\TrainDetached" & udtStyleText.TrainWaist & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

    End Sub

End Module
