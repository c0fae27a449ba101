''' <summary>
''' Builds the printed sewing instructions for a set of historic underpinnings, such as crinolines,
''' hoops, a farthingale, a panier and several bustles. Each public sub writes one complete step
''' into a caller-owned text that is passed ByRef. A sub advances the shared step counter, stores
''' its heading in the module field sStepTitle, writes a divider and the title, and then writes each
''' section as a label followed by one numbered-list row (Create, several Appends, End). It finishes
''' by placing one or more illustrations whose paths it builds in the module field sImageName.
''' Measurements inside sentences come from SetUnitTextPositions, which takes a pair of values for
''' the same length. Apart from SewInseamPlacket, which can hand the whole step to
''' WTDCleanFinishCenterPlacket, the subs never call each other, so the caller decides which steps
''' appear and in what order.
''' </summary>
Friend Module modGSHistoricPetticoats
    ''' <summary>
    ''' Passed as the second argument of every CreateNumberedListRowHTML call in this module, so
    ''' changing it changes every list row these steps produce. It is held as text ("3"), not as a
    ''' number, because that is how the helper receives it.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Writes the crinoline step: six labelled sections, each one numbered-list row, followed by
    ''' six images. sBodyText is ByRef, and every text helper receives it, so each heading and item
    ''' is appended to the caller's string in exactly the order of the calls below. Moving a call
    ''' moves that text in the output.
    ''' </summary>
    Friend Sub SewCrinoline(ByRef sBodyText As String)
        ' Advanced once, before anything for this step is written. A caller that runs several of
        ' these subs in sequence gets one increment per step.
        giStepCounter = giStepCounter + 1
        ' sStepTitle is a module-level field shared by every sub here, and each step overwrites it
        ' before use. Its value therefore only reflects the step currently being written.
        sStepTitle = "Sew Crinoline"
        ' Takes no sBodyText argument, so the divider is not written into the caller's string
        ' through this parameter. Every step opens this way, which gives one divider in front of
        ' each step title.
        InsertImageDivider()
        ' The heading goes in before any section label. Sections written afterwards therefore
        ' appear under this step's title.
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A section label comes before the list row it names. Every labelled section in this
        ' module follows this label, Create, Append..., End pattern.
        InsertStepLabelHTML("Make Plackets", sBodyText)
        ' Opens the list row for this section, and the End call four lines later closes it. Each
        ' Create in this module is closed by its own End before the next label or image, and new
        ' sections should keep that pairing.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' SetUnitTextPositions gets the same length in two forms. The second value is about 2.54
        ' times the first, rounded (1 → 2.5 here, 1 1/2 → 4 and 5 → 13 below). Its result is
        ' spliced into the middle of the sentence, so the surrounding text carries its own leading
        ' and trailing spaces.
        AppendNumberedListItemHTML("Stitch reinforcement stitches for " & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle marking below the placket on the side panels and the front.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the placket on both sides of the side panel and both sides of the front.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' These seams come after the plackets because the first item stitches only up to the same
        ' rectangle marking that the placket section reinforced and clipped.
        InsertStepLabelHTML("Stitch Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the side to the front matching the rectangle markings and stitch from the hem to the rectangle marking.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the side to the back along the seam lines and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press all seams toward the back and top stitch or zig zag stitch the seam allowances down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The items in this section assume the tape runs from one side of center back around to
        ' the other. That is why the next two sections finish the center back seam and then thread
        ' the boning through the overlap.
        InsertStepLabelHTML("Apply Bias Tape", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the hemline.", sBodyText)
        AppendNumberedListItemHTML("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        ' Spread over three physical lines with line continuations, but it is one string
        ' expression. The 1/8 and 0.25 pair (0.125 × 2.54 ≈ 0.32, given as 0.25) is placed between
        ' the two literal halves.
        AppendNumberedListItemHTML("On one side of center back pin the short end of the tape about " & _
                                    SetUnitTextPositions("1/8", "0.25") & _
                                         " from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        ' The 1 1/2 and 4 pair (1.5 × 2.54 = 3.81, rounded to 4) sets how far short of the seam
        ' the stitching stops. That gap is the overlap the later "Insert the boning" items rely
        ' on.
        AppendNumberedListItemHTML("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about " & _
                                    SetUnitTextPositions("1 1/2", "4") & _
                                    " from the center back seam line.", sBodyText)
        ' This item holds back the hem tape, and the next section's third item finishes it.
        ' Reordering these sections would give an instruction that refers to work not yet
        ' described.
        AppendNumberedListItemHTML("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Shares its three item texts with the matching section of HistoricSewPanier. Editing the
        ' wording in one place does not update the other.
        InsertStepLabelHTML("Complete Center Back Seam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam being careful not to catch the tape ends in the seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The last two sections follow the shared Create/Append/End pattern. Their order in the
        ' code is the order the reader is told to insert the boning and then finish the waist.
        InsertStepLabelHTML("Insert the Boning", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The 5 and 13 pair (5 × 2.54 = 12.7, rounded to 13) is the extra boning length beyond the
        ' marked tape length. The same pair appears in every "Cut the boning" item in this module.
        AppendNumberedListItemHTML("Cut the boning to the marked length of each tape plus about " & _
                                    SetUnitTextPositions("5", "13") & _
                                         ".", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing until they overlap.", sBodyText)
        AppendNumberedListItemHTML("Once all the boning has been inserted, finish the tapes at each overlap stitching through the tape at the center back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The longest list in this sub, with nine items in one row. Adding or removing an item
        ' renumbers only this section, because each section opens its own row.
        InsertStepLabelHTML("Complete the Waistline", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With the RIGHT sides together, pin the front waistband to the crinoline front matching the centers and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press them up toward the waistband.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half lengthwise matching the remaining raw edges and short ends.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the raw edges along the seamline between the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Clip the corners to the circle markings, trim the seam allowances, turn the waistband right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Fold the remaining raw edge to the inside and pin along the front seamline and stitch closed.", sBodyText)
        AppendNumberedListItemHTML("Repeat to attach the back waistband to the crinoline back matching the center back and circle markings.", sBodyText)
        AppendNumberedListItemHTML("Gather and/or pleat the back to match the waistband between the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Attach a buckle or other closure to the crinoline back waistband.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The relative path is joined straight onto udtImagePath.GuideSheets with no separator
        ' added. GuideSheets therefore has to end with one for the result to be a usable file
        ' path. The backslashes tie these literals to Windows-style paths.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline1.png"
        ' Every image in this module is placed with an empty caption. Like the divider, this call
        ' takes no sBodyText, so the caller's string is not passed to it.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' Dividers go only between consecutive images, never after the last one. The divider that
        ' starts the next step provides the separation after this step's final image.
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline5.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Crinoline6.png"
        ' Sixth and final image. There is no divider after it, which matches the pattern of every
        ' other sub here.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the same heading text, "Sew Hoop Skirt", as HistoricSewHoopSkirt, so the two steps
    ''' cannot be told apart by title alone. This one uses a single center back placket and two
    ''' images from the SKIRTS folder rather than HISTORIC.
    ''' </summary>
    Friend Sub SewHoopPetticoat(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Hoop Skirt"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Reinforces only at center back, unlike the crinoline's side panels and front. The later
        ' center back seam stops at this same rectangle marking.
        InsertStepLabelHTML("Make Plackets", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The 1 and 2.5 pair (1 × 2.54 ≈ 2.5) is the reinforcement length used in every placket
        ' section of this module.
        AppendNumberedListItemHTML("Stitch reinforcement stitches for " & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle marking on center back.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the placket on both sides of the center back seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Stitch Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the sideseams and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press all seams toward the back and top stitch or zig zag stitch the seam allowances down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' "Horizontal" separates these tapes from the vertical ones in HistoricSewHoopSkirt. Only
        ' horizontal tapes are described in this step.
        InsertStepLabelHTML("Apply Horizontal Bias Tape", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the hemline.", sBodyText)
        ' Tapes are cut 1 (2.5) longer than the boning line. That extra length is what lets one
        ' end stop 1 1/2 (4) short of center back and still overlap the other end, as the
        ' following two items describe.
        AppendNumberedListItemHTML("Cut bias tape for each of the horizontal marked boning lines and the bottom at the hemline.  Cut the tapes " & _
                                SetUnitTextPositions("1", "2.5") & _
            " longer than the measured boning line.  The tape should be slightly wider than the boning and should run continuously across the entire width of the skirt.", sBodyText)
        AppendNumberedListItemHTML("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        AppendNumberedListItemHTML("On one side of center back pin the short end of the tape about " & _
                            SetUnitTextPositions("1/8", "0.25") & _
            " from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about " & _
                            SetUnitTextPositions("1 1/2", "4") & _
            " from the center back seam line.", sBodyText)
        AppendNumberedListItemHTML("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Here the waistline section comes before the center back seam, while the crinoline does
        ' the opposite. The section order in code is the only thing that sets the order the reader
        ' sees.
        InsertStepLabelHTML("Complete the Waistline", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Turn in both short ends of the waistline casing and top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the waist casing along the the waistline seam matching the short ends with the clean finished placket at center back and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both toward the bias casing.", sBodyText)
        AppendNumberedListItemHTML("Fold the casing to the inside along the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Insert a drawstring.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The first item stitches only "to the rectangle marking", which leaves the center back
        ' placket made in the first section open.
        InsertStepLabelHTML("Complete Center Back Seam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam to the rectangle marking being careful not to catch the tape ends in the seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Same three items as the crinoline's boning section. The instruction to finish the tapes
        ' "at each overlap" depends on the overlap set up in the horizontal bias tape section
        ' above.
        InsertStepLabelHTML("Insert Horizontal Boning", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Cut the boning to the marked length of each tape plus about " & _
                                    SetUnitTextPositions("5", "13") & _
                                ".", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing until they overlap.", sBodyText)
        AppendNumberedListItemHTML("Once all the boning has been inserted, finish the tapes at each overlap stitching through the tape at the center back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Both images come from the shared SKIRTS folder rather than HISTORIC\COLLECTION3, so this
        ' step draws on artwork outside the historic collection.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\HoopSkirtPMC1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SKIRTS\HoopSkirtPMC2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the frilled petticoat step in two labelled sections: ruffles first, then seams.
    ''' Ruffles go on first because the seam section stitches the side back "catching the raw edges
    ''' of each ruffle", so they have to be in place already.
    ''' </summary>
    Friend Sub SewFrilledPetticoat(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Frilled Petticoat"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Attach Center Back Ruffles", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold  each ruffle in half lengthwise matching the raw edges and press.", sBodyText)
        ' The ease-stitch wording with the 1/8 and 0.25 pair repeats in several subs as separate
        ' literals. Each copy has to be changed on its own.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along one long seamline through both thicknesses.  The first row should be just inside the seam line and the second row should be about " & _
                            SetUnitTextPositions("1/8", "0.25") & _
            " from the first stitching line.", sBodyText)
        ' Sets the ruffle's fold to point up before stitching, and the last item of this section
        ' presses it down. Both items need to stay in this order.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the ruffles to the petticoat back along the marked ruffle lines with the folded edge of the ruffle pointing up toward the top of the bustle and the short ends of each ruffle matching the raw edges of the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the marked ruffle line and pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the ruffle down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Stitch Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the side front to the front along the center seams and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the side back to the back along the center seams catching the raw edges of each ruffle and stitch.", sBodyText)
        ' The left sideseam stops at the rectangle marking to leave room for the placket, while
        ' the next item sews the right one full length. These two items are the only difference
        ' between the sideseams.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK along the sideseams and stitch from the hemline to the rectangle marking at the placket on the LEFT sideseam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK along the sideseams and stitch from the hemline to the waistline on the RIGHT sideseam.", sBodyText)
        AppendNumberedListItemHTML("Finish all seam allowances as desired and press.", sBodyText)
        ' The final item of the seam section gathers the back waistline. The petticoat's waist
        ' finish is not written in this sub, so this list ends with the gathering threads ready.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline seam of the back and side back.  The first row should be just inside the seam line and the second row should be about " & _
                            SetUnitTextPositions("1/8", "0.25") & _
            " from the first stitching line.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' MakeRuffles.png is shared with HistoricSewPetticoatBustle, HistoricSewHalfBustle and
        ' HistoricSewRuffledBustle. Replacing that file changes all four steps.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Petticoat.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes the inseam placket step, with one branch of wording chosen by the current style name.
    ''' When gbSmallPatterns is True, the whole step is handed to WTDCleanFinishCenterPlacket
    ''' instead.
    ''' </summary>
    Friend Sub SewInseamPlacket(ByRef sBodyText As String)
        ' Checked before anything else. On this path the sub itself leaves giStepCounter,
        ' sStepTitle, the list row and the image untouched, and anything written comes from
        ' WTDCleanFinishCenterPlacket alone.
        If gbSmallPatterns = True Then
            WTDCleanFinishCenterPlacket(sBodyText)
            ' Returns straight after the hand-off, so none of the placket text below is written on
            ' top of the small-pattern version.
            Exit Sub
        End If
        ' Reached only when gbSmallPatterns is not True. The counter increment is therefore part
        ' of the large-pattern branch of this sub.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Placket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A single unlabelled list row is opened before the Select Case, so both branches append
        ' to the same row and share the End call after the Select.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Compares the current style name against one literal. Exactly the value "Petticoat
        ' Bustle" takes the first branch, and any other value falls to Case Else.
        Select Case udtStyleText.UStyle
            Case "Petticoat Bustle"
                ' The first three items of this branch match the Case Else items word for word.
                ' Editing one branch without the other makes the two wordings drift apart.
                AppendNumberedListItemHTML("Stitch reinforcement stitches for " & SetUnitTextPositions("1", "2.5") & " above and below the markings on the LEFT front and back sideseams.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance just to the stitching at the markings.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the seam above the markings on both the left front and back sideseams.", sBodyText)
                ' The only extra item in the bustle branch. It repeats the placket on the bustle's
                ' left sideseam, giving four items instead of three.
                AppendNumberedListItemHTML("Repeat the above steps on the LEFT sideseam of the bustle.", sBodyText)
            ' Any style other than "Petticoat Bustle" gets only the three front-and-back placket
            ' items.
            Case Else
                AppendNumberedListItemHTML("Stitch reinforcement stitches for " & SetUnitTextPositions("1", "2.5") & " above and below the markings on the LEFT front and back sideseams.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance just to the stitching at the markings.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the seam above the markings on both the left front and back sideseams.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' One image, from the CLOSURES folder, is shown for both branches. There is no divider
        ' after it, in keeping with the other steps.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\InseamPlacket.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes the dirndl skirt step: two notes, then one unlabelled list row covering tucks and
    ''' sideseams, then two images.
    ''' </summary>
    Friend Sub SewDirndlSkirt(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Dirndl Skirt"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Notes are appended after the title but before the list row. This sub and the two steps
        ' that open with a waistline note are the only places notes appear in this module.
        InsertGSNoteHTML("Tucks are sewn around the petticoat on after the sideseams are sewn to allow for ease of lengthening or shortening when necessary.", sBodyText)
        InsertGSNoteHTML("If you are planning to lengthen or shorten petticoat using the tucks, stitch the tucks with a longer stitch length to faciliate removal of the stitches.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The tuck items come before the sideseam item in the list, while the first note says
        ' tucks are sewn after the sideseams. Only the call order decides what the reader sees
        ' first.
        AppendNumberedListItemHTML("On the RIGHT side of the garment, fold along the solid line markings, matching the dashed line markings and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the dashed lines to create the tuck.", sBodyText)
        AppendNumberedListItemHTML("Press the tuck down toward the hemline of the garment.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sections along the sideseams from the hem to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The first image comes from SKIRTS and the second from HISTORIC\SKIRTS. Both are joined
        ' to the same GuideSheets prefix.
        sImageName = udtImagePath.GuideSheets & "SKIRTS\DirndlSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\DirndlSideseams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the wheel farthingale step: a waistline note followed by three labelled sections and
    ''' one image.
    ''' </summary>
    Friend Sub HistoricSewWheelFarthingale(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Wheel Farthingale"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The same note text is also used by HistoricSewPocketHoop. Both copies are separate
        ' literals.
        InsertGSNoteHTML("Instructions below illustrate a bias tape waistline casing with a drawstring.  The waistline can also be finished by gathering or pleating the waistline to the waistband cut on the straight grain (not shown).", sBodyText)

        InsertStepLabelHTML("Finish Center Front and Hem", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Fold the center front seam allowances to the inside along the seamlines and press.", sBodyText)
        AppendNumberedListItemHTML("Fold the center fronts along the marked foldlines and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Fold the bottom edge to the inside along the seamline and press.", sBodyText)
        ' The hem is folded to the boning width plus the 1/8 and 0.25 pair, so the 0.125 inch or
        ' about 0.32 cm margin leaves the boning room in the casing made by the fold.
        AppendNumberedListItemHTML("Fold the bottom edge to the inside again the width of the boning plus " & _
                                SetUnitTextPositions("1/8", "0.25") & _
                                " and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Center and Waistline Casings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Turn in both short ends of the center casing and top stitch in place.", sBodyText)
        ' Tape ends sit 1/8 (0.25) in from the center front markings. Later, in "Finish
        ' Farthingale", the boning is cut to fit this center casing.
        AppendNumberedListItemHTML("Top stitch bias tape along the center marking placing the short ends about " & _
                SetUnitTextPositions("1/8", "0.25") & _
                " in from the center front markings.", sBodyText)
        AppendNumberedListItemHTML("Turn in both short ends of the waistline casing and top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the waist casing along the the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both toward the bias casing.", sBodyText)
        AppendNumberedListItemHTML("Fold the casing to the inside along the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Steps are ordered so that the bottom boning is in before the try-on, and the center and
        ' covered boning are fitted after it.
        InsertStepLabelHTML("Finish Farthingale", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Attach snaps or hooks at the center front.", sBodyText)
        AppendNumberedListItemHTML("Insert a drawstring into the waistline casing.", sBodyText)
        AppendNumberedListItemHTML("Insert boning into the bottom casing and stitch along the short ends to hold it in place.", sBodyText)
        AppendNumberedListItemHTML("Try on the farthingale drawing up the waist with the drawstring to the desired circumference.", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into the center casing cutting to fit the desired length.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the short ends to hold it in place.", sBodyText)
        ' The 5 to 7 count is plain text, not passed through SetUnitTextPositions, because it is a
        ' number of pieces rather than a length.
        AppendNumberedListItemHTML("Cover 5 to 7 pieces of boning with bias tape measuring the needed length as you go across the farthingale.", sBodyText)
        AppendNumberedListItemHTML("The number of boning pieces will be determined by the size of the farthingale.", sBodyText)
        AppendNumberedListItemHTML("Stitch the covered boning to the underside of the farthingale between the top casing and bottom casing as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Only one image for the whole step, and no divider follows it.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\WheelFarthingale.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes the panier step in six labelled sections and five images. The bias tape, center back
    ''' and boning sections reuse the crinoline and hoop wording as separate literals.
    ''' </summary>
    Friend Sub HistoricSewPanier(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Panier"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Make the Panier", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch two panier sections together along the center front seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, press to one side and top stitch or zig zag in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front panier section to the back along the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, press the sideseams toward the back and top stitch or zig zag in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The yokes attach after the panier seams because the "matching centers and markings" item
        ' relies on the center front and sideseams already being joined.
        InsertStepLabelHTML("Attach Yokes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch two panier yoke sections together along the center front seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, press to one side and top stitch or zig zag in place.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the long side edge on each of the four yoke sections.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke sections to the panier matching centers and markings and stitch.", sBodyText)
        AppendNumberedListItemHTML("Zig zag or serge to finish the long raw edge of the seam allowances just stitched and press the seams down.", sBodyText)
        AppendNumberedListItemHTML("Zig zag or top stitch the seam allowances in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Apply Bias Tape", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Same 1 and 2.5 extra tape length as the hoop steps, so the overlap at center back works
        ' the same way.
        AppendNumberedListItemHTML("Cut bias tape for each of the marked boning lines and the bottom at the hemline.  Cut the tapes " & _
                                SetUnitTextPositions("1", "2.5") & _
            " longer than the measured boning line.  The tape should be slightly wider than the boning and should run continuously across the entire width of the skirt.", sBodyText)
        AppendNumberedListItemHTML("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        AppendNumberedListItemHTML("On one side of center back pin the short end of the tape about " & _
                            SetUnitTextPositions("1/8", "0.25") & _
            " from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about " & _
                            SetUnitTextPositions("1 1/2", "4") & _
            " from the center back seam line.", sBodyText)
        AppendNumberedListItemHTML("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Complete Center Back Seam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam being careful not to catch the tape ends in the seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Comes after the center back seam and before the boning. This matches the crinoline's
        ' section order but not the hoop petticoat's.
        InsertStepLabelHTML("Complete the Waistline", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the two short ends of the casing.", sBodyText)
        ' The longest single item in this step. It is one literal with no unit pair, so it can be
        ' edited without touching SetUnitTextPositions.
        AppendNumberedListItemHTML("With the RIGHT sides together, pin one long raw edge of the casing to the panier waistline matching the circle markings.  Butt the front and back yoke sections together at the circle marking on side.  The other side is left open for the drawstring", sBodyText)
        AppendNumberedListItemHTML("Stitch the casing to the panier waistline.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press them up toward the casing.", sBodyText)
        AppendNumberedListItemHTML("Fold in the remaining raw edge along the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("Pin the folded edge along the waistline stitching and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Insert a drawstring into the casing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Insert the Boning", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Same 5 and 13 boning allowance as the other boning sections in this module.
        AppendNumberedListItemHTML("Cut the boning to the marked length of each tape plus about " & _
                                    SetUnitTextPositions("5", "13") & _
                                ".", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing until they overlap.", sBodyText)
        AppendNumberedListItemHTML("Once all the boning has been inserted, finish the tapes at each overlap stitching through the tape at the center back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The images run Panier1 to Panier3, then a general bias tape center back image, then
        ' Panier4, in that order.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        ' The only image here taken from HISTORIC\GENERAL. It sits between Panier3 and Panier4
        ' because of the call order, not because of its name.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\BiasTapeCB.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\Panier4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the pocket hoop step: a waistline note, four labelled sections and two images. The
    ''' boning goes in during the bias tape section itself rather than in a separate section.
    ''' </summary>
    Friend Sub HistoricSewPocketHoop(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Pocket Hoop"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Written straight after the title, with no divider in between, as in
        ' HistoricSewWheelFarthingale.
        InsertGSNoteHTML("Instructions below illustrate a bias tape waistline casing with a drawstring.  The waistline can also be finished by gathering or pleating the waistline to the waistband cut on the straight grain (not shown).", sBodyText)

        InsertStepLabelHTML("Clean Finish Sides and Pocket", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Uses the same 1 and 2.5 reinforcement pair as the other placket sections, here applied
        ' on both sides of the pocket hoop.
        AppendNumberedListItemHTML("Stitch reinforcement stitches for " & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle markings on both side of the pocket hoop.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the placket on both sides of the pocket hoop above the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the top of the pocket.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Complete the Waistline", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the two short ends of the casing.", sBodyText)
        ' The casing is attached "on both sides of the slit opening". That relies on the
        ' clean-finished plackets from the previous section.
        AppendNumberedListItemHTML("With the RIGHT sides together, pin one long raw edge of the casing to the pocket hoop waistline on both sides of the slit opening.", sBodyText)
        AppendNumberedListItemHTML("Stitch the casing to the waistline seams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press them up toward the casing.", sBodyText)
        AppendNumberedListItemHTML("Fold in the remaining raw edge along the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("Pin the folded edge along the waistline stitching and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Insert a drawstring through the casings.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Apply Bias Tapes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Turn under one short end on each tape along the seam line, press, and top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Pin the bias tape along each of the marked boning lines placing the finished short end at the edge of the pocket section shown.", sBodyText)
        ' Unlike the other tape sections, this one places the bottom tape 1/8 (0.25) above the
        ' seam line rather than from center back.
        AppendNumberedListItemHTML("Pin the bottom tape along bottom seam line about " & _
                            SetUnitTextPositions("1/8", "0.25") & " above the seam line.", sBodyText)
        AppendNumberedListItemHTML("Stitch the tapes in place.", sBodyText)
        ' Boning goes in before the pocket is folded and stitched in the next section. That is why
        ' the following item warns about not catching the boning.
        AppendNumberedListItemHTML("Insert the boning into each casing as far as it will go.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Complete the Pocket", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The pocket is closed last because both items in this section stitch through layers that
        ' must already carry their tapes and boning.
        AppendNumberedListItemHTML("Wit RIGHT sides together, fold the pocket hoop in half matching the sideseam with the side of the pocket as shown and stitch being certain not to catch the boning in the stitching.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowance as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the pocket base to the bottom of the pocket hoop matching the marking symbols as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Two images, with a divider only between them.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PocketHoop1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PocketHoop2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes the petticoat bustle step in four labelled sections and four images. Its "Finish"
    ''' section sandwiches the bustle into the petticoat sideseams, so it depends on the ruffle
    ''' sections coming first.
    ''' </summary>
    Friend Sub HistoricSewPetticoatBustle(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        ' The heading is a fixed literal. Unlike HistoricSewRuffledBustle, it does not follow the
        ' style name.
        sStepTitle = "Sew Peticoat Bustle"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Make the Bustle", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bustle center back seam.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances and press the seam to one side.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the hem of the bustle.", sBodyText)
        ' Ease stitches are set here but pulled up only in the last section. Both steps refer to
        ' the same bustle waistline.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline of the bustle.  The first row should be just inside the seam line and the second row should be about " & _
                       SetUnitTextPositions("1/8", "0.25") & _
                            " from the first stitching line.", sBodyText)
        ' Only the top three boning lines get tape at this point, and the lower marked lines are
        ' where the back ruffles go in the next sections.
        AppendNumberedListItemHTML("Pin the bias tape along each of the top three marked boning lines.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the top and bottom of each tape to secure", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing.", sBodyText)
        AppendNumberedListItemHTML("Stitch across each tape end to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make Ruffles", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch two ruflle sections along one short end.", sBodyText)
        ' Counts are plain words here, not measurements, so no unit pair is involved.
        AppendNumberedListItemHTML("Repeat for the other 2 ruffle sections to make 3 ruffles.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each ruffle in half lengthwise matching the short ends.", sBodyText)
        AppendNumberedListItemHTML("Stitch along both short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, turn the ruffle right side out, and press.", sBodyText)
        ' Only the two back ruffles get a finished top edge. The front ruffle is handled
        ' separately in the next section.
        AppendNumberedListItemHTML("Serge or zig zag along the top edge of two BACK ruffles to finish the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along one long seamline through both thicknesses on each ruffle.  The first row should be just inside the seam line and the second row should be about " & _
                       SetUnitTextPositions("1/8", "0.25") & _
                            " from the first stitching line.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Ruffles", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The two back ruffles go on the bustle and the front ruffle goes on the petticoat front.
        ' The two item groups below are otherwise identical text.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the two BACK ruffles to the bustle along the two bottom marked ruffle lines with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the ruffles down toward the hem.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT ruffle to the petticoat front hemline with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the ruffle down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish the Petticoat Bustle", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the hemline of the petticoat back.", sBodyText)
        AppendNumberedListItemHTML("With the WRONG side of the bustle against the RIGHT side of the petticoat back, pin the bustle to the back matching the sideseams and rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches on the bustle waistline to match the petticoat back waistline and pin.", sBodyText)
        AppendNumberedListItemHTML("Baste along the waistline seam to secure.", sBodyText)
        AppendNumberedListItemHTML("Baste along the sideseams to secure.", sBodyText)
        ' The sideseams catch the bustle and ruffle ends together, so the bustle must already be
        ' basted at the waist and sides by the two items before.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the petticoat front to the petticoat back along the sideseams sandwiching the bustle in between and matching the rectangle markings and catching the ruffle ends in the sideseams.", sBodyText)
        ' As in the frilled petticoat, the left sideseam stops at the placket marking while the
        ' right is stitched from hem to waist.
        AppendNumberedListItemHTML("Stitch the LEFT sideseam to the rectangle marking at the placket.", sBodyText)
        AppendNumberedListItemHTML("Stitch the RIGHT sideseam from the hemline to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Starts with the shared MakeRuffles.png, then three PetticoatBustle images, with dividers
        ' only between them.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PetticoatBustle1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PetticoatBustle2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\PetticoatBustle3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


    End Sub
    ''' <summary>
    ''' Writes the ruched bustle step as a single unlabelled list row and one image, with no section
    ''' labels.
    ''' </summary>
    Friend Sub HistoricSewRuchedBustle(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Ruched Bustle"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing or other stiffener to the wrong side of one bustle base.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin both bustle base sections together matching raw edges and baste around the seam lines to secure.", sBodyText)
        ' One item built from four concatenated pieces across four physical lines. The 1/8 and
        ' 0.25 pair is spliced into the third piece, so its spacing depends on the literal before
        ' and after it.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the top and bottom seamlines on the bustle top and the two marked " & _
                            "internal lines as shown ending the basting at the seam lines on the right and left sides of the bustle top.  The first row should be just inside the seam line and the " & _
                            "second row should be about " & SetUnitTextPositions("1/8", "0.25") & _
                            " from the first stitching line.", sBodyText)
        AppendNumberedListItemHTML("Lay the bustle top on top of the bustle base and pull up the gathering stitches to match the base shape.", sBodyText)
        ' Refers to "the four basting lines": the top and bottom seamlines plus the two internal
        ' lines named in the ease-stitch item.
        AppendNumberedListItemHTML("Pin the bustle top to the base as shown and stitch along the four basting lines to secure.", sBodyText)
        AppendNumberedListItemHTML("Stuff each section with scraps of netting as firmly as possible to create the desired shape.", sBodyText)
        AppendNumberedListItemHTML("Pleat the raw edges of the bustle top to match the raw edges of the bustle base and stitch around the entire shape to secure.", sBodyText)
        AppendNumberedListItemHTML("Trim the raw edges to neaten.", sBodyText)
        AppendNumberedListItemHTML("Apply bias binding around the curve of the bustle and along the top.", sBodyText)
        AppendNumberedListItemHTML("Attach a ruffle around the outside edge, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The single illustration for this step, from HISTORIC\COLLECTION3.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuchedBustle.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes the half bustle step in five labelled sections and five images, ending with a
    ''' waistband closure.
    ''' </summary>
    Friend Sub HistoricSewHalfBustle(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Half Bustle"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Prepare the Bustle", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam on the bustle.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam allowance to one side.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the slanted seamline of the bustle side.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the bustle stay hemline.", sBodyText)
        ' The same ease-stitch text and 1/8 and 0.25 pair as the other bustles. These stitches are
        ' pulled up in "Finish the Bustle".
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline seam of the bustle.  The first row should be just inside the seam line and the second row should be about " & _
                       SetUnitTextPositions("1/8", "0.25") & _
                            " from the first stitching line.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the waistband, if desired.", sBodyText)
        AppendNumberedListItemHTML("Press up one long edge of the waistband.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Apply Bias Tapes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Pin the bias tape along each of the marked boning lines as shown.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the top and bottom of each tape to secure", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing.", sBodyText)
        AppendNumberedListItemHTML("Stitch across each tape end to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Ruffles", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the ruffle in half lengthwise matching the short ends.", sBodyText)
        AppendNumberedListItemHTML("Stitch along both short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, turn the ruffle right side out, and press.", sBodyText)
        ' Each ruffle in this step gets its ease rows here, inside the attach section rather than
        ' in a separate make-ruffles section.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along one long seamline through both thicknesses.  The first row should be just inside the seam line and the second row should be about " & _
                       SetUnitTextPositions("1/8", "0.25") & _
                            " from the first stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the ruffle to the bustle along bustle hemline with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the ruffle down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish the Bustle", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With the RIGHT sides together, pin the sideseams of the bustle SIDE to the sideseams of the BUSTLE and baste in place.", sBodyText)
        ' Sandwiches the bustle side between the bustle and the stay, so the side must already be
        ' basted to the bustle by the item just before.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the BUSTLE to the bustle STAY along the sideseams sandwiching the bustle SIDE in between.", sBodyText)
        AppendNumberedListItemHTML("Stitch the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired, press, and turn right side out.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches on the bustle waistline to match the bustle back waistline and pin.", sBodyText)
        AppendNumberedListItemHTML("Baste along the waistline seam to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach the Waistband", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The waistband goes on only after the waistline has been gathered and basted in the
        ' previous section.
        AppendNumberedListItemHTML("Pin and stitch the waistband to the waistline along the seamline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half lengthwise with the folded edge matched to the seamline and stitch the two short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the waistband right side out.", sBodyText)
        AppendNumberedListItemHTML("Stitch the folded edge of the waistband along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Attach a hooke and eye or button and buttonhole to close the waistband.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        ' MakeRuffles.png appears second here, after HalfBustle1, while the other bustle steps
        ' show it first.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HalfBustle4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Writes the ruffled bustle step in five labelled sections and five images. It is the only
    ''' step whose heading comes from the current style rather than a fixed literal.
    ''' </summary>
    Friend Sub HistoricSewRuffledBustle(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        ' The heading follows udtStyleText.UStyle. For example, a style value of "Ruffled Bustle"
        ' yields the title "Sew Ruffled Bustle", so a change to the style name also changes this
        ' title.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Apply Bias Tapes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Horizontal tapes are placed first and the lowest sits just above the ruffle, so the
        ' ruffle positions in later sections are set relative to these tapes.
        AppendNumberedListItemHTML("Pin the bias tape along each of the marked horizontal boning lines as shown.  The lowest tape will be just above the ruffle.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the top and bottom of each tape to secure.", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing.", sBodyText)
        AppendNumberedListItemHTML("Stitch across each tape end to secure.", sBodyText)
        AppendNumberedListItemHTML("Pin the bias tape along each of the marked vertical boning lines at the sideseams as shown.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the left and right sides of each tape to secure.", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing.", sBodyText)
        AppendNumberedListItemHTML("Stitch across each tape end to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make Ruffles", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch two ruflle sections along one short end.", sBodyText)
        ' Pairs eight sections into four ruffles. One goes at the hemline, two in the middle and
        ' one at the waistline.
        AppendNumberedListItemHTML("Repeat for the other 6 ruffle sections to make 4 ruffles.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each ruffle in half lengthwise matching the short ends.", sBodyText)
        AppendNumberedListItemHTML("Stitch along both short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, turn the ruffle right side out, and press.", sBodyText)
        AppendNumberedListItemHTML("Serge or zig zag along the top edge of two ruffles to finish the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along one long seamline through both thicknesses on each ruffle.  The first row should be just inside the seam line and the second row should be about " & _
                       SetUnitTextPositions("1/8", "0.25") & _
                            " from the first stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin one ruffle to the bustle hemline between the circle markings with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        ' The hemline ruffle stays unpressed until the lining is turned. The lining section then
        ' presses it down in its last item.
        AppendNumberedListItemHTML("DO NOT press the ruffle down at this time.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bustle lining to the bustle matching raw edges and markings.", sBodyText)
        ' Leaves the waistline open, which is where the remaining ruffle and the waistband go in
        ' "Finish the Bustle".
        AppendNumberedListItemHTML("Stitch around seamline as shown leaving the waistline seam open.", sBodyText)
        AppendNumberedListItemHTML("Clip the corners, trim the seam allowances and turn the bustle right side out.", sBodyText)
        AppendNumberedListItemHTML("Press around the bustle pressing the hemline ruffle down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Middle Two Ruffles", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The middle ruffles are attached after lining because they sit between the
        ' already-stitched bias tapes. Their positions are named by those tapes.
        AppendNumberedListItemHTML("With RIGHT sides together, pin one ruffle to the bustle between the bottom two bias tapes with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin one ruffle to the bustle between the top two bias tapes with the folded edge of the ruffle pointing up toward the top of the bustle.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle fullness to match the seam line of the garment and pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("Press both ruffles down toward the hemline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish the Bustle", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The waistline is eased through both thicknesses (bustle and lining), and these stitches
        ' are pulled up together with the last ruffle's basting a few items later.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline seam of the bustle through both thickenesses.  The first row should be just inside the seam line and the second row should be about " & _
                       SetUnitTextPositions("1/8", "0.25") & _
                            " from the first stitching line.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, press up one long edge on the waistband.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the remaining ruffle and the waistband along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Pull up the ruffle basting and the waistline basting to gather the ruffle and waistline to match the waistband between the markings.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch the waistband to the waistline with the ruffle sandwiched between the bustle and the waistband.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half lengthwise with the folded edge matched to the seamline and stitch the two short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the waistband right side out.", sBodyText)
        AppendNumberedListItemHTML("Stitch the folded edge of the waistband along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Attach eyelets along each of the side flaps as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The images start with the shared MakeRuffles.png and continue from RuffledBustle2. That
        ' sequence is set by the call order and is independent of the image names.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\MakeRuffles.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\RuffledBustle5.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes a hoop skirt step with both vertical and horizontal boning in six labelled sections
    ''' and four images from HISTORIC\COLLECTION3. Its heading text is the same as the one written
    ''' by SewHoopPetticoat.
    ''' </summary>
    Friend Sub HistoricSewHoopSkirt(ByRef sBodyText As String)
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Hoop Skirt"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Make Plackets", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The placket is on the left front and back sideseams, which are stitched later in "Stitch
        ' the Sideseams".
        AppendNumberedListItemHTML("Stitch reinforcement stitches for " & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle marking on the LEFT front and back sideseams.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance just to the stitching at the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the placket on the front and the back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Stitch Center Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front and center back seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the raw edges as desired, press the seam allowances to one side and top stitch or zig zag in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Apply Vertical Bias Tapes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The 1 and 2.5 pair is the extra tape length on each vertical tape. That length is then
        ' taken up by the 1/2 and 1.25 turn-under in the next item.
        AppendNumberedListItemHTML("Cut the bias tape to the length of each vertical boning mark plus " & _
                                SetUnitTextPositions("1", "2.5") & _
                                    ".", sBodyText)
        ' The 1/2 and 1.25 pair (0.5 × 2.54 = 1.27, rounded to 1.25) is the only use of this pair
        ' in the module.
        AppendNumberedListItemHTML("Turn under each short end " & _
            SetUnitTextPositions("1/2", "1.25") & _
                    " and press.", sBodyText)
        AppendNumberedListItemHTML("Place the tape along each vertical boning mark with the short ends match the bottom of the waistline casing and the top of the hemline and stitch in place.", sBodyText)
        ' The boning allowance for vertical tapes uses the same 5 and 13 pair as the horizontal
        ' boning sections.
        AppendNumberedListItemHTML("Cut the boning to the marked length of each vertical tape plus about " & _
                                SetUnitTextPositions("5", "13") & _
                                ".", sBodyText)
        AppendNumberedListItemHTML("Insert the boning into each casing.", sBodyText)
        AppendNumberedListItemHTML("Stitch each end closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Same wording and unit pairs as SewHoopPetticoat's horizontal tape section, held as
        ' separate literals.
        InsertStepLabelHTML("Apply Horizontal Bias Tapes", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Cut bias tape for each of the horizontal marked boning lines and the bottom at the hemline.  Cut the tapes " & _
                                SetUnitTextPositions("1", "2.5") & _
            " longer than the measured boning line.  The tape should be slightly wider than the boning and should run continuously across the entire width of the skirt.", sBodyText)
        AppendNumberedListItemHTML("Starting and ending at the center back seam, pin the bias tape along each of the marked boning lines", sBodyText)
        AppendNumberedListItemHTML("On one side of center back pin the short end of the tape about " & _
                            SetUnitTextPositions("1/8", "0.25") & _
            " from the center back seam line and stitch the top and bottom of the tape only to the end of the tape.  Do not stitch the tape into the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("On the other side of center back, the extra tape length will overlap.  Stop the top and bottom stitching about " & _
                            SetUnitTextPositions("1 1/2", "4") & _
            " from the center back seam line.", sBodyText)
        AppendNumberedListItemHTML("DO NOT stitch the tape for the bottom hem at this time.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The sideseams come after both tape sections, so the item about pressing toward "the
        ' tapes with the overlap" relies on those tapes already being in place.
        InsertStepLabelHTML("Stitch the Sideseams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both together toward the tapes with the overlap and zig zag or top stitch in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish the Skirt", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Turn in both short ends of the waistline casing and top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Fold the casing to the inside along the seam allowance and press.", sBodyText)
        AppendNumberedListItemHTML("Fold the casing to the inside again along the foldline and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Insert a drawstring.", sBodyText)
        ' The hem tape held back in the horizontal tape section is completed here, and the boning
        ' goes in as the final item.
        AppendNumberedListItemHTML("Fold up the bottom hem allowance and cover with the tape and stitch the top and bottom of the tape in place leaving an opening for the boning.", sBodyText)
        AppendNumberedListItemHTML("Insert the boning and stitch across to close the tape.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Four images with dividers only between them. The step ends on HoopSkirt4 with no
        ' trailing divider.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\HoopSkirt4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub


    ''' <summary>
    ''' Shared by every sub in this module and overwritten at the start of each step. Nothing reads
    ''' a value left over from an earlier step.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Reused for every image path. Each path is assigned immediately before the
    ''' PlaceImageWithCaptionAboveHTML call that uses it, so no earlier value carries into the next
    ''' image.
    ''' </summary>
    Private sImageName As String
End Module
