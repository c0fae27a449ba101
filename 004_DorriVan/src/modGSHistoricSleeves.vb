''' <summary>
''' Builds the sleeve sections of a historic garment guide sheet. Each Friend routine advances the
''' global giStepCounter, writes a divider and a step title, opens a numbered or bulleted list row,
''' appends instruction items to the caller's sBodyText, closes the row and then places one or more
''' illustrations. The wording and pictures are picked from the global style codes in udtStyle and
''' the style names in udtStyleText, so one routine can produce different sheets for different
''' garments. HistoricSleeveGuideSheet is the main path for set-in and gathered sleeves: it may emit
''' an opening step, uses HistoricSewSleeveUnderarmSeam inside its open list, and ends with
''' HistoricGatheredSleevePics or HistoricSetInSleevePics. All routines share module-level fields
''' for the step title, image paths and a style key.
''' </summary>
Module modGSHistoricSleeves

    ''' <summary>
    ''' Title of the step being written. Every routine that emits a title assigns this first and
    ''' passes it to InsertStepTitleHTML straight away, so a value left by an earlier call is never
    ''' shown.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Path of a single picture. It is rebuilt from udtImagePath.GuideSheets plus a relative path
    ''' before each PlaceImageWithCaptionAboveHTML call, which lets one routine place several
    ''' pictures in turn through the same field.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Left and right paths for PlaceImagesTwoWithCaptionHTML. On every path in this module that
    ''' reaches a two-picture call, both fields are assigned during that same call.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Style name with its spaces removed, used as part of an image file name. Only
    ''' HistoricPinnedOnSleevesSeams and HistoricChemiseSleeveGuideSheet write it, each at its
    ''' start, so a value from an earlier call never reaches a file name.
    ''' </summary>
    Private sStyle As String
    ''' <summary>
    ''' Column span passed to every list row in this module. Because it is ReadOnly, all sleeve
    ''' sections are laid out with the same width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the main set-in or gathered sleeve section into sBodyText, which is ByRef so the
    ''' appended HTML stays with the caller. Output comes in this order: SleeveMarkings when
    ''' gbShirtSleeve is False, a separate opening step when SleeveCuff is 1, then the 'Sew Sleeves'
    ''' step with its list and pictures. The list text is chosen first by style name and then by the
    ''' SleeveStyle code, and the pictures are chosen by the SleeveStyle code alone.
    ''' </summary>
    Friend Sub HistoricSleeveGuideSheet(ByRef sBodyText As String)

        'create the sleeves and setsleeve seam sections of the GuideSheet

        If gbShirtSleeve = False Then
            ' Runs before this routine changes giStepCounter, so any markings output comes ahead
            ' of every step this routine numbers.
            SleeveMarkings(sBodyText)
        End If

        'Sew sleeve opening
        Select Case udtStyle.SleeveCuff
            ' The opening is written as its own titled step. It therefore takes a step number and
            ' appears before 'Sew Sleeves'. Any cuff code other than 1 adds nothing here.
            Case 1
                HistoricCleanFinishSleeveOpening(sBodyText)
        End Select

        'Sew sleeves

        giStepCounter = giStepCounter + 1
        ' The counter was advanced just before this. The title is fixed text, unlike the chemise
        ' routine, which builds its title from the sleeve style name.
        sStepTitle = "Sew Sleeves"

        ' As in every titled step in this module, the divider goes in before the title.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Only 'Surcote 3' gets an extra labelled list for the cap sleeve. That list is opened and
        ' closed before the main list, and a second label, 'Sew Sleeve', then introduces the main
        ' list. Other styles get the main list with no label.
        Select Case udtStyleText.UStyle
            Case "Surcote 3"
                InsertStepLabelHTML("Sew Cap Sleeve", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve facings to sleeve along the bottom edge.", sBodyText)
                AppendNumberedListItemHTML("Trim and clip the seam.", sBodyText)
                AppendNumberedListItemHTML("Open the facing out and, with RIGHT sides together, match, pin, stitch, and trim the the underarm seams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finish and press the underarm seam.", sBodyText)
                AppendNumberedListItemHTML("Turn the facing to the inside matching the facing sleeve cap with the fashion fabric sleeve cap.", sBodyText)
                AppendNumberedListItemHTML("Baste the sleeve to the armhole as indicated below prior to inserting the long sleeve.  DO NOT trim armhole seam until long sleeve has been inserted.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertStepLabelHTML("Sew Sleeve", sBodyText)
        End Select
        ' The main list is opened once here and closed once after every branch below. Each branch,
        ' and HistoricSewSleeveUnderarmSeam, only appends items, so all of them share one numbered
        ' sequence.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            ' This style is matched by name before the SleeveStyle code is checked. It gets the
            ' gathered wording, led by two items for the vertical seam, whatever SleeveStyle
            ' holds.
            Case "17th Early Gown 1"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)
                AppendNumberedListItemHTML("Baste two rows of ease stitches between the front and back armhole markings (filled rectangle and filled circle).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                ' The underarm items go in between the ease stitching and the insertion into the
                ' armhole, so their numbers follow the ease-stitch item.
                HistoricSewSleeveUnderarmSeam(sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
                AppendNumberedListItemHTML("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

            Case Else
                'do this if gathered sleeve
                Select Case udtStyle.SleeveStyle
                    ' Code 100 gets the gathered wording, pinning at the rectangle and circle
                    ' marks. The text matches the '17th Early Gown 1' branch without its first two
                    ' seam items.
                    Case 100
                        AppendNumberedListItemHTML("Baste two rows of ease stitches between the front and back armhole markings (filled rectangle and filled circle).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                        HistoricSewSleeveUnderarmSeam(sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                        AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

                    ' Every other code gets eased wording instead. The ease stitches go between
                    ' the small empty circles, and the sewer is told not to pin the rectangle and
                    ' circle marks.
                    Case Else
                        Select Case udtStyleText.UStyle
                            ' Only '19th Late Gown' adds an overarm seam pair in front of the ease
                            ' stitching. All other styles on this path start with the ease
                            ' stitches.
                            Case "19th Late Gown"
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back sleeves sections together along the overarm seam.", sBodyText)
                                AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
                        End Select

                        AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                        ' For example, 'Surcote 3' with SleeveStyle 2, SleeveSeam 0 and SleeveCuff
                        ' 0 lands here. This main list gets the ease item, the three standard
                        ' underarm items and the four insertion items, so eight items in all.
                        HistoricSewSleeveUnderarmSeam(sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pin the sleeve to the bodice at the ease markings.  Do not pin the front rectangle and back circle markings as they are part of the sleeve cap ease.   Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
                        AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

                End Select

        End Select

        ' Closes the single main list. Pictures are placed only after it is closed.
        EndNumberedListRowHTML(sBodyText)

        'show images
        Select Case udtStyle.SleeveStyle
            Case 100
                HistoricGatheredSleevePics()
            Case Else
                HistoricSetInSleevePics()
        End Select

    End Sub

    ''' <summary>
    ''' A fixed gathered-sleeve section. Unlike HistoricSleeveGuideSheet, it does not call
    ''' SleeveMarkings, writes its own underarm items instead of calling
    ''' HistoricSewSleeveUnderarmSeam, and reads no style name. Only the optional opening step
    ''' depends on SleeveCuff being 1.
    ''' </summary>
    Friend Sub HistoricSewGatheredMantuaSleeve(ByRef sBodyText As String)

        'create the sleeves and setsleeve seam sections of the GuideSheet

        'Sew sleeve opening
        Select Case udtStyle.SleeveCuff
            Case 1
                HistoricCleanFinishSleeveOpening(sBodyText)
        End Select

        'Sew sleeves

        giStepCounter = giStepCounter + 1
        ' Same title as the main guide sheet routine, so both kinds of sleeve appear to the reader
        ' as 'Sew Sleeves'.
        sStepTitle = "Sew Sleeves"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One list of seven items. Gathering is set up at both the top and bottom edges before the
        ' underarm seam is sewn.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the top and bottom of the sleeve as shown.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the underarm seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.  Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
        AppendNumberedListItemHTML("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Two pictures follow the list: first the mantua sleeve, then, after a divider, the
        ' gathered-cap picture that HistoricGatheredSleevePics also uses.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\GatheredMantuaSleeve.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' One titled step for binding the armholes with a folded facing. Only the first of its eight
    ''' items varies: '16th Empire Gown' staystitches through fashion fabric and lining together,
    ''' and every other style gets a plain staystitch.
    ''' </summary>
    Friend Sub HistoricBoundArmholes(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Armhole Binding"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "16th Empire Gown"
                AppendNumberedListItemHTML("Match the raw edges of the fashion fabric and lining around the armhole and staystitch the armhole seam through the fashion fabric and lining.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Staystitch the armhole seam.", sBodyText)

        End Select
        ' From here the items are the same for all styles. The facing is closed into a ring,
        ' folded lengthwise, sewn on and turned in.
        AppendNumberedListItemHTML("With RIGHT sides together, fold the armhole facing in half matching the short ends and stitch the short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the armhole facing in half lengthwise matching the long raw edges and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the armhole facing to the armhole matching the facing seam to the garment sideseam.", sBodyText)
        AppendNumberedListItemHTML("Stitch the facing to the armhole.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Turn the armhole facing to the inside and stitch in place.  The facing can be slip stitched, blind stitched or top stitches, as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' A single picture, with no divider after the list.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\BoundArmholes.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Appends underarm-seam items to a numbered list that the caller has already opened. It writes
    ''' no title, divider, list row or picture and does not touch giStepCounter. SleeveSeam is
    ''' tested first, so seam codes 100 and 4 decide the wording whatever cuff is chosen, and only
    ''' other seam codes fall through to the SleeveCuff test.
    ''' </summary>
    Friend Sub HistoricSewSleeveUnderarmSeam(ByRef sBodyText As String)

        Select Case udtStyle.SleeveSeam
            ' Seam code 100 puts an elbow dart item in front of the three standard items, making
            ' four items.
            Case 100
                AppendNumberedListItemHTML("Fold and stitch the elbow dart and press down.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch the underarm seam along the seam line.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)
            ' Seam code 4 gives three items, with the stitching pivoted at the elbow point.
            Case 4
                AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch the underarm seam along the seam line pivoting at the elbow point.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)

            Case Else

                ' Cuff code 14 stitches through an opened hem facing and ends by pressing it back,
                ' giving four items. Cuff code 3 stitches through the cuff and turns its facing
                ' in, also four items. Any other cuff gets the three standard items. For example,
                ' SleeveSeam 0 with SleeveCuff 3 gives four items, while SleeveSeam 4 with
                ' SleeveCuff 3 gives only the three pivot items.
                Select Case udtStyle.SleeveCuff
                    Case 14
                        AppendNumberedListItemHTML("Open out the sleeve hem facing and with RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines and the facing seam lines.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the underarm seam along the seam line down through the facing.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)
                        AppendNumberedListItemHTML("Press the hem facing back in place.  The facing can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
                    Case 3
                        AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the underarm seam along the seam line down through the cuff.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)
                        AppendNumberedListItemHTML("Turn the cuff facing to the inside and stitch the folded edge to the seam line.", sBodyText)

                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the underarm seam along the seam line.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Cuff code 13 is handed entirely to BoundSleeveHem, and this routine then writes nothing
    ''' itself, not even a step number. Every other code gets a 'Sleeve Cuff' step: a Handbook note,
    ''' one numbered list and then SleeveCuffPics.
    ''' </summary>
    Friend Sub HistoricSewSleeveCuffs(ByRef sBodyText As String)

        Select Case udtStyle.SleeveCuff
            Case 13
                BoundSleeveHem(sBodyText)

            Case Else
                ' The counter is advanced only on the non-bound path, so whether a cuff step is
                ' numbered here depends on the cuff code.
                giStepCounter = giStepCounter + 1
                sStepTitle = "Sleeve Cuff"

                InsertImageDivider()
                InsertStepTitleHTML(sStepTitle, sBodyText)

                ' The note sits between the title and the list, outside the numbered items.
                InsertGSNoteHTML("If using fur, review the section in the Handbook on cutting and sewing fur.  Prepare the cuffs as directed in the Handbook.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' The hem shape text must be exactly 'Gathered'. When it is, three lead items
                ' about gathering or pleating come before the cuff-specific items.
                Select Case udtStyleText.SleeveHemShape
                    Case "Gathered"
                        AppendNumberedListItemHTML("<strong>NOTE:</strong>  The sleeve hem can be gathered or pleated to the cuff, as desired.", sBodyText)
                        AppendNumberedListItemHTML("To gather the sleeve hem to the cuff, stitch two of basting stitches along the sleeve hem seamline.", sBodyText)
                        AppendNumberedListItemHTML("Omit the basting stitches if you plan to pleat the sleeve hem.", sBodyText)
                End Select

                ' Cuff codes 3, 1, 100, 16 and 15 each have their own wording. Any other code
                ' leaves only the gathered lead items, or an empty row when the hem is not
                ' gathered, because the row is still opened and closed.
                Select Case udtStyle.SleeveCuff
                    Case 3
                        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the cuff facing as shown. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.  OMIT this step if using fur.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the cuff to the cuff facing along one long seamline.", sBodyText)
                        AppendNumberedListItemHTML("Trim and press the seam allowances open.", sBodyText)
                        AppendNumberedListItemHTML("Clean finish one long side.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve along the sleeve hemline seam.", sBodyText)
                        Select Case udtStyleText.SleeveHemShape
                            Case "Gathered"
                                AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                        End Select
                        AppendNumberedListItemHTML("Stitch the cuff in place.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press both seam allowances toward cuff.", sBodyText)

                    ' Worked count for cuff code 1: seven items, plus one basting item when the
                    ' hem is gathered, then three finishing items. That makes ten items for a
                    ' plain hem and fourteen with the three gathered lead items.
                    Case 1
                        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the cuff facing as shown. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.  OMIT this step if using fur.", sBodyText)
                        AppendNumberedListItemHTML("Press under seam allowance on one sleeve edge of the cuff facing and trim to 1/4 inch.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch facing to cuff, leaving the sleeve edge open.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam allowances, clip any curves or corners, and mitre the points.", sBodyText)
                        AppendNumberedListItemHTML("Turn the cuff right side out and press.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve making certain to keep the fold of the cuff facing separated.", sBodyText)
                        AppendNumberedListItemHTML("The button overlap marking should be matched to the back edge of the sleeve opening (edge closest to back underarm seam).", sBodyText)
                        ' Cuffs 3, 1, 100 and 16 repeat this check so that, for a gathered hem,
                        ' the basting is pulled up just before the cuff is stitched on.
                        Select Case udtStyleText.SleeveHemShape
                            Case "Gathered"
                                AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                        End Select
                        AppendNumberedListItemHTML("Stitch the cuff in place.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam allowances and press both toward cuff.", sBodyText)
                        AppendNumberedListItemHTML("Slip stitch pressed edge of cuff facing over seam and press.", sBodyText)

                    ' Code 100 pins the cuff's RIGHT side to the sleeve's WRONG side and finally
                    ' folds the cuff out along the seam, so the joining seam ends up under the
                    ' turned-back cuff.
                    Case 100
                        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the cuff facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, fold the cuff in half matching the short ends and stitch.  Repeat for the cuff facing opening out the folded edge.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, match cuff facing to cuff and stitch along the longer outside edge.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam allowances and clip the curves.", sBodyText)
                        AppendNumberedListItemHTML("Turn the cuff right side out and press.", sBodyText)
                        AppendNumberedListItemHTML("With cuff RIGHT side to sleeve WRONG side, pin the sleeve to cuff.", sBodyText)
                        Select Case udtStyleText.SleeveHemShape
                            Case "Gathered"
                                AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                        End Select
                        AppendNumberedListItemHTML("Stitch the cuff in place.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam allowances and finish as desired.", sBodyText)
                        AppendNumberedListItemHTML("Fold the cuff to the outside of the sleeve along the seam line.  Press and tack in place.", sBodyText)

                    Case 16
                        AppendNumberedListItemHTML("Clean finish or hem the outside edge as desired.  This cuff can be lined, if desired.  Instructions for lining are not shown.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve to cuff.", sBodyText)
                        Select Case udtStyleText.SleeveHemShape
                            Case "Gathered"
                                AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                        End Select
                        AppendNumberedListItemHTML("Pin the cuff to the sleeve and stitch in place.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam allowances and press both toward cuff.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)

                    ' Code 15 gathers the cuff itself with its own ease stitches. It has no 'pull
                    ' up machine basting on sleeve' item, though the three lead items still appear
                    ' when the hem is gathered.
                    Case 15
                        AppendNumberedListItemHTML("With RIGHT sides together, fold the cuff in half matching the short ends and stitch.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
                        AppendNumberedListItemHTML("Open out the cuff and, with WRONG sides together, fold the cuff in half lengthwise matching the long edges and press.", sBodyText)
                        AppendNumberedListItemHTML("Baste two rows of ease stitches along the seam line.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve matching the sleeve underarm seam to the ruffle seam.", sBodyText)
                        AppendNumberedListItemHTML("Pull the basting stitches to gather the cuff, pin in place and stitch.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press the seam allowances toward the sleeve.", sBodyText)
                End Select
                ' The row is closed before the cuff pictures are placed.
                EndNumberedListRowHTML(sBodyText)

                'Display Pics
                SleeveCuffPics()

        End Select

    End Sub

    ''' <summary>
    ''' Places illustrations only. It takes no body text and writes no title or list. A 'Surcote 3'
    ''' gets a full cap sleeve picture and a divider first. The rest is chosen by the SleeveStyle
    ''' code, falling back to the style name, seam code, cuff code and sleeve style name in that
    ''' order.
    ''' </summary>
    Friend Sub HistoricSetInSleevePics()

        Select Case udtStyleText.UStyle
            Case "Surcote 3"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\FullCapSleeves.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
                InsertImageDivider()
            Case Else
        End Select

        ' Most branches end with the shared SleeveCapSetIn picture on its own. Code 3, and code 5
        ' with cuff 14, show it instead as the right half of a two-picture pair.
        Select Case udtStyle.SleeveStyle
            Case 5
                ' With code 5, cuff 14 leads with a kirtle hem-facing picture and a divider before
                ' the pair. Other cuffs show the mock two-piece sleeve and then the cap picture
                ' singly.
                Select Case udtStyle.SleeveCuff
                    Case 14
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacingKirtle.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEaseMockTwoPc.png"
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

                    Case Else
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\MockTwoPcSleeves.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                End Select
            Case 3
                sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEaseMockTwoPc.png"
                sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
            Case 100
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\ShapedSleeves.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
            ' All remaining codes pair the general SleeveEase picture on the left with a
            ' right-hand picture chosen below. Every branch that gets to the pair call has set
            ' sImageName2 on the way.
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
                Select Case udtStyle.SleeveStyle
                    Case 4
                        sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\15thHouppelandeSleeves.png"
                    ' Code 9 places its two pictures singly and leaves early with Exit Sub,
                    ' skipping the pair call and the trailing cap picture below. The left path set
                    ' just above is not used on this path.
                    Case 9
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                        Exit Sub
                    Case 6
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTaperedNoCuff.png"
                    Case 100
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\RuffleSleeves.png"
                    Case Else

                        ' Three style names have their own right-hand picture. For example,
                        ' 'Surcote 3' with SleeveStyle 2 shows FullCapSleeves above, then
                        ' SleeveEase paired with CapSleeves, and then SleeveCapSetIn.
                        Select Case udtStyleText.UStyle
                            Case "17th Early Gown 1"
                                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\17thEarlyGownSleeve.png"
                            Case "15th Late Gown"
                                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\15thLateGownSleeves.png"
                            Case "Surcote 3"
                                sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CapSleeves.png"

                            Case Else

                                If udtStyle.SleeveSeam = 4 Then 'flared
                                    sImageName2 = udtImagePath.GuideSheets & "SLEEVES\FlaredSleeveSeam.png"
                                Else

                                    ' When the seam is not code 4, cuff code 14 gets the
                                    ' hem-facing picture. Otherwise the sleeve style name 'Period
                                    ' Sleeve' gets kirtle sleeves, and anything else falls back to
                                    ' the tapered seam picture.
                                    Select Case udtStyle.SleeveCuff
                                        Case 14
                                            sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacing.png"

                                        Case Else
                                            Select Case udtStyleText.SleeveStyle
                                                Case "Period Sleeve"
                                                    sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\KirtleSleeves.png"
                                                Case Else
                                                    sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTapered.png"
                                            End Select
                                    End Select
                                End If
                        End Select

                End Select
                ' The pair comes first, then a divider and the set-in cap picture, matching the
                ' order used by the code 100 and code 5 branches.
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")

        End Select

    End Sub

    ''' <summary>
    ''' Illustrations for gathered sleeves. Every branch ends with the SleeveCapGathered picture
    ''' after a divider. Two named styles get one style picture first. Every other style gets
    ''' SleeveEase paired with a right-hand picture chosen by cuff code: 14 gives the hem facing, 3
    ''' gives the cuffed seam, and anything else gives the tapered seam.
    ''' </summary>
    Friend Sub HistoricGatheredSleevePics()

        Select Case udtStyleText.UStyle
            Case "17th Early Gown 1"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\17thEarlyGown1Sleeve.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
            Case "19th Mid Gown 1"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\HistoricPuffSleeve.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
                ' Only the cuff code is consulted here. Seam codes 100 and 4, which change the
                ' underarm text, do not change this picture.
                Select Case udtStyle.SleeveCuff
                    Case 14
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacing.png"
                    Case 3
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\CUFFS\HistoricCuffedSleeveSeam.png"
                    Case Else
                        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTapered.png"
                End Select

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")

        End Select

    End Sub

    ''' <summary>
    ''' Its own titled step, with three numbered items and one picture. HistoricSleeveGuideSheet,
    ''' HistoricSewGatheredMantuaSleeve and HistoricChemiseSleeveGuideSheet call it when SleeveCuff
    ''' is 1, each before writing its own sleeve step.
    ''' </summary>
    Friend Sub HistoricCleanFinishSleeveOpening(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sleeve Opening"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The reinforcing stitches come first because the next item clips up to that stitching and
        ' must stop at it.
        AppendNumberedListItemHTML("To reinforce the sleeve seam line, stitch along the sleeve hemline between the rectangle markings with small stitches.", sBodyText)
        AppendNumberedListItemHTML("Clip the sleeve hem allowances to, but not through, the stitching at the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Roll the seam allowance under twice between the clippings to enclose the raw edge and stitch in place along the fold.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' A single picture from the cuffs folder closes the step, with no divider after the list.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\Cuffs\PlacketCleanFinish.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' One titled step split into two labelled lists, first the cut-out facings and then the lining
    ''' and joining, followed by two pictures with a divider between them. No style fields are read.
    ''' </summary>
    Friend Sub HistoricSewCutOutSleeve1(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sleeve"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The label comes before the first list row. Labels and rows alternate in this routine, so
        ' each label heads its own list.
        InsertStepLabelHTML("Sew the Cut Out Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Interfacing is listed first so that it is on both the sleeves and the bodice before the
        ' eyelets are set in the last items of the second list.
        AppendNumberedListItemHTML("Cut small rectangles of iron on interfacing slightly larger than eyelets and iron on over each eyelet marking on both the sleeves and linings and the front and back bodice sections as shown.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the cut out facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, position the cut out facing over each cut out on the lower sleeve and lower sleeve lining.", sBodyText)
        AppendNumberedListItemHTML("Stitch the facing to the sleeve and sleeve lining around the cut outs as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the inside of the cut out to " & SetUnitTextPositions("1/4", "0.6") & " and clip around the curves to the stitching as shown", sBodyText)
        AppendNumberedListItemHTML("Turn the facings to the inside and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        ' The second label is written only after the first row is closed, so the two lists do not
        ' run together.
        InsertStepLabelHTML("Lining the Upper and Lower Sleeves", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together fold each upper and lower sleeve section and each upper and lower lining section in half matching the underarm seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch each underarm seam from the bottom to the top of the seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and press open.", sBodyText)
        AppendNumberedListItemHTML("Turn the upper and lower sleeve sections RIGHT side out.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, insert each upper and lower sleeve section inside the upper and lower sleeve lining sections matching the top and bottom seamlines.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the top and bottom seam lines leaving an opening in the bottom for turning the sections right side out.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn each section right side out through the opening.", sBodyText)
        AppendNumberedListItemHTML("Turn the upper and lower sleeve sections right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the openings closed.", sBodyText)
        AppendNumberedListItemHTML("Position the lining cut out over the lower sleeve cut out and pin around the cut out.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the sleeve cut out around the opening.", sBodyText)
        ' Eyelets go on after the sleeve and lining are stitched together around the cut-out, so
        ' they pass through both layers.
        AppendNumberedListItemHTML("Attach eyelets though the sleeve and lining fabric at each eyelet marking.", sBodyText)
        AppendNumberedListItemHTML("Attach eyelets on the bodice armholes where marked.", sBodyText)
        AppendNumberedListItemHTML("Tie the upper and lower sleeves together and tie the sleeves onto the bodice through the eyelets.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\CutOutSleeve11.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\CutOutSleeve12.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Two labelled lists under one 'Sew Sleeve' step, with the false undersleeve before the full
    ''' sleeve, then one picture. No style fields are read.
    ''' </summary>
    Friend Sub HistoricSewTwoPcHouppelandeSleeve(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Sleeve"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The false undersleeve list has to come first: the second list pins its finished top
        ' seamline inside the lower sleeve and later threads ties through its eyelets.
        InsertStepLabelHTML("Make False Undersleeve", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Cut small rectangles of iron on interfacing slightly larger than eyelets and iron on over each eyelet marking on both the sleeves and linings and the front and back bodice sections as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing to the false undersleeve leaving the top seam line open as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the sleeve right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Attach eyelets or gromments or make worked buttonholes at the circle markings.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Complete the Sleeve", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The two lower sleeve sections are joined and turned before the undersleeve goes in, so
        ' the undersleeve sits against the lower sleeve's WRONG side.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the two lower sleeve sections together and stitch around the hemline as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the lower sleeves right side out and press.", sBodyText)
        AppendNumberedListItemHTML("With the RIGHT side of the false undersleeve against the WRONG side of the lower sleeve, pin the top seamline of the false undersleeve to the top seamline of the lower sleeve.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the upper sleeve to the lower sleeve along the seamline as shown and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam allowances down toward the lower sleeve.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the sleeve in half matching the underarm seams and stitch being careful not to catch the false undersleeve.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.  A flat felled seam finish would work best for this sleeve.  See the Handbook for instructions.", sBodyText)
        AppendNumberedListItemHTML("Insert ties in the eyelets of the false undersleeve to complete the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\TwoPcHouppelandeSleeve.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")


    End Sub

    ''' <summary>
    ''' One titled step for a hanging sleeve that is gathered onto the bodice back armhole only,
    ''' then one picture. No style fields are read.
    ''' </summary>
    Friend Sub HistoricSewHangingSleeve(ByRef sBodyText As String)

        'create the instruction for sewing a hanging sleeve

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Hanging Sleeve"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the hanging sleeve lining to the hanging sleeve around the three sides as shown leaving the top of the sleeve open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the sleeve right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the top seamline of the hanging sleeve.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        ' The sleeve is placed by the filled circle at the shoulder seam and the filled rectangle
        ' at the side seam. The front armhole stays free for the sleeve that goes in later.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the hanging sleeve into the bodice BACK armhole matching the filled circle marking with the bodice shoulder seam and matching the filled rectangle marking with the bodice sideseam.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches to gather the hanging sleeve matching the raw edges of the top of the sleeve with the bodice BACK armhole.  The hanging sleeve does not sew to the bodice front armhole.", sBodyText)
        AppendNumberedListItemHTML("Stitch the hanging sleeve to the bodice back armhole along the seamline.", sBodyText)
        ' Trimming is held back, as in the Surcote 3 cap sleeve list, because another sleeve is
        ' sewn through the same armhole seam afterwards.
        AppendNumberedListItemHTML("DO NOT trim the seam allowances until after the sleeve has been inserted.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\HangingSleeve.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Epaulettes and then sleeves, as two labelled lists under one step, followed by three
    ''' pictures. This is the only routine here that gives its pictures non-empty captions, and the
    ''' captions follow the order of the lists.
    ''' </summary>
    Friend Sub HistoricSewSurcote4Sleeves(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Sleeve Epaulettes"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Make Epaulettes", sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The epaulettes are finished and attached around the armhole before the sleeve list
        ' starts, so the sleeve is later stitched over them.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the epaulette facing to the epaulettes around markings as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seams and slash just to the seamline.", sBodyText)
        AppendNumberedListItemHTML("Turn right side out and press.", sBodyText)
        ' The longest piece goes at the shoulder seam and shorter ones are worked outward on each
        ' side.
        AppendNumberedListItemHTML("Starting at the shoulder seam stitch the longest section to the sleeve armhole.", sBodyText)
        AppendNumberedListItemHTML("Stitch each remaining section along the armhole on each side of the shoulder section with progressively shorter pieces or as desired for the design.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make and Attach Sleeves", sBodyText)

        ' The sleeve list repeats the seam steps for the lining and then joins lining and sleeve
        ' before the armhole is sewn.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front sleeve to the back sleeve along the underarm seam as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press open.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining to the sleeve along the front seam and hem, as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the sleeves right side out and press matching the upper raw edges.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve to the armhole matching the underarm seams and top of the sleeve with the shoulder seam and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press all toward the sleeve.", sBodyText)
        AppendNumberedListItemHTML("Attach hooks or buttons and loops along the sleeve front seams as desired for the style.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote4Sleeve1.png"

        ' Each caption names the list it illustrates, and dividers separate the three pictures.
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Epaulettes")

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote4Sleeve2.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "Make Sleeves")

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote4Sleeve3.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "Attach Sleeves")

    End Sub

    ''' <summary>
    ''' A short bulleted step instead of a numbered one. CreateBulletListRowHTML takes only the
    ''' column span, and each bullet's arrow colour comes from GetArrowColor. No style fields are
    ''' read.
    ''' </summary>
    Friend Sub HistoricSewnOnSleevesSeams(ByRef sBodyText As String)

        'create the sewn on sleeve seams portion of the guide sheet

        giStepCounter = giStepCounter + 1
        ' The counter was advanced just before this, as in the numbered steps.
        sStepTitle = "Sew Sleeve Seams"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "With RIGHT sides together, stitch the sleeves to the front and back along the armhole seams.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Finish the seam allowances as desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' One picture of straight sleeve seams, the same for every style.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\StraightSleeveSeams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Pinned-on sleeves, as one numbered list followed by pictures. The first picture's file name
    ''' is built from the style name and the sleeve style name. The sleeve style name 'Sleeve 4'
    ''' adds facing instructions and a third picture.
    ''' </summary>
    Friend Sub HistoricPinnedOnSleevesSeams(ByRef sBodyText As String)

        'create the pinned on sleeves portion of the guide sheet

        sStyle = Replace(udtStyleText.UStyle, " ", "")
        ' Both names lose their spaces so they can be joined into a file name at the end of the
        ' routine. The style name goes into the module field, and the sleeve name stays local.
        Dim sSleeveStyle As String = Replace(udtStyleText.SleeveStyle, " ", "")

        giStepCounter = giStepCounter + 1
        sStepTitle = "Pinned On Sleeves"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front sleeve to the back sleeve along the overarm and underarm seams, as shown.", sBodyText)

        ' Only the exact text 'Sleeve 4' matches. It inserts seven facing items between the seam
        ' item and the seam finish item.
        If udtStyleText.SleeveStyle = "Sleeve 4" Then
            AppendNumberedListItemHTML("To create the optional arm opening, open out the shoulder seams before sewing the underarm seams.", sBodyText)
            ' Each side of the facing rectangle is passed to SetUnitTextPositions in two unit
            ' forms, the same way the ease-stitch distances elsewhere are passed.
            AppendNumberedListItemHTML("To create a facing, cut two rectangles of fabric " & SetUnitTextPositions("6", "15") & " x " & SetUnitTextPositions("3", "8") & ".", sBodyText)
            AppendNumberedListItemHTML("Clean finish or serge the raw edges on all four sides of the facings.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the rectangle facing over the markings on the shoulder seam.", sBodyText)
            AppendNumberedListItemHTML("Stitch around the marked rectangle.", sBodyText)
            AppendNumberedListItemHTML("Slash along the center line and diagonally into each corner.", sBodyText)
            AppendNumberedListItemHTML("Turn the facing to the inside, press and top stitch to secure.", sBodyText)
        End If

        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the front and back garment and sleeve armholes.", sBodyText)
        AppendNumberedListItemHTML("Sleeves can be pinned to the garment or eyelets can be attached and sleeves can be laced on.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' For example, UStyle 'Surcote 3' with SleeveStyle 'Sleeve 4' gives
        ' 'HISTORIC\SLEEVES\MakeSurcote3Sleeve4.png' under the guide sheet root.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Make" & sStyle & sSleeveStyle & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()

        ' The generic pinned-on picture follows for every style. The 'Sleeve 4' facing picture,
        ' when it appears, comes after it.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\SleevesPinnedOn.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        If udtStyleText.SleeveStyle = "Sleeve 4" Then
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Sleeve4Facing.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "")

        End If

    End Sub
    ''' <summary>
    ''' A fixed nine-item list and one picture for this sleeve. No style fields are read, and the
    ''' picture name is fixed text.
    ''' </summary>
    Friend Sub HistoricSewSleeve5(ByRef sBodyText As String)

        'create the Sleeve 5 portion of the guide sheet

        sStepTitle = "Sew Sleeve"
        ' The title is set before the counter is advanced. Neither value is read in between, so
        ' the order has no effect here.
        giStepCounter = giStepCounter + 1

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin two sleeves sections together and stitch along the overarm seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press the seams.", sBodyText)
        ' Basting goes along the four marked lines and the cap. The twill tape items then fix the
        ' four lines, and the cap basting is used later when the sleeve goes into the armhole.
        AppendNumberedListItemHTML("Open out the sleeve and stitch two rows of basting along each of the 4 marking lines and along the sleeve cap, as shown", sBodyText)
        AppendNumberedListItemHTML("Pin one piece of twill tape along each of the four marked basting lines and pull up the basting to gather.", sBodyText)
        AppendNumberedListItemHTML("Distribute the fullness evenly along the twill tape and pin.", sBodyText)
        AppendNumberedListItemHTML("Stitch close to each edge of the twill tape to secure.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve cap to the front and back armhole matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting to gather and distribute the fullness evenly.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch the sleeve to the garment between the front and back armhole markings.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Make11thGownSleeve5.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' A slashed facing on the garment front, as eight fixed items and one picture. No style fields
    ''' are read.
    ''' </summary>
    Friend Sub HistoricSewSurcoteSleeveFacing(ByRef sBodyText As String)

        sStepTitle = "Sew Sleeve Facing"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of both facing sections.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the two long sides and one short side.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the facings to the garment front matching the marked center of the facing with the line marked on the garment front.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the markings with reinforcement stitches.", sBodyText)
        ' The slash stops short of the point, which the reinforcement stitching from the item
        ' before it protects.
        AppendNumberedListItemHTML("Slash through all layers along the center line to but not through the point.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside of the garment and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch around the opening or otherwise tack the facing in place.", sBodyText)
        AppendNumberedListItemHTML("Attach buttons and buttonholes, eyelets for lacing or other desired closures.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\Surcote2SleeveFacing.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")


    End Sub

    ''' <summary>
    ''' One step covering both the sleeve hem and the garment hem, as three numbered items. It uses
    ''' the same HemCleanFinish picture as HistoricCleanFinishSleeveHem.
    ''' </summary>
    Friend Sub HistoricCleanFinishSleeveAndHem(ByRef sBodyText As String)

        sStepTitle = "Hem Sleeves and Garment"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Clean finish the sleeve hem and garment hem or apply bias binding or decorative serging.", sBodyText)
        ' Half of the hem allowance is folded first and the rest in the next item. The raw edge is
        ' therefore enclosed by the second fold.
        AppendNumberedListItemHTML("To clean finish, fold up 1/2 the hem allowance and press.", sBodyText)
        AppendNumberedListItemHTML("Fold up again, press and stitch close to the folded edge.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemCleanFinish.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub


    ''' <summary>
    ''' A bulleted sleeve-hem step. It uses the same folding text and picture as the numbered hem
    ''' step above, with an extra bullet about bulk.
    ''' </summary>
    Friend Sub HistoricCleanFinishSleeveHem(ByRef sBodyText As String)

        sStepTitle = "Finish Sleeve Hem"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Fold up 1/2 the hem allowance and press.", sBodyText)
        ' This bullet passes the colour name 'green' directly instead of GetArrowColor, so its
        ' arrow can differ from the two above it.
        AppendBulletItemHTMLArrow("green", "Fold up again, press and stitch close to the folded edge.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemCleanFinish.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' An optional gusset step: four numbered items, then a pair of pictures. The right-hand file
    ''' name is assembled from the hem sweep code and from either the sleeve style code or the style
    ''' name.
    ''' </summary>
    Friend Sub HistoricSewSleeveGusset(ByRef sBodyText As String)

        'create the sew sleeve gusset portion of the guide sheet

        Dim sTempHemShape As String = ""
        ' Both name parts start empty, so any part no test below fills is simply left out of the
        ' file name.
        Dim sTempSleeveStyle As String = ""

        giStepCounter = giStepCounter + 1
        ' ' - OPTIONAL' is added to the title, so the reader can skip this step.
        sStepTitle = "Sew Gusset" & " - OPTIONAL"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The reinforcement is made longer than the gusset side, given in two unit forms. That way
        ' the clip in the next item always lands inside stitched fabric.
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the underam and sideseams " & SetUnitTextPositions("1", "2.5") & " longer than the side of the gusset.", sBodyText)
        AppendNumberedListItemHTML("Clip the underarm/sideseam intersection just to the reinforcement stitches.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin one side of the gusset to the underarm seam and one side of the gusset to the sideseam matching the point of the gusset to the underarm/sideseam intersection.", sBodyText)
        AppendNumberedListItemHTML("Stitch the gusset along the underarm and sideseam pivoting at the clip.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' HemlineSweep 2 gives 'Flared' and any other value gives 'Straight', so this part of the
        ' name is never empty.
        If udtStyle.HemlineSweep = 2 Then
            sTempHemShape = "Flared"
        Else
            sTempHemShape = "Straight"
        End If

        ' SleeveStyle code 8 or the style name 'Classic Chemise' is enough on its own to add the
        ' 'Sleeve' suffix. Both set the same value, so meeting both changes nothing.
        If udtStyle.SleeveStyle = 8 Then
            sTempSleeveStyle = "Sleeve"

        End If

        Select Case udtStyleText.UStyle
            Case "Classic Chemise"
                sTempSleeveStyle = "Sleeve"

            Case Else

        End Select

        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\GENERAL\MakeGusset.png"
        ' For example, HemlineSweep 2 with 'Classic Chemise' gives
        ' 'MakeDolmanFlaredGussetSleeve.png'. HemlineSweep 1 with a sleeve code other than 8 and
        ' any other style gives 'MakeDolmanStraightGusset.png'.
        sImageName2 = udtImagePath.GuideSheets & "HISTORIC\GENERAL\MakeDolman" & sTempHemShape & "Gusset" & sTempSleeveStyle & ".png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

    End Sub
    ''' <summary>
    ''' Sleeve step for chemises. An opening step comes first when SleeveCuff is 1, and the title is
    ''' taken from the sleeve style name. One picture follows whose file name is the space-free
    ''' style name, with 'Gathered' added for gathered sleeves on chemises other than 'Raglan
    ''' Chemise'.
    ''' </summary>
    Friend Sub HistoricChemiseSleeveGuideSheet(ByRef sBodyText As String)
        'create the chemise sleeves 

        sStyle = Replace(udtStyleText.UStyle, " ", "")

        ' As in the main guide sheet routine, the opening step is written and numbered before this
        ' step's own counter advance.
        Select Case udtStyle.SleeveCuff
            Case 1
                HistoricCleanFinishSleeveOpening(sBodyText)
        End Select

        giStepCounter = giStepCounter + 1
        ' The sleeve style name goes into the title. For example, 'Gathered' gives 'Sew Gathered
        ' Sleeve'.
        sStepTitle = "Sew " & udtStyleText.SleeveStyle & " Sleeve"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' 'Raglan Chemise' gets a single item and ignores the sleeve style name. Every other
        ' chemise is split on whether that name is exactly 'Gathered'.
        Select Case udtStyleText.UStyle
            Case "Raglan Chemise"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeves to the garment front and back and stitch as shown.", sBodyText)
            Case Else
                Select Case udtStyleText.SleeveStyle
                    Case "Gathered"
                        ' The suffix is added only here. The picture name below changes only for a
                        ' gathered sleeve on a chemise other than 'Raglan Chemise'.
                        sStyle = sStyle & "Gathered"
                        AppendNumberedListItemHTML("Baste two rows of ease stitches between the front and back armhole markings (filled rectangle and filled circle).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve matching the marking symbols. Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the sleeve holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
                        ' Both non-raglan branches end by limiting the stitching to the marked
                        ' section with backstitches. The part outside the markings is left unsewn.
                        AppendNumberedListItemHTML("Stitch between the marking symbols ONLY as shown backstitching at each end.", sBodyText)

                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve to the garment matching the marking symbols and stitch between the marking symbols as shown.", sBodyText)
                        AppendNumberedListItemHTML("Stitch between the marking symbols ONLY as shown backstitching at each end.", sBodyText)
                End Select
        End Select

        EndNumberedListRowHTML(sBodyText)
        ' For example, 'Classic Chemise' with a gathered sleeve gives
        ' 'HISTORIC\SLEEVES\ClassicChemiseGatheredSleeveSeams.png', and 'Raglan Chemise' gives
        ' 'RaglanChemiseSleeveSeams.png' whatever its sleeve style.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\" & sStyle & "SleeveSeams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub


    ''' <summary>
    ''' A padded roll basted along the top of the armhole, as nine fixed items and two pictures from
    ''' the general historic folder. No style fields are read.
    ''' </summary>
    Friend Sub HistoricPaddedSleeveRoll(ByRef sBodyText As String)
        'create the padded sleeve roll portion of the guide sheet

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Padded Sleeve Roll"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The padding goes in before the facing is sewn on, so it is enclosed when the roll is
        ' turned and the opening closed.
        AppendNumberedListItemHTML("Attach padding to roll.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing to the roll leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening closed.", sBodyText)
        ' Gathering comes only after the roll is closed. The stitching across each set of basting
        ' then holds the gathers before the roll is basted to the armhole.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the markings on the roll.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches to gather the roll.", sBodyText)
        AppendNumberedListItemHTML("Stitch across each set of basting stitches to secure.", sBodyText)
        AppendNumberedListItemHTML("Baste the roll along the top of the armhole, as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Two pictures separated by a divider, in the same order as the list: making the roll,
        ' then placing it.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\PaddedSleeveRoll1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\PaddedSleeveRoll2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")


    End Sub

End Module
