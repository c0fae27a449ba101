''' <summary>
''' Builds the hemline-treatment part of a generated sewing guide as HTML, with one step block for
''' each hemline style. SewHemTreatment reads the style's hemline text and calls one routine. Each
''' routine bumps the global step counter, inserts a divider, writes a title, opens a numbered list
''' row, appends instruction items, closes the row, and places an illustration from the guide-sheet
''' HEMLINES folder. Instruction text goes into the caller's sBodyText through ByRef, so one string
''' grows as routines run. Some routines choose their items from global garment-type, closure and
''' zipper settings, and most add doll construction notes when small patterns are enabled.
''' </summary>
Module modGSHemTreatments
    ''' <summary>
    ''' Scratch image path shared by every routine. Each routine builds it from
    ''' udtImagePath.GuideSheets plus a HEMLINES file name just before placing the picture, so no
    ''' earlier value is ever read.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Scratch step title shared by every routine. It is set before each InsertStepTitleHTML call,
    ''' so a previous routine's title never leaks into a later step.
    ''' </summary>
    Dim sStepTitle As String
    ''' <summary>
    ''' Span value passed to every CreateNumberedListRowHTML call in this module. Editing it changes
    ''' every hemline list row at once.
    ''' </summary>
    ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Picks one of three band write-ups: the zipper band (SewHemBandZIP), the SNG band
    ''' (SewSNGBandHemline), or the generic stitched-loop band written below. UClosure is checked
    ''' first and BClosure only as a fallback. For example, UClosure 3 with ZipperType 3 gives the
    ''' zipper band, UClosure 2 gives SNG, and UClosure 0 with BClosure 5 also gives SNG.
    ''' </summary>
    Friend Sub SewHemBand(ByRef sBodyText As String)
        '---Make the Band Hemline---

        'Check for self facing
        Select Case udtStyle.UClosure
            ' UClosure 3 diverts only when ZipperType is also 3. With any other zipper type,
            ' control leaves the outer Select here without reaching Case Else, so BClosure is
            ' never checked and the generic band steps are written.
            Case 3
                If udtSetting.ZipperType = 3 Then
                    SewHemBandZIP(sBodyText)
                    ' The delegated routine adds its own title and increments giStepCounter
                    ' itself. Exiting here keeps the generic band step from also being appended
                    ' and keeps the counter from advancing twice.
                    Exit Sub
                End If

            ' Each UClosure value in this list always gets the SNG band, whatever BClosure or the
            ' zipper type hold.
            Case 1, 2, 4, 5, 10, 12, 14, 16
                SewSNGBandHemline(sBodyText)
                Exit Sub

            ' Reached only when UClosure matches none of the cases above, for example 0 or 7. The
            ' back closure then decides.
            Case Else
                Select Case udtStyle.BClosure
                    Case 3, 5
                        If udtStyle.BClosure = 3 Or udtStyle.BClosure = 5 Then
                            SewSNGBandHemline(sBodyText)
                            Exit Sub
                        End If

                    ' BClosure 1 gives the zipper band only when ZipperType is 3. For example,
                    ' UClosure 0, BClosure 1 and ZipperType 2 falls through to the generic band
                    ' steps.
                    Case 1
                        If udtSetting.ZipperType = 3 Then
                            SewHemBandZIP(sBodyText)
                            Exit Sub
                        End If

                End Select
        End Select

        ' The generic band is reached when no earlier branch exited. For example, UClosure 0 with
        ' BClosure 2, or UClosure 3 with a zipper type other than 3.
        sStepTitle = "Sew Hem Band"
        giStepCounter += 1

        'HTML string code below
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Doll notes go between the title and the numbered list. They appear only when
        ' gbSmallPatterns is set.
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        ' Each list row opened here is closed by EndNumberedListRowHTML before the illustration is
        ' placed. Every routine in the module keeps that open/append/close order.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to one half of the band, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the band in half width-wise and match and stitch the short ends together.", sBodyText)
        AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Open out the band and with WRONG sides together, fold the band in half lengthwise matching the raw edges and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the band to the hemline matching the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the band to the garment.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes.", sBodyText)
        AppendNumberedListItemHTML("Press the seam allowances up toward the garment and band down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Image paths are plain concatenation onto udtImagePath.GuideSheets, so that value must
        ' already end with a separator for the HEMLINES subfolder to resolve.
        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemBandNC.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Always writes both the elastic and the drawstring casing methods under one title and one
    ''' counter increment. Each method has its own label, list and illustration. No doll notes are
    ''' added here, whatever gbSmallPatterns holds.
    ''' </summary>
    Friend Sub SewHemCasing(ByRef sBodyText As String)
        '---This is the Hem Casing---

        sStepTitle = "Hem Casing"
        giStepCounter += 1

        'HTML string code below
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Elastic Casing", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Fold the hemline seam allowance to the inside and topstitch.", sBodyText)
        AppendNumberedListItemHTML("Fold the casing to the inside and stitch leaving an opening for the elastic.", sBodyText)
        AppendNumberedListItemHTML("Insert the elastic and pull up to desired fit.", sBodyText)
        AppendNumberedListItemHTML("Overlap the ends of the elastic and stitch to secure.", sBodyText)
        AppendNumberedListItemHTML("Pull the elastic to the inside and stitch the opening closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemElasticCasing.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        ' A second divider separates the drawstring block from the elastic block. The step title
        ' is not repeated, so both methods count as one step.
        InsertImageDivider()
        InsertStepLabelHTML("Drawstring Casing", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Mark the opening for the drawstring where desired.  A buttonhole or grommets can be used.", sBodyText)
        AppendNumberedListItemHTML("Apply a rectangle of interfacing before inserting the grommet or buttonhole.", sBodyText)
        AppendNumberedListItemHTML("Turn the casing to the inside along the lower seamline and press.", sBodyText)
        AppendNumberedListItemHTML("Turn the casing to the inside along the foldline.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the folded edge to secure the casing.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the marked stitching line just below the grommet to create the drawstring casing.", sBodyText)
        AppendNumberedListItemHTML("Insert the drawstring.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemDrawstring.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes a three-item turn-up cuff step titled simply "Hem". It does not branch on garment
    ''' type, closure or doll-pattern settings.
    ''' </summary>
    Friend Sub SewHemCuffs(ByRef sBodyText As String)
        '---Make Hem Cuffs---

        sStepTitle = "Hem"
        giStepCounter += 1
        'HTML string code below
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Finish the bottom raw edge of the pants hemline as desired.", sBodyText)
        AppendNumberedListItemHTML("Turn the hem allowance to the WRONG side of the pant along the foldline and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("On the outside of the pants, turn the cuff up to the RIGHT side of the pants, press, and tack in place.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\CuffRollUp.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Chooses the flounce items by garment type first and closure second. Garment types 5 and 6
    ''' get a single joined flounce whatever the closure. Otherwise, UClosure 1, 2, 3 or 5 splits
    ''' the flounce at centre front, and 0 or 7 keeps it whole. Any other UClosure splits it at
    ''' centre back only when BClosure is 1 or 3. In every other case no leading items are added,
    ''' and the list starts with the shared stitching item.
    ''' </summary>
    Friend Sub SewHemFlounce(ByRef sBodyText As String)
        '---Make Flounce Hem---

        sStepTitle = "Sew Flounce Hem"
        giStepCounter += 1
        'HTML string code
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Garment types 5 and 6 are checked before any closure value. For these types, UClosure
        ' and BClosure have no effect on the flounce text.
        Select Case giGarmentType
            Case 5, 6
                AppendNumberedListItemHTML("Hem or line the flounce as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)

            Case Else

                Select Case udtStyle.UClosure
                    Case 1, 2, 3, 5
                        ' These four items tell the sewer to cut the flounce apart and finish its
                        ' short ends. The ends then meet the finished centre-front edges left by a
                        ' front closure.
                        AppendNumberedListItemHTML("Cut flounce apart along the marked line.", sBodyText)
                        AppendNumberedListItemHTML("Hem or line the flounce as desired.  If not lining, the flounce, finish the raw edges of the short ends.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                        AppendNumberedListItemHTML("Match the finished short ends of the flounce to the finished edges at the center front of the garment.", sBodyText)

                    Case 0, 7
                        AppendNumberedListItemHTML("Hem the flounce as desired.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)

                    ' Only UClosure values not listed above reach here. The centre-back split text
                    ' depends solely on BClosure being 1 or 3.
                    Case Else
                        If udtStyle.BClosure = 3 Or udtStyle.BClosure = 1 Then
                            AppendNumberedListItemHTML("Cut flounce apart along the marked line.", sBodyText)
                            AppendNumberedListItemHTML("Hem or line the flounce as desired.  If not lining, the flounce, finish the raw edges of the short ends.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                            AppendNumberedListItemHTML("Match the finished short ends of the flounce to the finished edges at the center back of the garment.", sBodyText)
                        End If
                End Select

        End Select

        ' These closing items are appended after whichever branch ran. Every flounce list ends
        ' with the same stitch and press steps.
        AppendNumberedListItemHTML("Stitch the flounce along the seamline.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both towards the garment.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' SewHemTreatment sends both "Flounce" and "Graduated" here. The two share instruction
        ' text and differ only in this illustration.
        Select Case udtStyleText.HemlineTreatment
            Case "Graduated"
                sImageName = udtImagePath.GuideSheets + "HEMLINES\HemGraduated.png"
            Case Else
                sImageName = udtImagePath.GuideSheets + "HEMLINES\HemFlounce.png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes two labelled lists under one title: first building each footie, then attaching it to
    ''' the pant leg. Both are followed by one shared illustration. No branching or doll notes are
    ''' added.
    ''' </summary>
    Friend Sub SewHemFooties(ByRef sBodyText As String)
        '---Make Footie Hemline---
        sStepTitle = "Sew Footies"
        giStepCounter += 1

        'HTML string code
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Make Footies", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch center back seam on each footie.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the sole along the curved seam of each footie and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The second list follows the first without a divider, so both sub-steps sit above the
        ' single image placed at the end.
        InsertStepLabelHTML("Attach Footies", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the top seam of each footie to the hemline of the pant leg and stitch around the pant leg seam.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
        AppendNumberedListItemHTML("Attach elastic around pant hemline, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemFooties.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Always writes both godet methods, centre-slash and inseam, as two labelled lists under one
    ''' step. One illustration covers both. No settings are consulted.
    ''' </summary>
    Friend Sub SewHemGodets(ByRef sBodyText As String)
        '---Make Godet Hem---
        sStepTitle = "Sew Godets"
        giStepCounter += 1

        'HTML string code below
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Sew Center Godets", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the godet markings.", sBodyText)
        AppendNumberedListItemHTML("Slash the hemline to the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Pin the godet to each side of the slash matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch the godet to the garment along the godet seam pivoting at the point.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The inseam method leaves the seam open below the mark so the godet can be sewn to each
        ' allowance separately. The item order keeps clipping after backstitching.
        InsertStepLabelHTML("Sew Inseam Godets", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Mark the location of the godet on the seam line.", sBodyText)
        AppendNumberedListItemHTML("Stitch the seam line only to that mark and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance to the marking.  Do not trim the seam allowance below the backstitching.", sBodyText)
        AppendNumberedListItemHTML("Press the seam allowances open.   Apply desired seam finish to each raw edge separately.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the godet to each seam allowance separately and stitch.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemGodets.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Chooses handkerchief items the same way the flounce routine does, by garment type first and
    ''' UClosure second. Types 5 and 6, or UClosure 0 or 7, join both short seams into a ring.
    ''' UClosure 1, 2, 3 or 5 joins one seam and leaves the ends open at centre front. Any other
    ''' UClosure adds no leading items, and BClosure is not consulted.
    ''' </summary>
    Friend Sub SewHemHandkerchief(ByRef sBodyText As String)
        '---Make HandKerchief Hem Variation---

        sStepTitle = "Sew Handkerchief Hem"
        giStepCounter += 1
        'HTML String code
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Select Case giGarmentType
            Case 5, 6
                AppendNumberedListItemHTML("Stitch the handkerchief two sections together along both short seam lines.  Trim the seam allowances and press.", sBodyText)
                AppendNumberedListItemHTML("Hem or line the handkerchief flounce, as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the handkerchief flounce to the bottom seam line of the garment matching the flounce seam lines with the sideseams of the garment.", sBodyText)

            Case Else

                ' Unlike the flounce routine, this routine has no Case Else. Other UClosure values
                ' write only the final stitching item below.
                Select Case udtStyle.UClosure
                    Case 1, 2, 3, 5
                        AppendNumberedListItemHTML("Stitch the two handkerchief sections together along one short seam line.  Trim the seam allowances and press.", sBodyText)
                        AppendNumberedListItemHTML("Hem or line the handkerchief flounce, as desired. If not lining the flounce, finish the raw edge of the remaining short ends, as desired.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the flounce to the bottom seam line of the garment.", sBodyText)
                        AppendNumberedListItemHTML("Match the finished short ends of the flounce to the finished edge at the center front of the garment and the flounce seam with the center back of the garment.", sBodyText)
                    Case 0, 7
                        AppendNumberedListItemHTML("Stitch the handkerchief two sections together along both short seam lines.  Trim the seam allowances and press.", sBodyText)
                        AppendNumberedListItemHTML("Hem or line the handkerchief flounce, as desired.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the handkerchief flounce to the bottom seam line of the garment matching the flounce seam lines with the sideseams of the garment.", sBodyText)
                End Select

        End Select

        ' This single closing item is appended after any branch, so every handkerchief list ends
        ' with stitching the flounce to the garment.
        AppendNumberedListItemHTML("Stitch the flounce to the garment along the seam line.  Trim the seam allowances and press up toward the garment.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemHandkerchief.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes three fixed pleat-preparation items, then the ring-joining item only for a closed
    ''' garment, then three fixed attach items. For example, garment type 5 or UClosure 7 gets the
    ''' join step, while UClosure 2 on another garment type leaves the pleated section's ends open.
    ''' </summary>
    Friend Sub SewHemPleats(ByRef sBodyText As String)
        '---Make Pleated Hemline---

        sStepTitle = "Sew Pleats Hem"
        giStepCounter += 1
        'HTML String Code
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish or hem one long edge as desired.", sBodyText)
        AppendNumberedListItemHTML("Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.", sBodyText)
        AppendNumberedListItemHTML("Baste long raw edge to hold pleats in place.", sBodyText)
        ' Garment types 5 and 6 always get the join step. For other types it depends only on
        ' UClosure being 0 or 7.
        Select Case giGarmentType
            Case 5, 6
                AppendNumberedListItemHTML("With RIGHT sides together, fold the pleated section in half matching the short ends and stitch the short ends together.", sBodyText)
            Case Else

                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendNumberedListItemHTML("With RIGHT sides together, fold the pleated section in half matching the short ends and stitch the short ends together.", sBodyText)

                End Select
        End Select

        AppendNumberedListItemHTML("With RIGHT sides together, pin the pleated section to the garment hem line.", sBodyText)
        AppendNumberedListItemHTML("Stitch the pleated section to the garment.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam allowances toward the garment.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemPleats.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes a fixed list for points used as templates, with no branching on garment or closure.
    ''' Doll notes are the only optional content.
    ''' </summary>
    Friend Sub SewHemPoints(ByRef sBodyText As String)
        '---Make Points Hem---

        sStepTitle = "Sew Points Hem"
        giStepCounter += 1
        'HTML String code
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("The points scallops are meant to be used as templates where desired.", sBodyText)
        AppendNumberedListItemHTML("Cut as many as need to fit the desired area.", sBodyText)
        AppendNumberedListItemHTML("Stitch the short ends together to join each section.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the outside edges of each point leaving the long raw edge open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn and press.", sBodyText)
        AppendNumberedListItemHTML("Apply to the garment where desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemPoints.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes a fixed ribbing list in which the band is joined into a loop, folded and quartered
    ''' before being stretched on. Only the doll notes are optional.
    ''' </summary>
    Friend Sub SewHemRibbing(ByRef sBodyText As String)
        '---Make Ribbing Hemline---

        sStepTitle = "Sew Ribbing Hem"
        giStepCounter += 1
        'HTML String Code
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the ribbing in half matching the short ends and stitch the short ends together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press open.", sBodyText)
        AppendNumberedListItemHTML("Open out the ribbing and fold in half lengthwise WRONG sides together matching the raw edges and press.", sBodyText)
        AppendNumberedListItemHTML("Divide the ribbing into four sections and mark with pins.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the ribbing to the garment matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stretch the ribbing to fit and stitch to the garment.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both towards the garment.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemRibbing.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Chooses how the ruffle sections are joined, then appends fixed fold, gather and attach
    ''' items. Garment types 5 and 6 get one ring-joining item. Other types always get the
    ''' section-joining item. When UClosure is also 0 or 7, they additionally get the ring join and
    ''' its pressing item, making four leading items.
    ''' </summary>
    Friend Sub SewHemRuffles(ByRef sBodyText As String)
        '---Make Ruffle Hemline---

        sStepTitle = "Sew Ruffle Hem"
        giStepCounter += 1
        'HTML String Code
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case giGarmentType
            Case 5, 6
                AppendNumberedListItemHTML("With RIGHT sides together, fold ruffle in half width-wise matching the short ends and stitch the short ends together.  You should now have a circular ruffle (not shown).", sBodyText)
            Case Else
                ' Every non-5/6 garment gets these two items, whatever the closure. The
                ' closed-ring items below are added on top of them rather than instead of them.
                AppendNumberedListItemHTML("With RIGHT sides together, match the short ends and stitch the short ends together.  If 4 ruffle sections were cut, stitch the short ends of the other two sections to the short end of the section just sewn.", sBodyText)
                AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendNumberedListItemHTML("With RIGHT sides together, fold ruffle in half width-wise matching the short ends and stitch the short ends together.  You should now have a circular ruffle (not shown).", sBodyText)
                        AppendNumberedListItemHTML("Trim and press the seam allowance.", sBodyText)
                End Select
        End Select
        AppendNumberedListItemHTML("With WRONG sides together, fold the ruffle in half lengthwise matching the raw edges and press.", sBodyText)
        ' The ease-stitch spacing text is not fixed. Both "1/8" and "0.25" are passed to
        ' modUtilties.SetUnitTextPositions, and its returned string is spliced into the sentence.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along one long seamline through both thicknesses.  The first row should be just inside the seam line and the second row should be about " & modUtilties.SetUnitTextPositions("1/8", "0.25") & " from the first stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the ruffle to the garment matching the seam line and raw edges of the garment hemline.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam allowances up toward the garment.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemRuffle.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes a fixed scallop template list that matches the points routine except for clipping the
    ''' curves. Only the doll notes are optional.
    ''' </summary>
    Friend Sub SewHemScallops(ByRef sBodyText As String)
        '---Make Scallops Hemline---

        sStepTitle = "Sew Scallops Hem"
        giStepCounter += 1
        'HTML String Code 
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("The  scallops are meant to be used as templates where desired.", sBodyText)
        AppendNumberedListItemHTML("Cut as many as needed to fit the desired area.", sBodyText)
        AppendNumberedListItemHTML("Stitch the short ends together to join each section.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the outside edges of each scallop leaving the long raw edge open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, clip the curves, and turn and press.", sBodyText)
        AppendNumberedListItemHTML("Apply to the garment where desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemScallops.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes a fixed stirrup list in which the seams are basted first and stitched permanently
    ''' only after a fitting step. Only the doll notes are optional.
    ''' </summary>
    Friend Sub SewHemStirrups(ByRef sBodyText As String)
        '---Make Stirrup Hemline---
        sStepTitle = "Sew Stirrups"
        giStepCounter += 1
        'HTML String Code 
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the front and back stirrup openings", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the sideseam and inseam stirrup seams together matching raw edges and seam lines and baste together.", sBodyText)
        AppendNumberedListItemHTML("Try on the pants and adjust the stirrups as needed.", sBodyText)
        AppendNumberedListItemHTML("Elastic can be attached to extend the stirrup, if desired.", sBodyText)
        AppendNumberedListItemHTML("Permanently stitch the stirrup seam.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the raw edges as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemStirrups.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Band write-up used by SewHemBand for most closure codes. It increments the counter before
    ''' setting the title and places two illustrations, separated by a divider, after the list.
    ''' </summary>
    Friend Sub SewSNGBandHemline(ByRef sBodyText As String)
        '---Make SNG Band hemline---

        giStepCounter += 1
        sStepTitle = "Band Hemline"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste or iron on interfacing to wrong side of band, if desired.", sBodyText)
        AppendNumberedListItemHTML("Press under the seam allowance on one long edge.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch band seam to bodice waistline seam matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim seam and press down toward band.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the band in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch, trim, and mitre the short seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the band right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the long fold edge over the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The first illustration follows the list directly. The second gets its own divider below,
        ' so the two pictures appear as separate blocks.
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemBand1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemBandSNG.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Band write-up used by SewHemBand when the zipper type is 3. Its items are word for word
    ''' those of SewSNGBandHemline, and it differs only in placing one illustration. Wording changes
    ''' made to one of these routines are not picked up by the other.
    ''' </summary>
    Friend Sub SewHemBandZIP(ByRef sBodyText As String)
        '---Make ZIP Band Hemline---

        giStepCounter += 1
        sStepTitle = "Band Hemline"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste or iron on interfacing to wrong side of band, if desired.", sBodyText)
        AppendNumberedListItemHTML("Press under the seam allowance on one long edge.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch band seam to bodice waistline seam matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim seam and press down toward band.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the band in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch, trim, and mitre the short seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the band right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the long fold edge over the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemBandSEP.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes the pants version of a looped band, where the hemline is gathered to the band. The
    ''' basting item comes first so the gathering threads are in place before the band is pinned.
    ''' </summary>
    Friend Sub SewHemBandGathered(ByRef sBodyText As String)
        '---Make the Gathered Band Hemline---

        giStepCounter += 1
        sStepTitle = "Gathered Hem Band"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Hemline Treatment", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Uses the same modUtilties.SetUnitTextPositions call as the ruffle routine, so both
        ' spacing sentences come out in the same form.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the pants hemline.  The first row should be just inside the seam line and the second row should be about " & modUtilties.SetUnitTextPositions("1/8", "0.25") & " from the first stitching line.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to one half of the band, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the band in half width-wise and match and stitch the short ends together.", sBodyText)
        AppendNumberedListItemHTML("Trim and press the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Open out the band and with WRONG sides together, fold the band in half lengthwise matching the raw edges and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the band to the pants hemline matching the seam of the band to the inseam of the pants.", sBodyText)
        ' Gathering happens after pinning at the inseam match point and before stitching. This
        ' order lets the fullness be spread to the band's fixed length.
        AppendNumberedListItemHTML("Pull up the basting stitches to gather the pants hemline to match the band seam line.", sBodyText)
        AppendNumberedListItemHTML("Stitch the band to the garment.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes.", sBodyText)
        AppendNumberedListItemHTML("Press the seam allowances up toward the garment and band down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets + "HEMLINES\HemGatheredBand.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Entry point: routes on the exact hemline treatment text to one writer routine.
    ''' "Flounce"/"Graduated" and "Ruffle"/"Ruffles" share routines. "Band" may be rerouted again
    ''' inside SewHemBand by closure and zipper settings. Text matching no case appends nothing and
    ''' leaves giStepCounter unchanged.
    ''' </summary>
    Friend Sub SewHemTreatment(ByRef sBodyText As String)
        Select Case udtStyleText.HemlineTreatment

            Case "Band"
                Call SewHemBand(sBodyText)

            Case "Gathered Band"
                Call SewHemBandGathered(sBodyText)

            Case "Casing"
                Call SewHemCasing(sBodyText)

            Case "Cuffs"
                Call SewHemCuffs(sBodyText)

            Case "Flounce", "Graduated"
                Call SewHemFlounce(sBodyText)

            Case "Footies"
                Call SewHemFooties(sBodyText)

            Case "Godets"
                Call SewHemGodets(sBodyText)

            Case "Handkerchief"
                Call SewHemHandkerchief(sBodyText)

            Case "Pleats"
                Call SewHemPleats(sBodyText)

            Case "Points"
                Call SewHemPoints(sBodyText)

            Case "Ribbing"
                Call SewHemRibbing(sBodyText)

            Case "Ruffle", "Ruffles"
                Call SewHemRuffles(sBodyText)

            Case "Scallops"
                Call SewHemScallops(sBodyText)

            Case "Stirrups"
                Call SewHemStirrups(sBodyText)

        End Select

    End Sub

End Module
