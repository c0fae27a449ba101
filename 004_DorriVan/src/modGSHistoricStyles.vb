''' <summary>
''' Builds the sewing instructions for a set of historic garment styles, with one Friend procedure
''' per garment or garment part, and each procedure adds exactly one numbered step to a guide sheet.
''' Every procedure follows the same sequence: advance the shared step counter, emit a divider and
''' the step title, emit one or more numbered-list rows each opened by CreateNumberedListRowHTML and
''' closed by EndNumberedListRowHTML, and finally place the images. The text under construction is
''' threaded through the ByRef sBodyText argument, which is handed to every helper so it can extend
''' it in place. The divider and image helpers never receive sBodyText, so whatever they produce
''' does not travel through that parameter. The title and image-name fields are scratch values
''' reassigned before each use, and the column span is the same fixed value for every list row.
''' </summary>
Module modGSHistoricStyles
    ''' <summary>
    ''' Scratch holder for the current step title; each procedure assigns it right before passing it
    ''' to InsertStepTitleHTML, so a value left over from an earlier call never reaches the output.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Holds only the most recently assigned path; each assignment is immediately followed by its
    ''' PlaceImageWithCaptionAboveHTML call, and moving an assignment below that call would place
    ''' the previous image a second time.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Column span given to every CreateNumberedListRowHTML call in this module, kept as a string;
    ''' changing it alters every list row in all of these steps at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Emits the bodice step for the 15thGownBodice pattern: one unlabelled row of three items,
    ''' then a single uncaptioned image. sBodyText must already hold the text built so far, and it
    ''' is passed on ByRef so each helper can extend it.
    ''' </summary>
    Friend Sub HistoricSew15thGownBodice(ByRef sBodyText As String)

        ' The counter is advanced before any output, so anything that reads it during this step
        ' sees the new value; each procedure here adds exactly one, however many labelled rows it
        ' emits.
        giStepCounter += 1
        sStepTitle = "Sew Bodice"
        ' The divider comes before the title, so it separates this step from whatever was emitted
        ' before; unlike the title and list helpers, it takes no sBodyText.
        InsertImageDivider()
        ' Titles repeat across procedures: three use "Sew Gown" and two use "Sew Bodice", so the
        ' title alone does not tell those steps apart.
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Opens a list row; every Append call up to the matching EndNumberedListRowHTML belongs to
        ' this row, so the rows are never nested.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' SetUnitTextPositions receives the measurement in two forms, a fraction and a decimal,
        ' and its return value is spliced into the sentence, so the distance shown depends on that
        ' helper rather than being fixed here.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the front and back waistline seams, as shown.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
        ' The row is closed before the image is placed; any Append after this line would need a
        ' fresh CreateNumberedListRowHTML first.
        EndNumberedListRowHTML(sBodyText)

        ' The relative part uses backslashes and has no leading separator, so GuideSheets must end
        ' in one. For example, a GuideSheets value ending in "\" yields that folder followed by
        ' HISTORIC\COLLECTION1\15thGownBodice.png.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\15thGownBodice.png"
        ' No caption text is supplied for this single image, unlike the multi-image steps further
        ' down, which caption each picture.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Bodice step for the 17thEarlyGown1 pattern: one nine-item row and two uncaptioned images
    ''' taken from DARTS folders rather than HISTORIC, with the reinforcement image placed first.
    ''' </summary>
    Friend Sub Historic17thEarlyGown1(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Bodice"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Unlike the other single-row steps, this one calls InsertStepLabelHTML before its list,
        ' here with no label text.
        InsertStepLabelHTML(String.Empty, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Items are appended in sewing order, and that order is the only sequence the list has, so
        ' inserting an item moves every later instruction down.
        AppendNumberedListItemHTML("Baste or iron on very heavy interfacing or other stiffener to the WRONG side of the stomacher as shown.  If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams close to the stitching if using sew on interfacing.", sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the seamlines on the stomacher and bodice front as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip to but not through the stitching at the circle markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the stomacher to the bodice front along the seamlines between the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances between the circle markings ONLY.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice front to the bodice back at along the seamlines as shown.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press all seams.", sBodyText)
        AppendNumberedListItemHTML("Staystitch along the waistline seam as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The two images come from DARTS\REINFORCE and DARTS\DRESS\FRONT, so this step needs both
        ' folders under GuideSheets. A divider separates the two images, and none follows the
        ' second.
        sImageName = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce17ThEarlyGown1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "DARTS\DRESS\FRONT\17ThEarlyGown1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


    End Sub
    ''' <summary>
    ''' Side-lace step: one seven-item row and one uncaptioned COLLECTION1 image, with no label
    ''' between the title and the list.
    ''' </summary>
    Friend Sub HistoricSewSideLaceGown(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Side Lace Gown"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to each facing section as shown.", sBodyText)
        AppendNumberedListItemHTML("Clean finish both short sides and one long side of each facing section.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, position the facing over the sideseam cut outs centering the facing over the cut outs and matching the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the cut outs as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip curves on each cut out.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Attach grommets, eyelets, or buttonholes where indicated for lacing", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The 14thSideLaceGown file name, not the step title, ties this image to the garment.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\14thSideLaceGown.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Bliaut step built from four labelled rows in sewing order (sleeves, armhole gathering,
    ''' bodice, skirt), followed by four uncaptioned images. A note about how the sleeves were
    ''' drafted comes before the first label.
    ''' </summary>
    Friend Sub HistoricSewBliaut1(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Bliaut 1"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The note is emitted after the title and before any label; moving it below the next call
        ' would place it after the Attach Sleeves label.
        InsertGSNoteHTML("The sleeves have been drafted separately from the body of the garment.  You can choose to cut the sleeves separately as drafted and sew to the armholes OR tape the sleeves to the body prior to cutting out the garment.", sBodyText)

        InsertStepLabelHTML("Attach Sleeves", sBodyText)
        ' Each labelled block opens its own row with the same span and closes it before the next
        ' InsertStepLabelHTML, so the four rows sit one after another.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeves to the front and back armholes and stitch.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        ' HistoricSewBliaut2 repeats this block and the Attach Sleeves block word for word, so a
        ' wording change to either has to be made in both procedures.
        InsertStepLabelHTML("Gather Armholes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste along the two gather marking lines and the armhole seams on the fronts and backs as shown in the previous step.", sBodyText)
        AppendNumberedListItemHTML("Using the armhole gather template as a guide, gather the armholes to match each of the amrhole templates and stitch to the template to secure.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Like the two blocks before it, this one ends with a seam-finishing item and closes its
        ' row before the next label is emitted.
        InsertStepLabelHTML("Finish the Bodice", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder lines.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the sideseams, underarm, and sleeve underarm seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press.", sBodyText)
        AppendNumberedListItemHTML("Baste along each side of the side seamline from the underarm to the hemline.", sBodyText)
        AppendNumberedListItemHTML("Using the hip gather template as a guide, gather the sideseams to match and stitch to secure.", sBodyText)

        EndNumberedListRowHTML(sBodyText)
        ' The skirt label directly follows EndNumberedListRowHTML, which keeps the alternation of
        ' label, row and close intact.
        InsertStepLabelHTML("Attach the Skirt", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("If the skirt centers were NOT cut on the fold, with RIGHT sides together, stitch the center front and center back seams on the skirt.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back skirt sections together along the sideseams from the hemline to the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Baste around the top of the skirt between the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt to the bottom of the bodice matching centers and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting thread to gather the skirt to match the bodice and stitch around the skirt.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Four images need three dividers: one goes between each consecutive pair and none after
        ' the last, the same pattern used throughout this module.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\12thBliaut11.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\12thBliaut12.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\12thBliaut13.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\12thBliaut14.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Shorter bliaut step: the same sleeve and armhole-gathering blocks as HistoricSewBliaut1,
    ''' then one finishing block, with no note, no skirt block and two uncaptioned images.
    ''' </summary>
    Friend Sub HistoricSewBliaut2(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Bliaut"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        InsertStepLabelHTML("Attach Sleeves", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeves to the front and back armholes and stitch.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        InsertStepLabelHTML("Gather Armholes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste along the two gather marking lines and the armhole seams on the fronts and backs as shown in the previous step.", sBodyText)
        AppendNumberedListItemHTML("Using the armhole gather template as a guide, gather the armholes to match each of the amrhole templates and stitch to the template to secure.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish the Bliaut", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' A single item covers the shoulder, side, underarm and sleeve seams, where
        ' HistoricSewBliaut1 spreads them over two items and adds hip gathering.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder lines, sideseams, underarms and sleeve seams as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The 12thBliaut21 and 12thBliaut22 files continue the naming of the 12thBliaut11–14 set
        ' used by HistoricSewBliaut1, so both procedures draw on one folder but use separate
        ' images.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\12thBliaut21.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\12thBliaut22.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Hip girdle step: one five-item row and one uncaptioned image.
    ''' </summary>
    Friend Sub HistoricSewHipGirdle(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Hip Girdle"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' No InsertStepLabelHTML precedes this row, so the list follows the title directly.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Attach interfacing to each short side of the hip girdle as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the hip girdle sections together as shown leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the hip girdle right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening closed.", sBodyText)
        AppendNumberedListItemHTML("Attach grommets for lacing as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\HipGirdle.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Gown step for the 19thEarlyGown series: five labelled blocks (bodice, lining, belt, skirt,
    ''' centre back) and five captioned COLLECTION2 images. The bodice shoulder seams and the lining
    ''' attachment are left to HistoricSew19thEarlyGownLining, which continues with images 6 and 7
    ''' of the same series.
    ''' </summary>
    Friend Sub HistoricSew19thEarlyGown(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Gown"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The neckline ease stitches basted in this block are pulled up in
        ' HistoricSew19thEarlyGownLining when the lining is stitched on, so these instructions
        ' continue into that procedure.
        InsertStepLabelHTML("Make the Bodice", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch a row of reinforcement stitches along the seam line two inches on each side of the corners of the front and back necklines.", sBodyText)
        AppendNumberedListItemHTML("Clip diagonally into the corners to but not through the reinforcement stitches.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back to the side back along the princess seams.", sBodyText)
        AppendNumberedListItemHTML("Press the seams open.", sBodyText)
        ' Uses the same two SetUnitTextPositions arguments as the waistline item in
        ' HistoricSew15thGownBodice.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the front and back neckline seamlines as shown.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline seamline as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stay stitch the front and back neckline.", sBodyText)
        AppendNumberedListItemHTML("Clip diagonally into the corners to but not through the stay stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining back to the lining side back along the princess seams.", sBodyText)
        AppendNumberedListItemHTML("Press the seams open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining front to the lining back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Press the seams open.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the lining hem.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The belt items rely on the waistline ease stitches from the bodice block, so this block
        ' must stay after Make the Bodice for the gathering to follow the basting.
        InsertStepLabelHTML("Attach the Belt", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin one long side of the belt to the bodice waistline pulling up the basting stitches to fit.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Trim and finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach the Skirt", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline seamline as shown.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the skirt hem.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin one long side of the belt to the skirt waistline pulling up the basting stitches to fit.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Trim and finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Last text block of this step; the final image caption below repeats its label, "Stitch
        ' Center Back Seam".
        InsertStepLabelHTML("Stitch Center Back Seam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt center back seam from the hemline to the marking and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Baste the center back seam from the marking to the neckline.", sBodyText)
        AppendNumberedListItemHTML("Press the seam open and finish the seam allowances separately before inserting the zipper.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The five captions pair one-to-one, in order, with the five labelled blocks above. Adding
        ' a block without an image would leave the captions out of step with the text.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\19thEarlyGown1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Bodice")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\19thEarlyGown2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Lining")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\19thEarlyGown3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Attach Bodice to Belt")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\19thEarlyGown4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Skirt")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\19thEarlyGown5.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Stitch Center Back Seam")
    End Sub
    ''' <summary>
    ''' Second part of the 19thEarlyGown instructions, emitted as a separate step with its own
    ''' counter increment and title, one labelled block, and captioned images 6 and 7.
    ''' </summary>
    Friend Sub HistoricSew19thEarlyGownLining(ByRef sBodyText As String)

        ' Because the counter advances again, the lining instructions get the next step number
        ' when this runs after HistoricSew19thEarlyGown, rather than being folded into the gown
        ' step.
        giStepCounter += 1
        sStepTitle = "Attach Gown Lining"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The bodice shoulder seams are joined here; HistoricSew19thEarlyGown stitched only the
        ' lining's shoulder seams.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front bodice to the back bodice along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Press the seams open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining to the bodice along the front and back necklines pulling up the basting stitches to gather the bodice to fit the lining.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and understitch where possible.", sBodyText)
        AppendNumberedListItemHTML("Turn the lining to the inside and secure at the sideseams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The text has one labelled block, but there are two captions, one for the shoulder seams
        ' and one for the lining attachment.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\19thEarlyGown6.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Stitch Shoulder Seams")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\19thEarlyGown7.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Attach Lining")

    End Sub
    ''' <summary>
    ''' Mantua step: five labelled blocks (pleats, bodice lining, back, completion, lining
    ''' attachment) and five captioned images from the 17thMantua series in the same order.
    ''' </summary>
    Friend Sub HistoricSewMantua(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Mantua"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The pleats are basted first, so they are already held when the lining is stitched along
        ' the neckline in the final block.
        InsertStepLabelHTML("Make the Pleats", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each pleat as marked on the mantua front and back matching the two outer legs.", sBodyText)
        AppendNumberedListItemHTML("Press the pleats in the direction shown.", sBodyText)
        AppendNumberedListItemHTML("Baste along the upper seam to hold them in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make the Bodice Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the yoke center back seam on the remaining two yoke sections.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice lining center back seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowance as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the yoke to the bodice lining back.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowance as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice lining front to the bodice lining back along the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the hem on the bodice lining.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The back block is emitted after the lining block, matching the order of the images
        ' captioned Make Lining and Make Back.
        InsertStepLabelHTML("Make the Back", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hem to the yoke seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch two yokes sections together along the center back seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the yoke to the back along the seam line as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances and press the seams up toward the yoke.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Complete the Mantua", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the mantua front to the mantua back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the mantua side skirt to the front as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.  The seam allowances will be visible once the mantua skirt is pulled up and draped.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the mantua front to the mantua back along the sideseams as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.  The seam allowances will be visible once the mantua skirt is pulled up and draped.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Final block: it joins the lining assembled in the second block, so the bodice lining
        ' block must stay ahead of it.
        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice lining to the mantua along the center front and neckline seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the mantua.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the garment right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the remaining raw edge of the center front.", sBodyText)
        AppendNumberedListItemHTML("Tack the pleats to the bodice lining, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Captions shorten the block labels, for example "Make Pleats" for "Make the Pleats", but
        ' keep their order.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\17thMantua1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Pleats")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\17thMantua2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Lining")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\17thMantua3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Back")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\17thMantua4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Complete Mantua")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\17thMantua5.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Attach Lining")
    End Sub
    ''' <summary>
    ''' Gown step for the 18thEarlyGown series: six labelled blocks and eight captioned images. The
    ''' bodice lining block has two images, both captioned Bodice Lining, and the completion block
    ''' has two (Complete Gown and Finish Sideseams), which is why there are two more images than
    ''' blocks.
    ''' </summary>
    Friend Sub HistoricSew18thEarlyGown(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Gown"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' This pleat text matches HistoricSewMantua except that it says "gown" instead of
        ' "mantua", and HistoricSew18thLateGown repeats it verbatim.
        InsertStepLabelHTML("Make the Pleats", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each pleat as marked on the gown front and back matching the two outer legs.", sBodyText)
        AppendNumberedListItemHTML("Press the pleats in the direction shown.", sBodyText)
        AppendNumberedListItemHTML("Baste along the upper seam to hold them in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make the Bodice Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice lining center back seam as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip to the stitching as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowance as desired.", sBodyText)
        AppendNumberedListItemHTML("Bind or face the remaining raw edges as desired.", sBodyText)
        ' "Apply boning and eyelets for lacing as shown." is appended twice in this row, once
        ' after the back edges and again after the front edges, and each call adds its own list
        ' item.
        AppendNumberedListItemHTML("Apply boning and eyelets for lacing as shown.", sBodyText)
        AppendNumberedListItemHTML("Clean finish, bind, or face the FRONT neckline on the bodice lining.", sBodyText)
        AppendNumberedListItemHTML("Bind or face the center front seam on the bodice lining.", sBodyText)
        AppendNumberedListItemHTML("Apply boning and eyelets for lacing as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice lining front to the bodice lining back along the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the hem on the bodice lining.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' This back block adds corner reinforcement and clipping before the back sequence it
        ' shares with HistoricSewMantua.
        InsertStepLabelHTML("Make the Back", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch a row of reinforcement stitches two inches on each side of the corners at the side/waist intersection.", sBodyText)
        AppendNumberedListItemHTML("Clip the corner diagonally to the stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hem to the yoke seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the two yokes sections together along the center back seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the yoke to the back along the seam line as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances and press the seams up toward the yoke.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The front block ends by finishing the neckline from the shoulder to the waist; the late
        ' variant instead finishes the whole centre front down to the hem.
        InsertStepLabelHTML("Make the Front", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch a row of reinforcement stitches two inches on each side of the corner at the side/waist intersection.", sBodyText)
        AppendNumberedListItemHTML("Clip the corners diagonally to the stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the hemline to the waist as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance at the top of the seam just to the stitching.", sBodyText)
        AppendNumberedListItemHTML("Bind, clean finish, or face the front neckline from the shoulder seam to the waistline seam as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' In this block the skirt sideseams are opened and their top edges gathered or pleated,
        ' and the last item refers ahead to the lining inserted in the block that follows.
        InsertStepLabelHTML("Complete the Gown", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the gown front to the gown back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the gown front to the gown back along the sideseams front armhole to waist as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the skirt sideseams as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Open out the skirt sideseams to expose the remaining raw edges at the top of the skirt sections.", sBodyText)
        AppendNumberedListItemHTML("Gather or pleat tightly along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Bind or finish the raw edges as desired.", sBodyText)
        AppendNumberedListItemHTML("Tack the section to the lining after the lining has been inserted.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Unlike the mantua, the lining is pinned only along the back neckline and then basted
        ' around the armholes.
        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice lining to the gown along the back neckline seam.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the gown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the garment right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Baste the lining to the gown around the armholes.", sBodyText)
        AppendNumberedListItemHTML("Tack the pleats to the bodice lining, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Eight images need seven dividers, placed only between consecutive images.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Pleats")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Bodice Lining")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Bodice Lining")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Back")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown5.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Front")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown6.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Complete Gown")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown7.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Finish Sideseams")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown8.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Attach Lining")
    End Sub
    ''' <summary>
    ''' Late-gown variant: the same pleat, bodice lining, back and lining blocks as
    ''' HistoricSew18thEarlyGown, with its own front block and a completion block that drops the
    ''' skirt sideseam stitching.
    ''' </summary>
    Friend Sub HistoricSew18thLateGown(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Gown"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' From here through the back block the text equals HistoricSew18thEarlyGown item for item,
        ' so edits to one copy need repeating in the other.
        InsertStepLabelHTML("Make the Pleats", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each pleat as marked on the gown front and back matching the two outer legs.", sBodyText)
        AppendNumberedListItemHTML("Press the pleats in the direction shown.", sBodyText)
        AppendNumberedListItemHTML("Baste along the upper seam to hold them in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make the Bodice Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice lining center back seam as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip to the stitching as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowance as desired.", sBodyText)
        AppendNumberedListItemHTML("Bind or face the remaining raw edges as desired.", sBodyText)
        AppendNumberedListItemHTML("Apply boning and eyelets for lacing as shown.", sBodyText)
        AppendNumberedListItemHTML("Clean finish, bind, or face the FRONT neckline on the bodice lining.", sBodyText)
        AppendNumberedListItemHTML("Bind or face the center front seam on the bodice lining.", sBodyText)
        AppendNumberedListItemHTML("Apply boning and eyelets for lacing as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice lining front to the bodice lining back along the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the hem on the bodice lining.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make the Back", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch a row of reinforcement stitches two inches on each side of the corners at the side/waist intersection.", sBodyText)
        AppendNumberedListItemHTML("Clip the corner diagonally to the stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hem to the yoke seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the two yokes sections together along the center back seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the yoke to the back along the seam line as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances and press the seams up toward the yoke.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make the Front", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Here the front is joined to the skirt at the waistline, which the early variant does not
        ' do; the early variant's corner reinforcement and clipping items are absent here.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the gown front to the skirt at the waistline seam matching the markings.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances and clip to the stitching at the circle marking at the side/waist intersection.", sBodyText)
        AppendNumberedListItemHTML("Clean finish, bind, or face the center front seam from the shoulder at neck to the skirt hemline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' This block has two fewer items than the early variant's completion block: the skirt
        ' sideseam stitching and its seam finishing are not listed.
        InsertStepLabelHTML("Complete the Gown", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the gown front to the gown back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the gown front to the gown back along the sideseams front armhole to waist as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Open out the skirt sideseams to expose the remaining raw edges at the top of the skirt sections.", sBodyText)
        AppendNumberedListItemHTML("Gather or pleat tightly along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Bind or finish the raw edges as desired.", sBodyText)
        AppendNumberedListItemHTML("Tack the section to the lining after the lining has been inserted.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice lining to the gown along the back neckline seam.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the gown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the garment right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Baste the lining to the gown around the armholes.", sBodyText)
        AppendNumberedListItemHTML("Tack the pleats to the bodice lining, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Images 1–4 and the last image reuse the 18thEarlyGown files, and only the front,
        ' completion and sideseam pictures come from the 18thLateGown series, so changing a shared
        ' early image changes both guide sheets.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Pleats")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Bodice Lining")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Bodice Lining")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Back")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thLateGown1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Make Front")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thLateGown2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Complete Gown")
        InsertImageDivider()
        ' The Finish Sideseams caption has no label of its own; it pairs with the opened-out
        ' sideseam items inside the completion block.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thLateGown3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Finish Sideseams")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18thEarlyGown8.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "Attach Lining")
    End Sub
    ''' <summary>
    ''' Surcote step: one block labelled Attach the Lining whose items join the back to the yoke,
    ''' followed by one uncaptioned image.
    ''' </summary>
    Friend Sub HistoricSewSurcote4(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Surcote"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam on the back and yoke.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press the seams.", sBodyText)
        ' Third use in this module of the same SetUnitTextPositions pair for ease-stitch spacing,
        ' after HistoricSew15thGownBodice and HistoricSew19thEarlyGown.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the top of the back, as shown.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the yoke to the back pulling up the basting stitches to gather.  Distribute the fullness evenly.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Only the Surcote4 image is placed, with no divider before or after it apart from the one
        ' emitted ahead of the title.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\Surcote4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
