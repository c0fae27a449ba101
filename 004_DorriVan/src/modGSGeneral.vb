''' <summary>
''' The fields below are module-level and shared by every sub. Each sub assigns the image names it
''' uses before placing them, so a value left over from an earlier step never reaches the page.
''' </summary>
Module modGSGeneral
    ''' <summary>
    ''' Holds the image for steps with one picture. sImageName1 and sImageName2 hold the pair for
    ''' two-picture steps.
    ''' </summary>
    Dim sImageName As String
    Dim sImageName1 As String
    Dim sImageName2 As String

    Dim sStepTitle As String
    Dim sFNeck As String
    Dim sFStyle As String

    ''' <summary>
    ''' The column span passed to every numbered list row in this module. Changing it changes the
    ''' layout of every step here.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    Friend Sub SewBiasPlacket(ByRef sBodyText As String)
        ' SUB: SewBiasPlacket()
        ' Inserts the steps for sewing the bias binding placket used at the garment back opening
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        ' Set title and increment counter.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Bias Placket"

        ' HTML equivalent.
        ' Begin new row.
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' Add instruction to table in HTML.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("To reinforce the opening, machine stitch along the marking lines with small stitches.", sBodyText)
            AppendNumberedListItemHTML("Slash down the center of the opening to but not through the machine stitches.", sBodyText)
            ' Both arguments state the same allowance in two units, 1/4 and 0.6 (0.25 × 2.54 =
            ' 0.635). Keep them in step when editing either.
            AppendNumberedListItemHTML("With RIGHT side of bias binding to WRONG side of the garment, align the reinforcement stitches along a " & SetUnitTextPositions("1/4", "0.6") & " seam allowance on the bias binding and stitch.", sBodyText)
            AppendNumberedListItemHTML("Turn under " & SetUnitTextPositions("1/4", "0.6") & " on the other long edge of the bias binding and stitch it over the seam on the RIGHT side.", sBodyText)
            AppendNumberedListItemHTML("Fold the bias binding in half and stitch diagonally across the upper end.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            ' The two placket images are placed in order with a divider between them, and this
            ' order matches the listed steps.
            sImageName = udtImagePath.GuideSheets & "GENERAL\BiasPlacket1.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "")
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "GENERAL\BiasPlacket2.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    Friend Sub SewPleats(ByRef sBodyText As String)
        ' SUB: SewPleats()
        ' Inserts the steps for sewing the pleats at the garment front for the Strapped Scoop style
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        ' Set title and increment counter.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Pleats"

        ' HTML equivalent.
        ' Begin new row.
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' Add instruction to table in HTML.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Fold, baste, and press the pleats as desired.", sBodyText)
            AppendNumberedListItemHTML("Baste pleats along top seam or topstitch, as desired.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            ' The glossary pleat images are shared with the glossary, not stored in GENERAL.
            sImageName1 = udtImagePath.GuideSheets & "GLOSSARY\KnifePleats.png"
            sImageName2 = udtImagePath.GuideSheets & "GLOSSARY\BoxPleats.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Knife Pleats", "Box or Inverted Pleats")

    End Sub

    Friend Sub MakeStyleStraps(ByRef sBodyText As String)
        ' SUB: MakeStyleStraps()
        ' Inserts the steps for sewing the strapps to the garment depending on the front style
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        Dim StrapStyle As String

        ' Both values feed the attach-image file name built near the end of this sub.
        sFStyle = GetGSFrontStyle()
        sFNeck = GetGSFNeckAbbr()

        ' Force style variations that do not have a Front Style value in the table or have split values to use
        ' a style where those can be combined.
        If udtStyleText.UStyle = "Bra Top" Then
            ' This override must run before the Select Case below. Otherwise a Bra Top would get
            ' the plain title and keep its neck abbreviation in the image name.
            sFStyle = "Bandeau"
        End If

        ' Counted once per call, whichever style path is taken below.
        giStepCounter = giStepCounter + 1
        ' Changed title and instructions depending on the front bodice.
        Select Case sFStyle
            Case "Bandeau", "Body Shaper"
                ' These styles don't use straps.
                sFNeck = ""
                ' Bandeau, Body Shaper and forced Bra Top styles get the optional title but the
                ' same instructions.
                sStepTitle = "Sew Straps - OPTIONAL"
            Case "StrappedScoop"
                ' If the Scoop is too shallow, you can have one StrappedScoop and one Scoop pattern piece
                ' by using the GarmentType of 159.
                If udtStyleText.BodiceStyle = "Spaghetti Strap" Then sFNeck = "Knit"
                sStepTitle = "Sew Straps"
            Case Else
                sStepTitle = "Sew Straps"
        End Select

        ' Begin new row.
        InsertImageDivider()
        ' Insert title.
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Stretch warning, if any.
        If Not udtSetting.StretchType < 0 Then InsertGSNoteHTML("Use a narrow zigzag stitch to add stretch and strengthen the seam.", sBodyText)
        ' This follows the zigzag note, which is written for any StretchType of zero or more. So 0
        ' gives one note, a positive value gives both notes, and a negative value gives none.
        If udtSetting.StretchType > 0 Then InsertGSNoteHTML("Use a serger, overlock, or narrow zigzag stitch.  The straight stitch is not recommended for stretchy fabrics.", sBodyText)

        ' Copied before the select because the select rewrites udtStyleText.StrapStyle.
        StrapStyle = udtStyleText.StrapStyle
        Select Case StrapStyle
            Case "Shaped"
                udtStyleText.StrapStyle = "Shaped"
                ' Add instructions to table in HTML.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the strap lining to the strap.", sBodyText)
                AppendNumberedListItemHTML("Position a rectangle of padding behind the shaped section, if desired.", sBodyText)
                AppendNumberedListItemHTML("Stitch around the strap leaving an opening for turning.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowance and cut the corners diagonally.", sBodyText)
                AppendNumberedListItemHTML("Trim the padding close to the stitching line.", sBodyText)
                AppendNumberedListItemHTML("Before turning, open out the seam allowances and press one side back along the stitching lines with the tip of the iron on all sides.", sBodyText)
                AppendNumberedListItemHTML("Using a loop turner, bodkin, or bobby pin, turn the strap right side out and press.", sBodyText)
                AppendNumberedListItemHTML("Stitch the opening closed and top stitch, if desired.", sBodyText)
                AppendNumberedListItemHTML("Attach strap adjusters as described below, if desired.", sBodyText)
                AppendNumberedListItemHTML("Pin the straps to the desired location on the front and back.", sBodyText)
                AppendNumberedListItemHTML("Try the garment on and adjust the length of the straps, as necessary.", sBodyText)
                AppendNumberedListItemHTML("Stitch the straps in place.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                ' Any value other than "Shaped", including an empty one, is written back as
                ' "Straight" into the shared udtStyleText. The select below and any later reader
                ' of StrapStyle therefore only see "Shaped" or "Straight".
                udtStyleText.StrapStyle = "Straight"
                ' Add instructions to table in HTML.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Apply interfacing to straps, if desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, fold the strap in half lengthwise.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the long seam line and across one short end.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowance and cut the corner diagonally.", sBodyText)
                AppendNumberedListItemHTML("Before turning, open out the seam allowance and press one side back along the stitching line with the tip of the iron.", sBodyText)
                AppendNumberedListItemHTML("Using a loop turner, bodkin, or bobby pin, turn the strap right side out.", sBodyText)
                AppendNumberedListItemHTML("Trim off the close end.", sBodyText)
                AppendNumberedListItemHTML("Position the seamline down the center of the strap and press.", sBodyText)
                AppendNumberedListItemHTML("Attach strap adjusters as described below, if desired.", sBodyText)
                AppendNumberedListItemHTML("Pin the straps to the desired location on the front and back.", sBodyText)
                AppendNumberedListItemHTML("Try the garment on and adjust the length of the straps, as necessary.", sBodyText)
                AppendNumberedListItemHTML("Stitch the straps in place.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' Reads the normalized value, so only "Shaped" selects the shaped image.
        Select Case udtStyleText.StrapStyle
            Case "Shaped"
                sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeStrapsShaped.png"
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeWovenStraps.png"
        End Select

        ' Force style variations that do not have a Front Style value in the table or have split values to use
        ' a style where those can be combined.
        Select Case udtStyleText.UStyle
            ' For a Sundress, garment type 100 always uses the straight-neck image, whatever the
            ' front style.
            Case "Sundress"
                If giGarmentType = 100 Then
                    sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachStraightNeckStraps.png"
                Else
                    ' Builds the name from sFStyle and sFNeck. For example, "StrappedScoop" with
                    ' "Knit" gives "AttachStrappedScoopKnitStraps.png", so every style and neck
                    ' pair reaching here needs a matching image file.
                    sImageName2 = udtImagePath.GuideSheets & "GENERAL\Attach" & sFStyle & sFNeck & "Straps.png"
                End If
            ' These styles use one fixed image and ignore sFStyle and sFNeck.
            Case "Playsuit", "Bib Top"
                sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachStraightCleanFinishStraps.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "GENERAL\Attach" & sFStyle & sFNeck & "Straps.png"
        End Select

        ' Empty captions place the two images without text.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

    End Sub

    Friend Sub MakeAdjustableStraps(ByRef sBodyText As String)
        ' SUB: MakeAdjustableStraps()
        ' Inserts the steps for sewing the adjustable straps for some costume styles
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        ' Set title and increment counter.
        giStepCounter = giStepCounter + 1
        ' Counted once per call.
        sStepTitle = "Adjustable Straps - OPTIONAL"

        ' HTML equivalent.
        ' Begin new row.
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' Stretch warning, if any.
            InsertGSNoteHTML("Use a narrow zigzag stitch to secure the ends of the straps.", sBodyText)
            ' Add instructions to table in HTML.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Attach the ring to the garment.", sBodyText)
            AppendNumberedListItemHTML("Thread one end of a strap up through the bottom of a slider, over the center bar, and down through the other side of the slider.", sBodyText)
            ' 1 and 2.5 form a matched pair (1 × 2.54 = 2.54). Change both together.
            AppendNumberedListItemHTML("Fold one end over about " & SetUnitTextPositions("1", "2.5") & " and topstitch to secure.", sBodyText)
            AppendNumberedListItemHTML("Slide the loose end of the strap through the ring attached to the garment making certain that the back side of the strap is to the back side of the ring attachment.", sBodyText)
            AppendNumberedListItemHTML("Feed the loose end of the strap up through the slider and over the center bar and down through the other side.", sBodyText)
            AppendNumberedListItemHTML("Stitch the loose end of the strap to the front of the garment.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            sImageName = udtImagePath.GuideSheets & "GENERAL\StrapAdjusters.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    Friend Sub MakeSundressTie(ByRef sBodyText As String)
        ' SUB: MakeSundressTie()
        ' Inserts the steps for making and attaching the belt for the sundress
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        ' Set title and increment counter.
        sStepTitle = "Sew Sundress Tie"
        ' Counted once per call.
        giStepCounter = giStepCounter + 1
        ' HTML equivalent.
        ' Begin new row.
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' Add instructions to table in HTML.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, fold tie in half lengthwise.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the long seam line and both short ends leaving and opening for turning along the long side.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowance and turn right side out and press.", sBodyText)
            AppendNumberedListItemHTML("Stitch the opening closed and top stitch, if desired.", sBodyText)
            AppendNumberedListItemHTML("Thread the tie through the bodice casing and tie.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            ' The same image is used by SewBelt.
            sImageName = udtImagePath.GuideSheets & "GENERAL\MakeBelt.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    Friend Sub MakeHalterTies(ByRef sBodyText As String)
        ' SUB: MakeHalterTies()
        ' Inserts the steps for making the halter ties and attaching them to the garment front
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        ' Set title and increment counter.
        sStepTitle = "Make and Attach Ties"
        ' Counted once per call.
        giStepCounter = giStepCounter + 1

        sFNeck = GetGSFNeckAbbr()

        ' HTML equivalent.
        ' Begin new row.
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' Add instruction to table in HTML.
            InsertGSNoteHTML("The halter with straight vee neck is shown in the diagrams.  Steps to complete the other variations are the same but will look slightly different from the illustrations.", sBodyText)
            InsertGSNoteHTML("You can choose to use the ties that draft with this style or substitute ribbon or other trim.", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch tie ends as shown.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances, clip corners diagonally, and turn right side out and press.", sBodyText)
            AppendNumberedListItemHTML("Pin the tie ends to the halter front and baste in place.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            Select Case giGarmentType
                Case 11
                    sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeHalterTies.png"
                    sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachHalterTies.png"
                Case Else
                    sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeHalterTies.png"
                    sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachHalterTies.png"
            End Select
            ' Empty captions place the two images without text.
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

    End Sub

    Friend Sub MakeSurpliceBelt(ByRef sBodyText As String)
        ' SUB: MakeSurpliceBelt()
        ' Inserts the steps for making and attaching the belt for the style
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        ' HTML equivalent.
        ' Begin new row.
        sStepTitle = "Make and Attach Belt"
            ' Counted once per call, after the title is set and before the row is begun.
            giStepCounter = giStepCounter + 1
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' Add instructions to table in HTML.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch around belt as shown, as shown leaving one short end open for turning.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances, clip corners diagonally, and turn right side out and press.", sBodyText)
            AppendNumberedListItemHTML("Pin one belt section to the RIGHT front neckline at center front and baste in place.", sBodyText)
            AppendNumberedListItemHTML("Pin the other belt section to the LEFT front sideseam and baste in place.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

        ' The strap-making image is reused for the belt because the belt is sewn the same way.
        sImageName1 = udtImagePath.GuideSheets & "GENERAL\MakeWovenStraps.png"
        sImageName2 = udtImagePath.GuideSheets & "GENERAL\AttachSurpliceBelt.png"

        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

    End Sub

    Friend Sub SewBelt(ByRef sBodyText As String)
        ' SUB: SewBelt()
        ' Inserts the steps for making the belt
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        ' Set title and increment counter.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Belt"

        ' HTML equivalent.
        ' Begin new row.
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' This is the only sub here that adds an empty step label after the title.
            InsertStepLabelHTML(String.Empty, sBodyText)

            ' Add instructions to table in HTML.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, fold belt in half lengthwise.", sBodyText)
            AppendNumberedListItemHTML("Stitch both short ends and the long side of the belt leaving an opening for turning.", sBodyText)
            AppendNumberedListItemHTML("Trim the seams and cut the corners diagonally.", sBodyText)
            AppendNumberedListItemHTML("Turn right side out and press.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            ' The folder name differs in case from "GENERAL" used elsewhere. Windows file paths
            ' ignore case, so it points to the same folder.
            sImageName = udtImagePath.GuideSheets & "General\MakeBelt.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    Friend Sub SewSkirtPantsLining(ByRef sBodyText As String)
        ' SUB: SewSkirtPantsLining()
        ' Inserts the steps for sewing the skirt and pants lining to the garment
        ' Parameters: sBodyText - string of steps added to Step Instructions Sheet
        ' Calls: PlaceImageWithCaptionAbove(), PlaceImagesTwoWithCaption(), InsertStepTitle(), CreateNumberedListRow(),
        '        AppendNumberedListItem(), EndNumberedListRow()
        ' Called by:   CreateStepHTML()

        Dim sGarmentType As String
        Dim sLClosureAbbr As String
        Dim sLClosure As String

        ' The returned text picks the seam steps below and also forms the upper-cased image file
        ' name.
        sGarmentType = GetGSGarmentType()
        sLClosureAbbr = GetGSLowerClosureAbbr()
        ' Starts empty so a closure code not listed below adds no suffix to the image name.
        sLClosure = ""

        ' Set title and increment counter.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Lining"

        ' HTML equivalent.
        ' Begin new row.
            InsertImageDivider()
            ' Insert title.
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' Add instruction to table in HTML.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

            ' A garment type other than "Pants" or "Skirt" gets only the common steps below, with
            ' no seam step before them.
            Select Case sGarmentType
                Case "Pants"
                    Select Case udtStyle.LClosure
                        ' Codes 3, 8 and 9 share one centre-front step and image. Any code other
                        ' than 3, 6, 7, 8 or 9 adds no closure-specific step but still gets the
                        ' common steps below.
                        Case 3, 8, 9 '"Front Zipper", "Fly Front", "Zipper Fly Front"
                            sLClosure = "CF"
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining center front seam from the crotch point to the zipper marking and back stitch.", sBodyText)
                        Case 6 ' "Back Zipper"
                            sLClosure = "CB"
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining center back seam from the crotch point to the zipper marking and back stitch.", sBodyText)
                        Case 7 ' "Side Zipper"
                            sLClosure = "Sideseam"
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining LEFT sideseam from the hemline to the zipper marking and back stitch.", sBodyText)
                    End Select
                    ' These steps are added for every pants closure, including codes with no
                    ' matching case above.
                    AppendNumberedListItemHTML("Reinforce the crotch curve to the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance at the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Trim the crotch seam allowances and clip the curves.", sBodyText)
                ' Skirt steps start at the hemline, and no crotch steps are added.
                Case "Skirt"
                    Select Case udtStyle.LClosure
                        Case 3, 8, 9 '"Front Zipper", "Fly Front", "Zipper Fly Front"
                            sLClosure = "CF"
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining center front seam from the hemline to the zipper marking and back stitch.", sBodyText)
                        Case 6 ' "Back Zipper"
                            sLClosure = "CB"
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining center back seam from the hemline to the zipper marking and back stitch.", sBodyText)
                        Case 7 ' "Side Zipper"
                            sLClosure = "Sideseam"
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining LEFT sideseam from the hemline to the zipper marking and back stitch.", sBodyText)
                    End Select
                    ' Added for every skirt closure.
                    AppendNumberedListItemHTML("Clip the seam allowance at the zipper marking.", sBodyText)
            End Select
            ' This step and the ones after it are added for every garment type and closure.
            AppendNumberedListItemHTML("Press the seam open along the seamline above the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Complete the remainder of the lining in the same manner as the garment.", sBodyText)
            AppendNumberedListItemHTML("With WRONG sides together, insert the lining into the garment matching the waistline raw edges, centers, and sideseams.", sBodyText)
            AppendNumberedListItemHTML("Baste around the waistline to secure.", sBodyText)
            AppendNumberedListItemHTML("Slip stitch lining around the zipper tape.", sBodyText)
            ' The pair is one length in two unit forms. 1/2 matches 1.25 rounded (0.5 × 2.54 =
            ' 1.27), so change both together.
            AppendNumberedListItemHTML("Hem lining " & SetUnitTextPositions("1/2", "1.25") & " shortern than garment.", sBodyText)
            AppendNumberedListItemHTML("Tack lining to sideseams and center seams.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        ' The garment type is upper-cased and joined with the closure suffix. For example, "Pants"
        ' with closure 6 gives "CLOSURES\PANTSLiningCB.png", and an unmatched closure gives
        ' "PANTSLining.png". ToUpper needs sGarmentType to be non-Nothing.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\" & sGarmentType.ToUpper & "Lining" & sLClosure & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

End Module
