''' <summary>
''' Builds the step-by-step HTML guide-sheet sections for historic undergarments and accessories: a
''' yoked chemise, stomachers, pads, chemisettes, partlets and a drawers inseam. Each Friend Sub
''' follows the same order. It adds one to the global step counter, inserts a divider and the step
''' title, then writes one or more numbered instruction lists into the ByRef sBodyText string. After
''' that it places illustrations whose paths start from udtImagePath.GuideSheets. The style text in
''' udtStyleText.UStyle and the closure code in udtStyle.UClosure pick optional instruction lines
''' and which images appear. Module-level fields hold the current title and image paths, and each
''' Sub assigns them before using them, so no value carries over from one step to the next.
''' </summary>
Module modGSHistoricUndergarments

    ''' <summary>
    ''' Title of the step being built; every Sub assigns it before handing it to
    ''' InsertStepTitleHTML.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Path of a single illustration, reassigned right before each PlaceImageWithCaptionAboveHTML
    ''' call so the previous step's path is never reused.
    ''' </summary>
    Private sImageName As String

    ''' <summary>
    ''' First and second paths of a side-by-side image pair for PlaceImagesTwoWithCaptionHTML; both
    ''' are set immediately before each such call.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Column span passed to every CreateNumberedListRowHTML call in this module, so all
    ''' instruction lists here use the same span value.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Yoked chemise step: one fixed list of sixteen instructions with no style or closure
    ''' branching, then three images, each preceded by a divider.
    ''' </summary>
    Friend Sub HistoricSewYokedChemise(ByRef sBodyText As String)

        'set global step counter
        giStepCounter += 1

        sStepTitle = "Sew Yoked Chemise"

        'insert top divider
        InsertImageDivider()

        ' The title is inserted after the divider so that it heads the new step rather than the
        ' end of the previous one.
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'instructions table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the sleeves to the garment front and back.", sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches around the entire garment neckline and sleeve seams.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the neckline and shoulder bands, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the neckline bands to the shoulder bands along the short edges.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the band facings.", sBodyText)
        AppendNumberedListItemHTML("Turn under the outside edges of the facings along the seam lines and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bands to the garment matching the seams and centers.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting threads to gather the neckline and sleeve seams distributing the fullness evenly and pinning as you go.", sBodyText)
        AppendNumberedListItemHTML("Stitch the bands along the seamlines.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press the seams toward the bands.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the band facing to the bands around the neck edge matching seams and centers and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside and pinning the pressed edges along the seamlines.", sBodyText)
        AppendNumberedListItemHTML("Stitch the facings in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        ' Closes the instruction list before any image is placed; every list in this module is
        ' opened and closed in this same pairing.
        EndNumberedListRowHTML(sBodyText)

        'image of sleeve seams
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SLEEVES\YokedChemiseSleeveSeams.png"
        ' The image helpers receive only a path and an empty caption, not sBodyText.
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        ' Second chemise image comes from the COLLECTION3 folder, unlike the sleeve-seam image
        ' above, which comes from SLEEVES.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\YokedChemise1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\YokedChemise2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Stomacher step: three labelled lists (preparation, optional tabs, finishing), with extra
    ''' items chosen by style name, then one image chosen by style.
    ''' </summary>
    Friend Sub HistoricSewStomacher(ByRef sBodyText As String)

        'set global step counter
        giStepCounter += 1

        sStepTitle = "Sew Stomacher"

        'insert top divider
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Preparing the Stomacher", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only "Butterfly Stomacher" gets the three centre-front seam items, and they come first.
        ' For any other style the list starts directly with the stiffener instruction.
        Select Case udtStyleText.UStyle
            Case "Butterfly Stomacher"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam of the fashion fabric.", sBodyText)
                AppendNumberedListItemHTML("Repeat for the lining.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances and press the seams open.", sBodyText)
            Case Else
                'do nothing
        End Select
        AppendNumberedListItemHTML("Attach the interling, interfacing, or other stiffener to the WRONG side of the lining.", sBodyText)
        AppendNumberedListItemHTML("The lining can be quilted, if desired.", sBodyText)
        AppendNumberedListItemHTML("If boning, the stomacher, sew boning casings to the WRONG side of the lining as shown.", sBodyText)
        AppendNumberedListItemHTML("Cut and insert the boning.", sBodyText)
        AppendNumberedListItemHTML("Attach any desired trimming to the RIGHT side of the outside fabric at this time.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attaching Tabs (OPTIONAL)", sBodyText)

        'create table for step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The two values go to SetUnitTextPositions, and the text it returns is spliced into the
        ' sentence as the tape length.
        AppendNumberedListItemHTML("Cut 4 pieces of grograin ribbon or other non stretch tape " & SetUnitTextPositions("4", "10") & " long and fold in half.", sBodyText)
        AppendNumberedListItemHTML("Pin the tabs to the RIGHT side of the lining as shown on each side of the stomacher with the raw edges of the tabs lined up with the raw edges of the lining and the folded edge pointing toward the center of the stomacher and baste in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finishing the Stomacher", sBodyText)
        'create table row for step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the fashion fabric matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the stomacher leaving the top open for turning.", sBodyText)

        ' Only "Tabbed Stomacher" gets the two tab-cutting items. They are placed after the
        ' stitch-around item and before trimming, so the tab cuts are made before the seams are
        ' graded.
        Select Case udtStyleText.UStyle
            Case "Tabbed Stomacher"
                AppendNumberedListItemHTML("To create the tabs at the bottom of the stomacher, stitch " & SetUnitTextPositions("1/8", "0.25") & " on each side of the tab markings stitching to a point at the top of each tab marking as shown.  Stitch with reinforcement stitches.", sBodyText)
                AppendNumberedListItemHTML("Clip carefully along the tab marking just to the point.", sBodyText)
            Case Else
                'do nothing
        End Select
        AppendNumberedListItemHTML("Trim, grade, and clip the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the stomacher right side out, pull the tabs out, and press.", sBodyText)
        AppendNumberedListItemHTML("Turn in the top raw edges and stitch closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'show how the stomacher will appear on the garment
        Select Case udtStyleText.UStyle
            ' These four gown styles all show the shared triangle stomacher image rather than a
            ' per-style image.
            Case "17th Early Gown 2", "17th Mantua", "18th Early Gown", "18th Late Gown"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\TriangleStomacher.png"
            Case Else
                ' For every other style, the file name is the style text with all spaces removed.
                ' For example, "Butterfly Stomacher" resolves to
                ' HISTORIC\COLLECTION3\ButterflyStomacher.png.
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\" & Replace(udtStyleText.UStyle, " ", "") & ".png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Pad step: one fixed list of six items, then a single image named after the current style.
    ''' </summary>
    Friend Sub HistoricSewPads(ByRef sBodyText As String)

        ' The spaces are stripped once up front; the result is used only to build the image file
        ' name below.
        Dim sUStyle As String = Replace(udtStyleText.UStyle, " ", "")

        'set global step counter
        giStepCounter += 1

        sStepTitle = "Sew Pad"

        'insert top divider
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'instructions table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the pad sections together.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the pad leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the pad right side out and poke out the seams until smooth and press.", sBodyText)
        AppendNumberedListItemHTML("Insert desired filling.", sBodyText)
        AppendNumberedListItemHTML("Turn in the remaining raw edges and stitch closed.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' For example, a style text of "Roll Pad" would give HISTORIC\COLLECTION3\RollPad.png. A
        ' style with no matching file still produces a path.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\" & sUStyle & ".png"

        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Roll-pad step: the same six-item pattern as HistoricSewPads, but the first item folds a
    ''' single piece, and the image name is fixed instead of being derived from the style.
    ''' </summary>
    Friend Sub HistoricSewRollPads(ByRef sBodyText As String)

        'set global step counter
        giStepCounter += 1

        sStepTitle = "Sew Pads"

        'insert top divider
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'instructions table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the pad in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the pad leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the pad right side out and poke out the seams until smooth and press.", sBodyText)
        AppendNumberedListItemHTML("Insert desired filling.", sBodyText)
        AppendNumberedListItemHTML("Turn in the remaining raw edges and stitch closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RollPad.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Chemisette step: fixed lining instructions, one lining image, then a pair whose second image
    ''' depends on the closure code.
    ''' </summary>
    Friend Sub HistoricSewChemisette(ByRef sBodyText As String)

        'set global step counter
        giStepCounter += 1

        ' The title embeds the raw style text, so it reads "Sew " followed by whatever the style
        ' is named.
        sStepTitle = "Sew " & udtStyleText.UStyle

        'insert top divider
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'instructions table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Turn up the lining along the seamline and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining around the entire garment leaving an opening at the center back for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn the garment right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening at center back closed.", sBodyText)
        AppendNumberedListItemHTML("Attach hooks and eyes or buttons and loops to the center front and sideseams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\ChemisetteLining.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        ' The finish image is always the first of the pair; only the second image varies with the
        ' closure.
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\ChemisetteFinish.png"
        ' A closure value of exactly 100 selects the HKS image; every other value, including 0,
        ' falls through to the SNG image.
        Select Case udtStyle.UClosure
            Case 100
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HKSChemisette.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\SNGChemisette.png"
        End Select
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

    End Sub

    ''' <summary>
    ''' Partlet step: it either hands the whole step to HistoricSewGatheredPartlet or builds the
    ''' lined-partlet instructions itself.
    ''' </summary>
    Friend Sub HistoricSewPartlet(ByRef sBodyText As String)

        ' The test compares against this exact string, trailing space included. It runs before the
        ' step counter is touched, so the delegated path increments giStepCounter only once,
        ' inside HistoricSewGatheredPartlet. Exit Sub stops the lined-partlet content from being
        ' appended as well.
        If udtStyleText.UStyle = "Gathered Partlet " Then
            HistoricSewGatheredPartlet(sBodyText)
            Exit Sub
        End If

        'set global step counter
        giStepCounter += 1

        ' As in the chemisette step, the title is built from the style text, and the instruction
        ' list that follows is identical to the chemisette list.
        sStepTitle = "Sew " & udtStyleText.UStyle

        'insert top divider
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'instructions table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Turn up the lining along the seamline and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining around the entire garment leaving an opening at the center back for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn the garment right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening at center back closed.", sBodyText)
        AppendNumberedListItemHTML("Attach hooks and eyes or buttons and loops to the center front and sideseams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletLining.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletFinish.png"
        ' Same closure rule as the chemisette step: 100 gives HKSPartlet.png and anything else
        ' gives SNGPartlet.png.
        Select Case udtStyle.UClosure
            Case 100
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HKSPartlet.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\SNGPartlet.png"
        End Select
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")


    End Sub

    ''' <summary>
    ''' Gathered partlet step: one nine-item list, then two image pairs, each with the
    ''' closure-dependent image second in the second pair.
    ''' </summary>
    Friend Sub HistoricSewGatheredPartlet(ByRef sBodyText As String)

        'set global step counter
        giStepCounter += 1

        sStepTitle = "Sew Gathered Partlet"

        'insert top divider
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'instructions table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing along the center front if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK along the shoulder seams and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim and finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat the above steps to create the lining.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the partlet.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining around the entire partlet leaving the neckline open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn the partlet right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch two rows of basting stitches along the front and back neck seam lines though both the partlet and lining.", sBodyText)
        AppendNumberedListItemHTML("Attach hooks and eyes or buttons and loops to the center front and sideseams.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The first pair mixes folders: the shoulder-seam image comes from SEAMS\SHOULDER, and the
        ' lining image comes from COLLECTION3.
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\PartletGathered.png"
        sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletGatheredLining.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

        ' Unlike the first pair, the second pair gets its own divider.
        InsertImageDivider()
        sImageName1 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PartletGatheredNeckline.png"
        ' Reuses the same HKSPartlet/SNGPartlet files as HistoricSewPartlet, so both partlet
        ' variants show the same closure illustration.
        Select Case udtStyle.UClosure
            Case 100
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HKSPartlet.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\SNGPartlet.png"
        End Select
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

    End Sub

    ''' <summary>
    ''' Drawers inseam step: a fixed three-item list and one image from the SEAMS\CENTERS folder,
    ''' with no branching on style or closure.
    ''' </summary>
    Friend Sub SewDrawersInseam(ByRef sBodyText As String)

        'set global step counter
        giStepCounter += 1

        sStepTitle = "Sew Inseam"

        'insert top divider
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'instructions table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
        ' Stitching runs from the crotch point to the hem for each leg in turn, matching the
        ' crotch seams pinned in the previous item.
        AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\DrawersInseam.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

End Module
