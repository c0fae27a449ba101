' Generates the sewing-instruction section of a guide sheet for one chosen sleeve treatment,
' appending HTML to the caller's text passed ByRef. Every routine follows the same sequence: bump
' the shared global step counter, emit an image divider and a title built from
' udtStyleText.SleeveTreatment, open a numbered-list row, append instruction items, close the row,
' then place one or more pictures found under udtImagePath.GuideSheets. The treatment text and
' udtStyle.SleeveStyle decide which optional items and which pictures appear. Routines whose
' treatment changes the whole sleeve also repeat the ease-stitch and armhole items and finish by
' calling SetInSleeveTreatments; panel-only routines stop after their picture.
Imports DorriVan.modGuideSheets
Imports DorriVan.modHTML
Imports DorriVan.modGSHTML
Module modGSSleeveTreatments

    ''' <summary>
    ''' Step title shared by every routine except SewSleeveTrtBackInsets, which declares a local of
    ''' the same name. Each routine overwrites it before use, so no title carries from one call to
    ''' the next.
    ''' </summary>
    Dim sStepTitle As String
    ''' <summary>
    ''' Image path shared across routines. Where a Select Case chooses the file, a treatment name
    ''' that matches no case leaves this field holding whatever path was assigned last, possibly by
    ''' an earlier routine or an earlier line of the same routine.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Column span handed to every CreateNumberedListRowHTML call in this module, so all
    ''' instruction rows are opened with the same span of three.
    ''' </summary>
    ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the step for treatments sewn into the back dart seam of the sleeve front. Five
    ''' treatment names are recognised; they pair up into three instruction sets (flounce, ruffle,
    ''' wing), but each name has its own picture, so text and picture are chosen by two separate
    ''' Select blocks.
    ''' </summary>
    Friend Sub SewSleeveTrtBackInsets(ByRef sBodyText As String)

        ' This local hides the module-level sStepTitle, so after this routine the module field
        ' still holds the title set by whichever routine wrote it before.
        Dim sStepTitle As String
        ' Starts empty so the path handed to the picture call is defined even when the treatment
        ' matches none of the five picture cases.
        Dim sImagePath As String = ""

        ' Incremented once, before any HTML is produced, so this step counts as a single step
        ' whatever branch runs below.
        giStepCounter = giStepCounter + 1
        ' The title is built from the raw treatment text; for "Back Wing Inset" it reads "Sew Back
        ' Wing Inset Sleeve Treatment".
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        ' Divider, then title, then list row: the same opening order every routine in this module
        ' uses.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Opens the row that EndNumberedListRowHTML closes after the Select; every item appended
        ' in between goes into this one list.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' A treatment name outside these cases still gets both the open and close calls, so the
        ' row is produced with no items in it.
        Select Case udtStyleText.SleeveTreatment
            ' Flounce variants finish the flounce edge first, because the flounce is basted into
            ' the seam and then enclosed when the back is joined.
            Case "Back Flounce Inset", "Dart Seam Flounce"
                AppendNumberedListItemHTML("Finish the outside edge of the flounce as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the flounce to the dart seam of the sleeve front matching the circle markings. Baste in place..", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the sleeve back to the sleeve front along the dart seam and over the flounce.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seam line as shown.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)
            ' Ruffle variants add a lengthwise fold and two basting rows so the ruffle can be
            ' gathered between the circle markings before the dart seam is closed over it.
            Case "Back Ruffle Inset", "Dart Seam Ruffle"
                AppendNumberedListItemHTML("With WRONG SIDES together, fold the ruffle in half lengthwise along the foldine and press.", sBodyText)
                AppendNumberedListItemHTML("Stitch two rows of basting stitches inside the seam allowance along the curved edge.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the ruffle to the dart seam of the sleeve front matching the circle markings.", sBodyText)
                AppendNumberedListItemHTML("Pull up the basting stitches to evenly gather the ruffle between the circle markings.Baste in place.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the sleeve back to the sleeve front along the dart seam and over the ruffle.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seam line as shown.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)
            ' Wing inset has no paired name; its sections are stitched, turned and stacked before
            ' being basted into the lower back dart seam.
            Case "Back Wing Inset"
                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the wing section in half along the center fold line.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the shorter bottom seam line.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam and turn right side out and press.", sBodyText)
                AppendNumberedListItemHTML("Lay two wing sections one on top of the other matching the raw edges.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the wing sections to the lower back dart seam of the sleeve front matching the circle markings. Baste in place.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the sleeve back to the sleeve front along the dart seam and over the ruffle.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seam line as shown.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)
        End Select
        ' Closes the row opened above before any picture is placed.
        EndNumberedListRowHTML(sBodyText)

        '   Include the image
        Select Case udtStyleText.SleeveTreatment
            ' Each name maps to its own picture, unlike the text branches, where two names share
            ' one set of items. Example: "Dart Seam Ruffle" gets the ruffle items above and
            ' DartSeamRuffle.png here.
            Case "Back Flounce Inset"
                sImagePath = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\BackFlounceInset.png"
            Case "Back Ruffle Inset"
                sImagePath = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\BackRuffleInset.png"
            Case "Back Wing Inset"
                sImagePath = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\BackWingInset.png"
            Case "Dart Seam Flounce"
                sImagePath = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\DartSeamFlounce.png"
            Case "Dart Seam Ruffle"
                sImagePath = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\DartSeamRuffle.png"
        End Select
        ' Called with an empty caption and without sBodyText, so the picture is not added through
        ' the ByRef text this routine builds.
        PlaceImageWithCaptionAboveHTML(sImagePath, String.Empty)

    End Sub

    ''' <summary>
    ''' Writes the step for a sleeve finished with a band, trimmed with a flounce or ruffle, and
    ''' then set into the armhole. Items run in sewing order: optional cap darts, ease stitching,
    ''' underarm seam, band, trim, armhole insertion. Two pictures follow, the shared ease picture
    ''' and the treatment picture, before SetInSleeveTreatments runs.
    ''' </summary>
    Friend Sub SewSleeveTrtBands(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The ease note is written before the numbered row opens, so it sits between the title and
        ' the first instruction rather than inside the list.
        InsertGSNoteHTML("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only three-piece straight sleeves get the cap-dart item; for any other style the list
        ' begins with ease stitching.
        Select Case udtStyle.SleeveStyle
            Case SleeveStyle.StraightThreePiece
                AppendNumberedListItemHTML("Stitch the darts at the sleeve cap and press to one side.", sBodyText)
        End Select
        ' SetUnitTextPositions receives two alternate forms of the measurement, a fraction and a
        ' decimal, and the text it returns is spliced into the sentence; the same pattern is used
        ' for every measurement in this module.
        AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
        AppendNumberedListItemHTML("Stitch the underarm seam along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)

        ' Band items are added for every treatment that reaches this routine, after the underarm
        ' seam and before the optional trim.
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the sleeve band in half matching the short sides and stitch along the short seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam flat.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the upper seam of the band to the lower seam of the sleeve.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the band along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)

        ' Trim items follow the band because the trim is sewn to the band's lower seam; a
        ' treatment name not listed here yields band-only instructions.
        Select Case udtStyleText.SleeveTreatment
            Case "Band with Flounce"
                AppendNumberedListItemHTML("Finish the outer edge of the flounce as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the flounce in half matching the short seams and stitch along the short seam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                ' Matching the flounce seam to the sleeve underarm seam keeps all the short seams
                ' aligned at one point around the sleeve.
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the flounce the lower seam of the band matching the flounce seam with the sleeve underarm seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch around the flounce along the seam line.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam up.", sBodyText)
            ' Ruffle differs from flounce by basting one long edge and gathering it to fit the
            ' band, and by hemming the ruffle after its short seam is closed.
            Case "Band with Ruffle"
                AppendNumberedListItemHTML("Stitch two rows of basting stitches along one long seam of the ruffle.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the ruffle in half matching the short seams and stitch along the short seam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                AppendNumberedListItemHTML("Finish the ruffle hem as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the seam with the basting stitches to the lower seam of the band matching the ruffle seam with the sleeve undearm seam.", sBodyText)
                AppendNumberedListItemHTML("Pull up the basting stitches to fit the ruffle to the band and pin.", sBodyText)
                AppendNumberedListItemHTML("Stitch around the ruffle along the seam line.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam up.", sBodyText)
        End Select

        ' Armhole insertion ends the list in every routine here that sets the sleeve in, with the
        ' same wording, and always comes after the sleeve itself is complete.
        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pin the sleeve to the bodice at the ease markings.  Do not pin the front rectangle and back circle markings as they are part of the sleeve cap ease.   Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)

        ' Second measurement pair for the offset of the second stitching row, formed the same way
        ' as the ease-stitch distance.
        AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        '   Insert image
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
        ' The generic ease picture is placed first, matching the ease-stitch and armhole items in
        ' the list.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' A second divider separates the ease picture from the treatment picture.
        InsertImageDivider()
        ' Only the two named band treatments set a new path; any other name leaves sImageName at
        ' the ease picture path assigned just above.
        Select Case udtStyleText.SleeveTreatment
            Case "Band with Flounce"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\BandFlounce.png"
            Case "Band with Ruffle"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\BandRuffle.png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' Called last, after both pictures; the panel-only routines in this module never call it.
        SetInSleeveTreatments()

    End Sub

    ''' <summary>
    ''' Writes the chevron step: one fixed list with no treatment or style branches, followed by one
    ''' fixed picture and no armhole items.
    ''' </summary>
    Friend Sub SewSleeveTrtChevron(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Reinforcement comes before clipping because the clip goes only to the stitching, which
        ' must already exist.
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners on each chevron as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the chevron sections together and stitch along the seam lines.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        '   Insert image
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\chevron.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Writes the step for an inset sewn into an opening between the upper and lower sleeve.
    ''' "Teardrop Inset" and "Diamond Inset" share one list except for a stay-stitch item for the
    ''' teardrop's curves.
    ''' </summary>
    Friend Sub SewSleeveTrtDiamondInsets(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners on the upper and lower sleeves sleeve as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
        ' Only the teardrop shape adds stay stitching, placed after the corners are clipped and
        ' before the pieces are joined; the diamond goes straight to joining.
        Select Case udtStyleText.SleeveTreatment
            Case "Teardrop Inset"
                AppendNumberedListItemHTML("Stay stitch the curves and clip carefully to the stay stitching as shown.", sBodyText)
        End Select
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the upper sleeve to the lower sleeve.  Stitch along the right and left seam lines.", sBodyText)
        AppendNumberedListItemHTML("Finish seams as desired and press.", sBodyText)
        AppendNumberedListItemHTML("Pin the inset to the sleeve and stitch around the inset along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Finish seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        '   Insert image
        Select Case udtStyleText.SleeveTreatment
            ' Picture choice mirrors the text branch; a name other than these two keeps the
            ' previous sImageName value.
            Case "Teardrop Inset"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\TeardropInsets.png"
            Case "Diamond Inset"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\DiamondInsets.png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Writes the step for a sleeve whose lower part is a separate flared piece joined to the upper
    ''' sleeve, then sets the whole sleeve into the armhole. There are no treatment-name branches;
    ''' only the sleeve style changes the list, by adding the cap-dart item.
    ''' </summary>
    Friend Sub SewSleeveTrtFlaredSlit(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Same cap-dart condition as the other routines that set the sleeve in.
        Select Case udtStyle.SleeveStyle
            Case SleeveStyle.StraightThreePiece
                AppendNumberedListItemHTML("Stitch the darts at the sleeve cap and press to one side.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the sleeve in half matching the underarm seams and stitch along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Finish seams as desired and press.", sBodyText)
        ' Lower sleeve edges are finished before it is joined to the upper sleeve, since the short
        ' edges form the open slit.
        AppendNumberedListItemHTML("Finish the two short seams and the hemline line on the lower sleeve as desired.  Lower sleeve can be lined, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lower sleeve to the upper sleeve matching the marking symbols and stitch along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Finish seams as desired and press.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pin the sleeve to the bodice at the ease markings.  Do not pin the front rectangle and back circle markings as they are part of the sleeve cap ease.   Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)

        AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        '   Insert image
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        ' Both picture paths in this routine are fixed, so it never depends on an earlier
        ' sImageName value.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\flaredslit.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' Ends with SetInSleeveTreatments, as every routine that includes the armhole items does.
        SetInSleeveTreatments()

    End Sub

    ''' <summary>
    ''' Writes the step for a panel inset into the sleeve, either pleated or gathered. Pleats get
    ''' two labelled sub-lists, each in its own numbered row; gathers use a single row. Both
    ''' branches leave one row open, so the shared final item and EndNumberedListRowHTML after the
    ''' Select complete whichever row is current.
    ''' </summary>
    Friend Sub SewSleeveTrtFrontInsets(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyleText.SleeveTreatment
            Case "Inset Pleats"

                ' The labels split pleat work into two headed parts; the first row is closed
                ' inside this branch before the second label is written.
                InsertStepLabelHTML("Stitch Pleats", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("See the Glossary on stitching pleats.", sBodyText)
                ' The note is written while the numbered row is still open, so it lands inside the
                ' pleat list rather than above it.
                InsertGSNoteHTML(" Pleats can be sewn and pressed as knife pleats or box pleats, as desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                ' This second row stays open past End Select; the common item and the close call
                ' below finish it.
                InsertStepLabelHTML("Complete the Insets", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners on the sleeve and inset panel as shown.", sBodyText)
                AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the inset panel to the sleeve and stitch along the the three seamlines as shown.", sBodyText)

            ' Gathers use no step labels and put every item, including the basting rows, in one
            ' row.
            Case "Inset Gathers"

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners on the sleeve and inset panel as shown.", sBodyText)
                AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
                AppendNumberedListItemHTML("Stitch two rows of basting stitches along one long seam line just to each corner.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the inset panel to the sleeve.", sBodyText)
                AppendNumberedListItemHTML("Pull the basting stitches up to match the inset panel with the sleeve seam and stitch along the three seam lines as shown.", sBodyText)

        End Select
        ' Shared last item for both inset types, appended to whichever row is open at this point.
        AppendNumberedListItemHTML("Finish the seams as desired and press toward the inset panel.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        '   Insert image
        Select Case udtStyleText.SleeveTreatment
            ' Each inset type has its own picture; an unmatched name keeps the previous sImageName
            ' value.
            Case "Inset Pleats"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\InsetPleats.png"
            Case "Inset Gathers"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\InsetGathers.png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Writes the step for a sleeve with a gathered puff section between the sleeve and a folded
    ''' band, then sets it into the armhole. Items follow a fixed order: sleeve underarm seam, puff
    ''' joined to sleeve, band joined to puff, then the armhole items.
    ''' </summary>
    Friend Sub SewSleeveTrtLowPuff(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case udtStyle.SleeveStyle
            Case SleeveStyle.StraightThreePiece
                AppendNumberedListItemHTML("Stitch the darts at the sleeve cap and press to one side.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
        AppendNumberedListItemHTML("Stitch the underarm seam along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)

        ' Both long puff edges are basted before its short seam is closed, since both are gathered
        ' later, one to the sleeve and one to the band.
        AppendNumberedListItemHTML("Stitch two rows of basting stitches along top and bottom seams of the puff section just to the underarm seam lines.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the puff section in half matching the short sides and stitch along the short seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam flat.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the upper seam of the puff to the lower seam of the sleeve matching the underarm seams.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches to fit the puff section to the sleeve and pin.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the puff section along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)

        ' The band is seamed and its lower edge pressed before the puff is attached; its final
        ' fold covers the gathered seam.
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the sleeve band in half matching the short sides and stitch along the short seam line.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam flat.", sBodyText)
        AppendNumberedListItemHTML("With WRONG SIDES together, fold up the lower edge of the band along the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the lower seam of the puff section to the band matching the underarm seams.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches to fit the puff section to the band and pin.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the puff section along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press the seam down.", sBodyText)
        AppendNumberedListItemHTML("Fold the band in half up over the gathered seam and press.  Stitch in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pin the sleeve to the bodice at the ease markings.  Do not pin the front rectangle and back circle markings as they are part of the sleeve cap ease.   Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)

        AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        '   Insert image
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        ' Fixed file name, so this routine does not depend on an earlier sImageName value.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\lowpuff.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        SetInSleeveTreatments()

    End Sub

    ''' <summary>
    ''' Writes the step for a sleeve whose upper and lower pieces meet along a shaped seam.
    ''' "Pointed" and "Stepped" share reinforce-and-clip items; "Rounded" adds a staystitch item for
    ''' curves. Any other name skips straight to the two joining items, which every treatment gets.
    ''' </summary>
    Friend Sub SewSleeveTrtPointed(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case udtStyleText.SleeveTreatment
            Case "Pointed", "Stepped"
                AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners on the upper and lower sleeves sleeve as shown.", sBodyText)
                AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
            Case "Rounded"
                AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the corners on the upper and lower sleeves sleeve as shown.", sBodyText)
                AppendNumberedListItemHTML("Clip diagonally into each corner just to the stitching.", sBodyText)
                AppendNumberedListItemHTML("Staystitch curved seams and clip just to the stay stitching.", sBodyText)
        End Select
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the upper sleeve to the lower sleeve and stitch along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Each of the three names has its own picture even though two share instructions. Example:
        ' "Stepped" gets the Pointed items plus stepped.png.
        Select Case udtStyleText.SleeveTreatment
            Case "Pointed"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\pointed.png"
            Case "Rounded"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\rounded.png"
            Case "Stepped"
                sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\stepped.png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Writes the step for a faced opening at the lower sleeve finished with a tie, then sets the
    ''' sleeve into the armhole. There are no treatment-name branches; only the cap-dart item
    ''' depends on sleeve style.
    ''' </summary>
    Friend Sub SewSleeveTrtTieOpening(ByRef sBodyText As String)

        '   Set the step number and title
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.SleeveTreatment & " Sleeve Treatment"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case udtStyle.SleeveStyle
            Case SleeveStyle.StraightThreePiece
                AppendNumberedListItemHTML("Stitch the darts at the sleeve cap and press to one side.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        ' Facing work comes before the underarm seam, while the sleeve is still flat, and the tie
        ' is built before the sleeve is folded.
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the facing to the sleeve matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line.  Stitch reinforcement stitches on each side of the point.", sBodyText)
        AppendNumberedListItemHTML("Clip carefully to the point.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn the facing to the inside of the sleeve and press.  Top stitch if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the tie facing to the tie matching the marking symbols and stitch along the seam line leaving the seam open between the filled circle markings.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowances to the filled circle markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, turn right side out and press.  Top stitch if desired.", sBodyText)
        AppendNumberedListItemHTML("Fold one of the remaining raw edges to the inside of the tie along the seam line and press.", sBodyText)
        ' The underarm seam is sewn only after the facing and tie are prepared; the tie is
        ' attached after the sleeve is turned right side out.
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the sleeve in half lengthwise matching the underarm seams.  Stitch along the underarm seam line.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the sleeves RIGHT SIDE out.", sBodyText)
        ' The loose tie ends fall over the faced opening, so the tie is stitched only between the
        ' filled circle markings.
        AppendNumberedListItemHTML("Pin the tie to the lower edge of the sleeve matching the circle markings to the sleeve underam and the filled circle markings.  The tie ends should be loose between the faced opening.", sBodyText)
        AppendNumberedListItemHTML("Stitch between the filled circle markings being careful not to catch the seam allowance that is pressed to the inside of the tie.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press them down inside the opening.  Slip stitch to close the opening.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pin the sleeve to the bodice at the ease markings.  Do not pin the front rectangle and back circle markings as they are part of the sleeve cap ease.   Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)

        AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        '   Insert image
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        ' Fixed treatment picture, placed after a divider following the ease picture, as in the
        ' other routines that set the sleeve in.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SLEEVETREATMENTS\TieOpening.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' Last call of the routine, as in the other routines that include the armhole items.
        SetInSleeveTreatments()

    End Sub

End Module
