''' <summary>
''' Builds the sleeve cuff, sleeve hem, godet and sleeve placket steps of a sewing guide sheet as
''' HTML, appending text to the sBodyText string that each step routine takes ByRef. Each routine
''' reads the chosen style from the udtStyle codes and the udtStyleText display strings, raises the
''' shared giStepCounter once for the step it writes, and then writes a divider, a step title,
''' numbered-list rows of instructions and illustrations whose paths start from
''' udtImagePath.GuideSheets. SewSleeveCuffs dispatches on the cuff. Three cuff kinds go whole to
''' BoundSleeveHem, SewSleeveHemFacing or CuffZipperFacing, and the list-style cuffs end with
''' SleeveCuffPics for their pictures. SewSleevePlacket, SewSleeveHemShape and SleeveHemShapeGodet
''' are not called by any routine here, so their order relative to the cuff step is set by their
''' callers. The fields sStepTitle and sImageName are scratch values shared by all routines and are
''' overwritten step by step.
''' </summary>
Module modGSSleeveCuffs

    ''' <summary>
    ''' Holds the title of the step being written. Each routine that emits a step assigns it just
    ''' before InsertStepTitleHTML, so the value left between calls carries no meaning for the next
    ''' routine.
    ''' </summary>
    Private sStepTitle As String

    ''' <summary>
    ''' Module-level, so it holds the last path assigned by any routine here until
    ''' the next assignment.
    ''' </summary>
    Private sImageName As String

    ''' <summary>
    ''' Column span passed as the second argument to every CreateNumberedListRowHTML call in this
    ''' module, with the first optional argument left out. Every instruction row written here
    ''' therefore uses the same span of "3", and changing it changes every list at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Entry point for the cuff step, chosen by udtStyle.SleeveCuff. Three values are handed whole
    ''' to another routine, which writes its own title and counts its own step. All other values get
    ''' one step titled from the cuff text. Elastic casing fills that step with two labeled
    ''' sub-sections, and every other cuff fills it with a single numbered list followed by
    ''' SleeveCuffPics. sBodyText is ByRef because every helper here appends to the caller's string.
    ''' </summary>
    Friend Sub SewSleeveCuffs(ByRef sBodyText As String)

        Select Case udtStyle.SleeveCuff

            ' BoundSleeveHem raises giStepCounter and writes its own title, so this branch must
            ' not do either, or the step would be counted twice.
            Case conSleeveHem
                BoundSleeveHem(sBodyText)

            ' SewSleeveHemFacing may pass the work on again to SewLappetSleeveHemFacing when the
            ' sleeve style is lappet. Either way, exactly one counted step results.
            Case conSleeveHemFacing
                SewSleeveHemFacing(sBodyText)

            ' The zipper-facing cuff gets its own titled step with two fixed illustrations,
            ' whatever the placket or hem shape.
            Case conCuffZipperFacing
                CuffZipperFacing(sBodyText)

            Case Else
                ' Counted once here for the whole cuff step. Both elastic-casing sub-sections
                ' below share this single title and count.
                giStepCounter = giStepCounter + 1

                'udtStyleText.SleeveCuff returns the end of the style name; i.e. band instead of ribbing. Just add the word Cuff.
                sStepTitle = udtStyleText.SleeveCuff & " Cuff"

                ' The divider goes before the title, the same order every step routine in this
                ' module uses, so each step opens the same way.
                InsertImageDivider()
                InsertStepTitleHTML(sStepTitle, sBodyText)

                ' Elastic casing is split out because it needs two labeled sub-sections with a
                ' picture after each. Every other cuff builds one list row inside the nested
                ' selection below and gets its pictures from SleeveCuffPics.
                Select Case udtStyle.SleeveCuff

                    Case conElasticCasingHem
                        InsertStepLabelHTML("Elastic Casing", sBodyText)

                        ' The row opened here is closed before the elastic picture is placed; each
                        ' CreateNumberedListRowHTML in this module is paired with an
                        ' EndNumberedListRowHTML before any picture follows.
                        CreateNumberedListRowHTML(, sColSpan, sBodyText)

                        AppendNumberedListItemHTML("Fold the hemline seam allowance to the inside and topstitch.", sBodyText)
                        AppendNumberedListItemHTML("Fold the casing to the inside and stitch leaving an opening for the elastic.", sBodyText)
                        AppendNumberedListItemHTML("Insert the elastic and pull up to desired fit.", sBodyText)
                        AppendNumberedListItemHTML("Overlap the ends of the elastic and stitch to secure.", sBodyText)
                        AppendNumberedListItemHTML("Pull the elastic to the inside and stitch the opening closed.", sBodyText)

                        EndNumberedListRowHTML(sBodyText)
                        ' These pictures are placed here, between the two lists, because this
                        ' branch never calls SleeveCuffPics. The relative part has no leading
                        ' separator, so GuideSheets must already end with one for the joined path
                        ' to resolve.
                        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemElasticCasing.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                        ' A second divider separates the elastic picture from the drawstring
                        ' sub-section. The drawstring part gets a label but no new title or count,
                        ' so it reads as part of the same cuff step.
                        InsertImageDivider()
                        InsertStepLabelHTML("Drawstring Casing", sBodyText)

                        CreateNumberedListRowHTML(, sColSpan, sBodyText)

                        AppendNumberedListItemHTML("Mark the opening for the drawstring where desired.  A buttonhole or grommets can be used.", sBodyText)
                        AppendNumberedListItemHTML("Apply a rectangle of interfacing before inserting the grommet or buttonhole.", sBodyText)
                        AppendNumberedListItemHTML("Turn the casing to the inside along the lower seamline and press.", sBodyText)
                        AppendNumberedListItemHTML("Turn the casing to the inside along the foldline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the folded edge to secure the casing.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the marked stitching line just below the grommet to create the drawstring casing.", sBodyText)
                        AppendNumberedListItemHTML("Insert the drawstring.", sBodyText)

                        EndNumberedListRowHTML(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemDrawstring.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    ' All remaining cuffs share one numbered list row: it is opened here, filled
                    ' by the per-cuff selection, closed after it, and then illustrated by
                    ' SleeveCuffPics. A cuff value matched by none of the inner cases still gets
                    ' the title, an empty list row, and whatever SleeveCuffPics places for it.
                    Case Else
                        CreateNumberedListRowHTML(, sColSpan, sBodyText)

                        Select Case udtStyle.SleeveCuff

                            Case conShortSleeveCuff
                                AppendNumberedListItemHTML(String.Empty, sBodyText)
                                AppendNumberedListItemHTML("With right sides together, stitch facing to cuff, leaving the sleeve edge open.", sBodyText)
                                AppendNumberedListItemHTML(String.Empty, sBodyText)
                                AppendNumberedListItemHTML(String.Empty, sBodyText)
                                AppendNumberedListItemHTML(String.Empty, sBodyText)

                            ' Shirt cuff steps follow the barrel-style sequence, but the
                            ' non-tailored pinning step describes the cuff overlap projecting past
                            ' the placket back edge.
                            Case conShirtCuff
                                AppendNumberedListItemHTML("Apply interfacing to the WRONG side of cuff. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                                AppendNumberedListItemHTML("Press under seam allowance on one sleeve edge of the cuff facing and trim to 1/4 inch.", sBodyText)
                                AppendNumberedListItemHTML("With right sides together, stitch facing to cuff, leaving the sleeve edge open.", sBodyText)
                                AppendNumberedListItemHTML("Trim the seam allowances, clip any curves or corners, and mitre the points.", sBodyText)
                                AppendNumberedListItemHTML("Turn the cuff right side out and press.", sBodyText)

                                ' Placket choice is matched on the display text in udtStyleText,
                                ' so the branch is taken only when the text is exactly "Tailored".
                                ' Any other text, including a no-placket value, gets the overlap
                                ' wording.
                                Select Case udtStyleText.SleevePlacket
                                    Case "Tailored"
                                        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve making certain to keep the fold of the cuff facing separate.  The short ends of the cuff will be flush with the outside edges of the tailored placket.", sBodyText)
                                    Case Else
                                        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve making certain to keep the fold of the cuff facing separate. The cuff end closest to the center of the sleeve should be flush with the edge of the placket. The cuff end at the placket back edge should project out to create the cuff overlap.", sBodyText)
                                End Select

                                ' The gathering step is added only when the hem shape text is
                                ' exactly "Gathered". SleeveCuffPics instead tests
                                ' udtStyle.SleeveHemShape against conGathered, so the text and the
                                ' code must agree for the words and the attach picture to match.
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Gathered"
                                        AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                                End Select

                                AppendNumberedListItemHTML("Pin the cuff to the sleeve and stitch in place.", sBodyText)
                                AppendNumberedListItemHTML("Trim the seam allowances and press both toward cuff.", sBodyText)
                                AppendNumberedListItemHTML("Topstitch pressed edge of cuff over seam allowances and press.", sBodyText)

                            ' French wing differs from the barrel group by having no
                            ' placket-dependent pinning step and by ending with the fold-back and
                            ' cufflink buttonhole steps.
                            Case conFrenchCuffWing
                                AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the cuff facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                                AppendNumberedListItemHTML("Press under seam allowance on one sleeve edge of the cuff facing and trim to 1/4 inch.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch facing to cuff, leaving the sleeve edge open.", sBodyText)
                                AppendNumberedListItemHTML("Trim the seam allowances, clip any curves or corners, and mitre the points.", sBodyText)
                                AppendNumberedListItemHTML("Turn the cuff right side out and press.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve to cuff.", sBodyText)

                                Select Case udtStyleText.SleeveHemShape
                                    Case "Gathered"
                                        AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                                End Select

                                AppendNumberedListItemHTML("Stitch the cuff in place.", sBodyText)
                                AppendNumberedListItemHTML("Trim the seam allowances and press both toward cuff.", sBodyText)
                                AppendNumberedListItemHTML("Slip stitch pressed edge of cuff facing over seam and press.", sBodyText)
                                AppendNumberedListItemHTML("On the outside of the sleeve, fold the cuff up along the foldline and press.", sBodyText)
                                AppendNumberedListItemHTML("Make worked or bound buttonholes for cufflinks, where desired.", sBodyText)

                            ' Barrel, mock French, western, angled and tabbed cuffs share one
                            ' instruction list and differ only in the cuff picture SleeveCuffPics
                            ' chooses. Example: a western cuff with placket text "Tailored" and
                            ' hem text "Gathered" gets ten items: five preparation steps, the
                            ' tailored pinning step, the gathering step and three attaching steps.
                            Case conBarrelCuff, conMockFrenchCuff, conCuffWestern, conCuffAngled, conCuffTabbed
                                AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the cuff facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                                AppendNumberedListItemHTML("Press under seam allowance on one sleeve edge of the cuff facing and trim to 1/4 inch.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch facing to cuff, leaving the sleeve edge open.", sBodyText)
                                AppendNumberedListItemHTML("Trim the seam allowances, clip any curves or corners, and mitre the points.", sBodyText)
                                AppendNumberedListItemHTML("Turn the cuff right side out and press.", sBodyText)

                                ' Non-tailored plackets get the step that matches the button
                                ' overlap marking to the back edge of the sleeve opening.
                                Select Case udtStyleText.SleevePlacket
                                    Case "Tailored"
                                        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve making certain to keep the fold of the cuff facing separate.  The short ends of the cuff will be flush with the outside edges of the tailored placket.", sBodyText)
                                    Case Else
                                        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve making certain to keep the fold of the cuff facing separated. The button overlap marking should be matched to the back edge of the sleeve opening (edge closest to back underarm seam).", sBodyText)
                                End Select

                                Select Case udtStyleText.SleeveHemShape
                                    Case "Gathered"
                                        AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff and pin.", sBodyText)
                                End Select

                                AppendNumberedListItemHTML("Stitch the cuff in place.", sBodyText)
                                AppendNumberedListItemHTML("Trim the seam allowances and press both toward cuff.", sBodyText)
                                AppendNumberedListItemHTML("Slip stitch pressed edge of cuff facing over seam and press.", sBodyText)

                            ' The wing cuff is pinned right side to the sleeve's wrong side and
                            ' folded outward last, so it has no facing slip-stitch step and no
                            ' seam-allowance press-under step.
                            Case conCuffWing
                                AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the cuff facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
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

                            ' The flounce's gathering step says it is not shown because
                            ' SleeveCuffPics picks the flounce picture without looking at hem
                            ' shape.
                            Case conCuffFlounce
                                AppendNumberedListItemHTML("Clean finish or hem the outside edge as desired.  This cuff can be lined, if desired.  Instructions for lining are not shown.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve to cuff.", sBodyText)

                                Select Case udtStyleText.SleeveHemShape
                                    Case "Gathered"
                                        AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff (not shown).", sBodyText)
                                End Select

                                AppendNumberedListItemHTML("Pin the cuff to the sleeve and stitch in place.", sBodyText)
                                AppendNumberedListItemHTML("Trim the seam allowances and press both toward cuff.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)

                            ' The ruffle gathers the cuff itself rather than the sleeve, so this
                            ' case has no hem-shape test.
                            Case conCuffRuffle
                                AppendNumberedListItemHTML("With RIGHT sides together, fold the cuff in half matching the short ends and stitch.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
                                AppendNumberedListItemHTML("Open out the cuff and, with WRONG sides together, fold the cuff in half lengthwise matching the long edges and press.", sBodyText)
                                ' The basting distance comes from SetUnitTextPositions, given two
                                ' measurement strings. Its returned text is spliced into the
                                ' sentence, so the wording around it must read correctly with
                                ' whatever it returns.
                                AppendNumberedListItemHTML("Baste two rows of ease stitches along the seam line.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve matching the sleeve underarm seam to the ruffle seam.", sBodyText)
                                AppendNumberedListItemHTML("Pull the basting stitches to gather the cuff, pin in place and stitch.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press the seam allowances toward the sleeve.", sBodyText)

                            ' The band cuff always gets exactly one of the two fitting steps
                            ' below: gathering when the hem text is "Gathered", otherwise the
                            ' knit-stretch advice.
                            Case conBandCuff
                                AppendNumberedListItemHTML("With RIGHT sides together, fold cuff in half matching short ends and stitch short ends.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                                AppendNumberedListItemHTML("With WRONG sides together, fold cuff in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                                AppendNumberedListItemHTML("Fold the cuff in half along the seam line and mark the opposite side with a pin.", sBodyText)
                                AppendNumberedListItemHTML("Fold the sleeve in half at the underarm seam and mark the opposite side with a pin.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve matching the seams and the pins at the center of the cuff and sleeve.", sBodyText)

                                Select Case udtStyleText.SleeveHemShape
                                    Case "Gathered"
                                        AppendNumberedListItemHTML("Pull up machine basting on sleeve to fit cuff (not shown).", sBodyText)
                                    Case Else
                                        AppendNumberedListItemHTML("If the cuff is cut from knit fabric and is smaller than the sleeve circumference, stretch the cuff to fit and pin.", sBodyText)
                                End Select

                                AppendNumberedListItemHTML("Stitch the cuff to the sleeve.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press the cuff down.", sBodyText)

                            ' Ribbing repeats the band sequence but always stretches to fit, with
                            ' no hem-shape choice, and ends with a serge or overcast step.
                            Case conRibbingCuff
                                AppendNumberedListItemHTML("With RIGHT sides together, fold cuff in half matching short ends and stitch short ends.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                                AppendNumberedListItemHTML("With WRONG sides together, fold cuff in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                                AppendNumberedListItemHTML("Fold the cuff in half along the seam line and mark the opposite side with a pin.", sBodyText)
                                AppendNumberedListItemHTML("Fold the sleeve in half at the underarm seam and mark the opposite side with a pin.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the sleeve matching the seams and the pins at the center of the cuff and sleeve.", sBodyText)
                                AppendNumberedListItemHTML("Stretch the cuff to fit the sleeve between the pins and stitch the cuff.", sBodyText)
                                AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the cuff down.", sBodyText)

                            ' The roll-up cuff is a folded hem allowance turned up, so no separate
                            ' cuff piece is attached.
                            Case conCuffRollUp
                                AppendNumberedListItemHTML("Finish the raw edge of the sleeve seam as desired.", sBodyText)
                                AppendNumberedListItemHTML("Turn the hem allowance to the WRONG side of the sleeve along the foldline and stitch in place.", sBodyText)
                                AppendNumberedListItemHTML("On the outside of the sleeve, turn the cuff up to the RIGHT side of the sleeve, press, and tack in place.", sBodyText)

                            Case conElasticCasingHem
                            Case conSleeveHem
                            Case conSleeveHemFacing

                        End Select

                        ' The row is closed before any picture is placed, in the same order as
                        ' every other list in this module.
                        EndNumberedListRowHTML(sBodyText)

                        ' Places the cuff picture, plus the attach picture for cuffs that need a
                        ' long placket.
                        SleeveCuffPics()

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Places the picture for the current cuff and, for cuffs that set bLongPlacket, a second
    ''' attach picture chosen from the placket text and from whether udtStyle.SleeveHemShape equals
    ''' conGathered. It takes no sBodyText; PlaceImageWithCaptionAboveHTML is given only the path.
    ''' </summary>
    Friend Sub SleeveCuffPics()

        ' Stays False unless a cuff case sets it. French wing, short sleeve, ruffle, band,
        ' ribbing, flounce, roll-up, elastic and hem-type cuffs therefore get no placket attach
        ' picture.
        Dim bLongPlacket As Boolean

        Select Case udtStyle.SleeveCuff

            Case conBarrelCuff
                bLongPlacket = True
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffBarrel.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conShirtCuff
                bLongPlacket = True
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffShirt.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            ' French wing places its own attach picture here instead of setting bLongPlacket, so
            ' it is never combined with the placket-based attach pictures.
            Case conFrenchCuffWing
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffFrenchWing.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachFrenchCuffWing.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conMockFrenchCuff
                bLongPlacket = True
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffMockFrench.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conCuffWestern
                bLongPlacket = True
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffWestern.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conCuffWing
                bLongPlacket = True
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffWing.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conCuffAngled
                bLongPlacket = True
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffAngled.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conCuffTabbed
                bLongPlacket = True
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffTab.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conShortSleeveCuff
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffStandout.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conCuffRuffle
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffRuffle.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conBandCuff
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffBand.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conRibbingCuff
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffRibbing.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conCuffFlounce
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffFlounce.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case conCuffRollUp
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffRollUp.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            ' SewSleeveCuffs never reaches this routine for elastic casing, because that branch
            ' places the same two hemline pictures itself. Here a divider is added between them.
            Case conElasticCasingHem
                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemElasticCasing.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
                InsertImageDivider()

                sImageName = udtImagePath.GuideSheets & "HEMLINES\HemDrawstring.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            ' Hem-type cuffs are illustrated by their own routines, so nothing is placed for them
            ' here.
            Case conSleeveHem
            Case conSleeveHemFacing
        End Select

        ' Example: a barrel cuff with placket text "Bias Bound" and SleeveHemShape equal to
        ' conGathered places CuffBarrel.png, then AttachCuffBiasGathered.png. Placket text other
        ' than the three named ones, such as "No Placket", falls to the None pictures.
        If bLongPlacket Then

            Select Case udtStyleText.SleevePlacket
                Case "Tailored"
                    Select Case udtStyle.SleeveHemShape
                        Case conGathered
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffTailoredGathered.png"
                        Case Else
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffTailored.png"
                    End Select
                Case "Bias Bound"
                    Select Case udtStyle.SleeveHemShape
                        Case conGathered
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffBiasGathered.png"
                        Case Else
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffBias.png"
                    End Select
                Case "Facing"
                    Select Case udtStyle.SleeveHemShape
                        Case conGathered
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffFacingGathered.png"
                        Case Else
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffFacing.png"
                    End Select
                Case Else
                    Select Case udtStyle.SleeveHemShape
                        Case conGathered
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffNoneGathered.png"
                        Case Else
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\AttachCuffNone.png"
                    End Select
            End Select

            ' Each branch of the selection above assigns sImageName, so this call always uses a
            ' path chosen for the current placket and hem shape.
            PlaceImageWithCaptionAboveHTML(sImageName)

        End If

    End Sub

    ''' <summary>
    ''' Writes the bound sleeve hem as a self-contained step with its own count and title, one list
    ''' row, then one picture.
    ''' </summary>
    Friend Sub BoundSleeveHem(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sleeve Hem Binding"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, fold the binding in half matching the short ends and stitch the short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the binding in half lengthwise matching the long raw edges and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the binding to the sleeve hemline seam.", sBodyText)
        ' Gathering is added when the hem code is conGathered or the sleeve style text is exactly
        ' "Sleeve 5". The same test picks the picture below, so the step and the picture agree
        ' only while both conditions are changed together.
        If udtStyle.SleeveHemShape = conGathered Or udtStyleText.SleeveStyle = "Sleeve 5" Then AppendNumberedListItemHTML("Pull up basting stitches to gather the sleeve hem to fit the binding distributing the fullness evenly.", sBodyText)
        AppendNumberedListItemHTML("Stitch the binding along the seamline.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Turn the binding to the inside and stitch in place.  The binding can be slip stitched, blind stitched or top stitches, as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Example: a straight hem on a "Sleeve 5" style still gets SleeveHemGatheredBound.png,
        ' because the style text alone satisfies the test.
        If udtStyle.SleeveHemShape = conGathered Or udtStyleText.SleeveStyle = "Sleeve 5" Then
            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemGatheredBound.png"
        Else
            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemBound.png"
        End If

        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    ''' <summary>
    ''' Writes one godet step holding two labeled sub-sections, center godets and inseam godets,
    ''' each in its own list row. It reads no style value, so its caller decides when the step
    ''' applies.
    ''' </summary>
    Friend Sub SleeveHemShapeGodet(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew Sleeve Godets"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Each label is written before its own list row is opened, so the two sub-sections have
        ' separate lists under the one title.
        InsertStepLabelHTML("Sew Center Godets", sBodyText)
        CreateNumberedListRowHTML(, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Stitch reinforcement stitches along the godet markings on the sleeve .", sBodyText)
        AppendNumberedListItemHTML("Slash the sleeve from the sleeve hemline to the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Pin the godet to each side of the slash matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch the godet to the sleeve along the godet seam pivoting at the point.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Sew Inseam Godets", sBodyText)
        CreateNumberedListRowHTML(, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Mark the location of the godet on the seam line.", sBodyText)
        AppendNumberedListItemHTML("Stitch the seam line only to that mark and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance to the marking.  Do not trim the seam allowance below the backstitching.", sBodyText)
        AppendNumberedListItemHTML("Press the seam allowances open.   Apply desired seam finish to each raw edge separately.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the godet to each seam allowance separately and stitch.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the sleeve hem.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Both godet pictures come only after the second row is closed, so they follow the inseam
        ' instructions rather than each sub-section.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeGodet1.png"
        PlaceImageWithCaptionAboveHTML(sImageName)

        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeGodet2.png"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    ''' <summary>
    ''' Writes the zipper-facing cuff step reached from SewSleeveCuffs. It ignores hem shape and
    ''' placket and always places the same two pictures.
    ''' </summary>
    Friend Sub CuffZipperFacing(ByRef sBodyText As String)

        'Works for Bomber Jacket

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sleeve Hem Facing"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the sleeve hem facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("Finish the top edge of the facing as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the facing in half matching the short seam line and stitch the facing the underarm seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both seam allowances toward the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES, pin the facing to the bottom seam line of the sleeve and stitch the facing to the sleeve along the wrist line and zipper markings.", sBodyText)
        AppendNumberedListItemHTML("Clip diagonally into the corners just to the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press the facing.", sBodyText)
        AppendNumberedListItemHTML("Understitch the facing, if desired.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside, press, and tack in place.", sBodyText)
        ' The last step refers to the Sewing Dictionary instead of giving zipper insertion steps
        ' in this list.
        AppendNumberedListItemHTML("See the Sewing Dictionary for instructions on inserting an exposed zipper.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffZipperFacing1.png"
        PlaceImageWithCaptionAboveHTML(sImageName)

        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\CuffZipperFacing2.png"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    ''' <summary>
    ''' Lappet variant of the faced hem. SewSleeveHemFacing returns right after calling it, so this
    ''' routine owns the count and title for the step.
    ''' </summary>
    Friend Sub SewLappetSleeveHemFacing(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Sleeve Hem Facing"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the sleeve hem facings.", sBodyText)
        AppendNumberedListItemHTML("Finish the top edge of the facing as desired.", sBodyText)
        ' Unlike the tube facing in SewSleeveHemFacing, this facing is sewn flat before the
        ' underarm seam, and the underarm seam is stitched last through sleeve and facing
        ' together.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the facing to the sleeve as shown.  DO NOT sew the underarm seams.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances.  Clip the underarm seam at the facing.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside and and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES, fold the sleeve in half match the sleeve and facing underarm seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the underarm seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam as desired and press.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveLappetFacing.png"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    ''' <summary>
    ''' Writes the faced sleeve hem step: a shared list of facing steps with one corner step chosen
    ''' by hem shape, then a picture chosen by hem shape, sleeve style and garment type.
    ''' </summary>
    Friend Sub SewSleeveHemFacing(ByRef sBodyText As String)

        ' Lappet sleeves are passed on before the counter is raised, so the step is counted once,
        ' inside SewLappetSleeveHemFacing.
        If udtStyle.SleeveStyle = conLappet Then
            SewLappetSleeveHemFacing(sBodyText)
            Exit Sub
        End If

        giStepCounter = giStepCounter + 1

        ' The title is built from the hem shape text; for example, a text of "Wing" gives "Sew
        ' Wing Hem Shape".
        sStepTitle = "Sew " & udtStyleText.SleeveHemShape & " Hem Shape"

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the sleeve hem facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("Finish the top edge of the facing as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the facing in half matching the short seam line and stitch the facing the underarm seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both seam allowances toward the facing.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT SIDES, pin the facing to the bottom seam line of the sleeve and stitch the facing to the sleeve.", sBodyText)


        ' Only notched, pointed and wing shapes add a corner step. Straight and curved facings go
        ' on to trimming.
        Select Case udtStyle.SleeveHemShape

            Case conNotched
                AppendNumberedListItemHTML("Clip into the point just to the stitching line.", sBodyText)
            Case conPointed
                AppendNumberedListItemHTML("Cut across the point.", sBodyText)
            Case conWing
                AppendNumberedListItemHTML("Clip into the corners just to the stitching line.", sBodyText)

        End Select

        AppendNumberedListItemHTML("Trim the seam allowances and press the facing.", sBodyText)
        AppendNumberedListItemHTML("Understitch the facing, if desired.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside and, press, and tack in place.", sBodyText)
        AppendNumberedListItemHTML("Top stitch, if desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Straight hems use the kirtle picture for kirtle sleeves; otherwise they use the
        ' shaped-facing picture for dress garments and the shape-facing picture for other garment
        ' types. Curved hems also use the kirtle picture. The two straight-hem file names differ
        ' only by the letter d in Shaped.
        Select Case udtStyle.SleeveHemShape
            Case conStraight

                Select Case udtStyle.SleeveStyle
                    Case conKirtle
                        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacingKirtle.png"
                    Case Else
                        If giGarmentType = conDresses Then
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapedFacing.png"
                        Else
                            sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeFacing.png"
                        End If
                End Select

            Case conCurved
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFacingKirtle.png"
            Case conNotched
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeNotched.png"
            Case conPointed
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapePointed.png"
            Case conWing
                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeWing.png"
        End Select

        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    ''' <summary>
    ''' Writes the plain hem-shape step, chosen by hem shape and by whether a cuff was chosen. With
    ''' a cuff, gathered and pleated hems only prepare the fullness for the cuff step, while curved
    ''' hems add no items.
    ''' </summary>
    Friend Sub SewSleeveHemShape(ByRef sBodyText As String)

        ' Cleared first so that a branch assigning no path, such as a straight bishop hem, a
        ' straight hem with a cuff or a curved hem with a cuff, does not pass on the path left by
        ' the previous routine.
        sImageName = String.Empty
        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew " & udtStyleText.SleeveHemShape & " Hem Shape"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The note is written for curved, gathered or pleated hems when the cuff equals conNoCuff,
        ' before the list row is opened.
        Select Case udtStyle.SleeveHemShape
            Case conCurved, conGathered, conPleated
                If udtStyle.SleeveCuff = conNoCuff Then
                    InsertGSNoteHTML("No cuff was chosen for this sleeve hem shape.", sBodyText)
                End If

        End Select

        CreateNumberedListRowHTML(, sColSpan, sBodyText)

        Select Case udtStyle.SleeveHemShape

            Case conStraight

                Select Case udtStyle.SleeveStyle

                    ' Bishop sleeves get the three hem steps whether or not a cuff is set, and no
                    ' picture path is assigned.
                    Case conBishop
                        AppendNumberedListItemHTML("Finish raw edge of sleeve hem as desired or apply bias binding, if desired.", sBodyText)
                        AppendNumberedListItemHTML("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                        AppendNumberedListItemHTML("Stitch permanently in place using appropriate technique.", sBodyText)

                    Case Else

                        ' For other straight sleeves with a cuff set, no items are added and no
                        ' picture is chosen.
                        If udtStyle.SleeveCuff = conNoCuff Then
                            AppendNumberedListItemHTML("Finish raw edge of sleeve hem as desired.", sBodyText)
                            AppendNumberedListItemHTML("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                            AppendNumberedListItemHTML("Stitch permanently in place using appropriate technique.", sBodyText)

                            ' The "Hooded Wrap" style text is checked first and always gets the
                            ' no-cuff straight picture. Other styles get that picture only for the
                            ' listed sleeve styles and get the folded-hem picture otherwise.
                            If udtStyleText.UStyle = "Hooded Wrap" Then
                                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeStraightNoCuff.png"
                            Else
                                Select Case udtStyle.SleeveStyle
                                    Case conKirtle, conKimono, conKimonoModified, conBishop
                                        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeStraightNoCuff.png"
                                    Case Else
                                        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemFolded.png"
                                End Select
                            End If

                        End If

                End Select

            Case conCurved
                If udtStyle.SleeveCuff = conNoCuff Then
                    AppendNumberedListItemHTML("Finish raw edge of sleeve hem as desired.", sBodyText)
                    AppendNumberedListItemHTML("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                    AppendNumberedListItemHTML("Stitch permanently in place using appropriate technique.", sBodyText)

                    sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeCurvedNoCuff.png"
                End If

            Case conGathered

                If udtStyle.SleeveCuff = conNoCuff Then
                    AppendNumberedListItemHTML("Finish raw edge of sleeve hem as desired.", sBodyText)
                    AppendNumberedListItemHTML("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                    AppendNumberedListItemHTML("Stitch permanently in place using appropriate technique.", sBodyText)

                    sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeGatheredNoCuff.png"
                Else
                    ' With a cuff, a gathered hem gets only the ease-basting step. The cuff
                    ' instructions later tell the sewer to pull up this basting.
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve hemline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the first stitching line.", sBodyText)
                    sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapeGathered.png"

                End If

            ' Pleated hems always get the pleat basting step. Without a cuff it is followed by the
            ' three hem-finishing steps.
            Case conPleated
                If udtStyle.SleeveCuff = conNoCuff Then
                    AppendNumberedListItemHTML("Bring the pleat lines together and press the folds of the pleats toward the sleeve back.  Baste in place along the sleeve hemline.", sBodyText)
                    AppendNumberedListItemHTML("Finish raw edge of sleeve hem as desired.", sBodyText)
                    AppendNumberedListItemHTML("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                    AppendNumberedListItemHTML("Stitch permanently in place using appropriate technique.", sBodyText)

                    sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapePleatedNoCuff.png"
                Else
                    AppendNumberedListItemHTML("Bring the pleat lines together and press the folds of the pleats toward the sleeve back.  Baste in place along the sleeve hemline.", sBodyText)
                    sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\SleeveHemShapePleated.png"
                End If

        End Select

        EndNumberedListRowHTML(sBodyText)

        ' The single picture is placed after the row is closed, using whichever path the branches
        ' above left.
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    ''' <summary>
    ''' Writes the sleeve placket step. The listed cuffs return before the counter is raised, so
    ''' they produce no step at all. Every other cuff value continues, and the instructions are
    ''' chosen by the placket display text.
    ''' </summary>
    Friend Sub SewSleevePlacket(ByRef sBodyText As String)

        Select Case udtStyle.SleeveCuff
            Case conCuffWing, conBandCuff, conCuffRuffle, conRibbingCuff, conCuffFlounce, conCuffRollUp, conElasticCasingHem, conSleeveHem, conSleeveHemFacing, conCuffZipperFacing, conShortSleeveCuff
                Exit Sub
        End Select

        giStepCounter = giStepCounter + 1

        ' Title example: placket text "Bias Bound" gives "Bias Bound Placket". "No Placket" gives
        ' "Sleeve Placket" for a French wing cuff and "Sleeve Opening" otherwise.
        Select Case udtStyleText.SleevePlacket
            Case "No Placket"
                Select Case udtStyle.SleeveCuff
                    Case conFrenchCuffWing
                        sStepTitle = "Sleeve Placket"
                    Case Else
                        sStepTitle = "Sleeve Opening"
                End Select
            Case Else
                sStepTitle = udtStyleText.SleevePlacket & " Placket"
        End Select

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyleText.SleevePlacket

            Case "Tailored"
                ' The tailored placket is the only one preceded by a note, which is written before
                ' its list row is opened.
                InsertGSNoteHTML("If you have not sewn this placket before, we highly recommend that you practice on scrap fabric first.", sBodyText)

                CreateNumberedListRowHTML(, sColSpan, sBodyText)

                ' The steps name FOLD 1 through FOLD 6 in order. All three tailored pictures
                ' follow only after the full list.
                AppendNumberedListItemHTML("Lay the placket with the WRONG side of the fabric facing up.", sBodyText)
                AppendNumberedListItemHTML("Fold and press FOLD 1 to the WRONG side of the placket.", sBodyText)
                AppendNumberedListItemHTML("Fold and press FOLD 2 to the WRONG side of the placket (same direction as FOLD 1) aligning the edge of FOLD 1 with the right side of slash stitching box.", sBodyText)
                AppendNumberedListItemHTML("Turn the placket over and fold diagonally along FOLD 3 and then diagonally again along FOLD 4 to create the triangle placket top.", sBodyText)
                AppendNumberedListItemHTML("Fold and press FOLD 5 to the WRONG side of the placket.", sBodyText)
                AppendNumberedListItemHTML("Fold and crease FOLD 6 to the WRONG side of the placket aligning the fold from FOLD 5 with the left side of the slash box.  Unfold FOLD 6.", sBodyText)
                AppendNumberedListItemHTML("Pin the RIGHT side of the placket to the WRONG side of the sleeve matching the slash lines and the taller side toward the center of the sleeve.", sBodyText)
                AppendNumberedListItemHTML("Stitch around the slash box pivoting at the corners.", sBodyText)
                AppendNumberedListItemHTML("Slash through both layers of fabric along the slash line and cutting diagonally to each corner.  Do not trim the triangular flap that will remain.", sBodyText)
                AppendNumberedListItemHTML("Turn the placket through the slash box to the other side and press the seam allowances toward the slash opening.", sBodyText)
                AppendNumberedListItemHTML("Press the placket such that FOLD 6 is aligned with the opposite side of the slash box and FOLD 5 covers the stitching line of the slash box.", sBodyText)
                AppendNumberedListItemHTML("Stitch close to the edge of FOLD 5 from the sleeve hem to the top of the placket concealing the stitching line on the slash box.", sBodyText)
                AppendNumberedListItemHTML("Fold the tall section of the placket such that FOLD 1 covers the stitching line of the remaining side of the slash box.  The tall section is slightly wider than the shorter section underneath and so will cover the shorter section completely.", sBodyText)
                AppendNumberedListItemHTML("Topstitch the placket in place as shown catching the top seam allowance of the shorter section underneath.", sBodyText)

                EndNumberedListRowHTML(sBodyText)

                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketTailored1.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketTailored2.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketTailored3.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case "Bias Bound"

                CreateNumberedListRowHTML(, sColSpan, sBodyText)

                AppendNumberedListItemHTML("To reinforce the sleeve opening, machine stitch along the marking lines with small stitches.", sBodyText)

                AppendNumberedListItemHTML("Slash down the center of the opening to but not through the machine stitches.", sBodyText)
                ' The seam allowance text comes from SetUnitTextPositions. The same pair is used
                ' again in the next step, so the stitched allowance and the turned-under edge stay
                ' equal.
                AppendNumberedListItemHTML("With RIGHT side of bias binding to WRONG side of sleeve, align the reinforcement stitches along a " & SetUnitTextPositions("1/4", "0.6") & " seam allowance on the bias binding and stitch.", sBodyText)
                AppendNumberedListItemHTML("Turn under " & SetUnitTextPositions("1/4", "0.6") & " on the other long edge of the bias binding and stitch it over the seam on the RIGHT side.", sBodyText)
                AppendNumberedListItemHTML("Fold the bias binding in half and stitch diagonally across the upper end.", sBodyText)
                AppendNumberedListItemHTML("Press the front edge of the bias binding to the WRONG side of the sleeve and baste in place along the sleeve hemline.", sBodyText)

                EndNumberedListRowHTML(sBodyText)

                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketBiasBound1.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketBiasBound2.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case "Facing"
                CreateNumberedListRowHTML(, sColSpan, sBodyText)

                AppendNumberedListItemHTML("Finish the top, left and right side of the facing, as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin facing to sleeve matching stitching and slash lines and stitch in place with reinforcement stitches.", sBodyText)
                AppendNumberedListItemHTML("Slash through both layers along the slash line.", sBodyText)
                AppendNumberedListItemHTML("Turn the facing to the inside, press, and tack in place.", sBodyText)

                EndNumberedListRowHTML(sBodyText)

                sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketFacing.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            ' Any placket text other than the three named ones, including "No Placket", reaches
            ' this branch.
            Case Else

                Select Case udtStyle.SleeveCuff
                    ' A French wing cuff gets the same facing steps and PlacketFacing.png as the
                    ' "Facing" placket, in line with its "Sleeve Placket" title.
                    Case conFrenchCuffWing
                        CreateNumberedListRowHTML(, sColSpan, sBodyText)

                        AppendNumberedListItemHTML("Finish the top, left and right side of the facing, as desired.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin facing to sleeve matching stitching and slash lines and stitch in place with reinforcement stitches.", sBodyText)
                        AppendNumberedListItemHTML("Slash through both layers along the slash line.", sBodyText)
                        AppendNumberedListItemHTML("Turn the facing to the inside, press, and tack in place.", sBodyText)

                        EndNumberedListRowHTML(sBodyText)

                        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketFacing.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                    ' Other cuffs get a clean-finished opening rolled along the hemline between
                    ' the markings instead of a slashed placket.
                    Case Else
                        CreateNumberedListRowHTML(, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("To reinforce the sleeve seam line, stitch along the sleeve hemline between the rectangle markings with small stitches.", sBodyText)
                        AppendNumberedListItemHTML("Clip the sleeve hem allowances to, but not through, the stitching at the circle markings.", sBodyText)
                        AppendNumberedListItemHTML("Roll the seam allowance under twice between the clippings to enclose the raw edge and stitch in place along the fold.", sBodyText)

                        EndNumberedListRowHTML(sBodyText)

                        sImageName = udtImagePath.GuideSheets & "SLEEVES\CUFFS\PlacketCleanFinish.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                End Select


        End Select


    End Sub

End Module
