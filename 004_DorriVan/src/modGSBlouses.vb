''' <summary>
''' Builds the guide-sheet instructions for a set of blouse, top, vest and bodice construction
''' steps, with one Friend Sub per garment piece, each adding HTML to the caller's sBodyText, which
''' is passed ByRef. Every sub follows the same sequence: bump the global giStepCounter once, insert
''' a divider and the step title, open a numbered-list row spanning sColSpan columns, append the
''' instruction items, close the row, then place one or more guide-sheet pictures from
''' udtImagePath.GuideSheets with dividers between them. The wording and pictures branch on global
''' style settings in udtStyle (length, closure, sleeve style and bodice closure) and, for the
''' Victorian pieces, on giGarmentType and a lining flag. Within each sub, every
''' CreateNumberedListRowHTML call is closed by EndNumberedListRowHTML before the next label, row or
''' picture. The two private string fields are scratch values reassigned before every use, so no
''' value carries over from one sub to the next.
''' </summary>
Module modGSBlouses
    ''' <summary>
    ''' Scratch path for the picture placed next; each sub assigns it right before every
    ''' PlaceImageWithCaptionAboveHTML call, so nothing reads a value left over from an earlier
    ''' call.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Title of the current step, assigned at the start of each sub before InsertStepTitleHTML
    ''' receives it; some subs build it from udtStyleText.UStyle, so it follows the selected style,
    ''' while the others use fixed text.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Column span passed as text to every CreateNumberedListRowHTML call in this module, so
    ''' changing it here changes every instruction row at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits one banded-tank step of five fixed items, titled from the current style text, followed
    ''' by a single picture; nothing here branches on style settings.
    ''' </summary>
    Friend Sub SewBandedTank(ByRef sBodyText As String)

        giStepCounter += 1             'increments step number by one (1)
        sStepTitle = "Sew " & udtStyleText.UStyle
        ' The divider goes in ahead of the title, so it separates this step from whatever the
        ' previous step emitted; every sub in the module opens the same way.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Opens the numbered-list row that the following AppendNumberedListItemHTML calls add to;
        ' each sub closes its row with EndNumberedListRowHTML before it places pictures or opens
        ' another row.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front bands to the front.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back bands to the back.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams up.", sBodyText)
        AppendNumberedListItemHTML("Stitch the sideseams and shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The subfolder and file name are appended directly to GuideSheets with no separator
        ' added, so that path is expected to end with one; the same holds for every picture path
        ' in this module.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\BandedTank.png"
        ' Unlike the list calls, this call and InsertImageDivider take no sBodyText argument, so
        ' the picture is not passed back through the caller's string.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Emits a four-item button-placket step with a fixed title and one picture; here the title is
    ''' set before the counter is bumped, but both still happen before any output call, as in the
    ''' other subs.
    ''' </summary>
    Friend Sub SewButtonPlacketWithCollar(ByRef sBodyText As String)

        sStepTitle = "Sew Button Placket"
        giStepCounter += 1             'increments step number
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the garment front on the WRONG side of the fabric, as shown.", sBodyText)
        AppendNumberedListItemHTML("Fold along the front seam line pressing the seam allowance in toward the interfacing.", sBodyText)
        AppendNumberedListItemHTML("Press the placket to the inside of the garment over the interfacing along the foldline.", sBodyText)
        AppendNumberedListItemHTML("Topstitch close to the folded edge to secure the placket.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The placket picture comes from the dress-shirt drawing in the SHIRTS folder, and no
        ' style setting changes it.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\DressShirtPlacket.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Emits the infinity-top step: three common items, a branch on udtStyle.ULength, one shared
    ''' closing item, then three pictures from the SHEATHS folder separated by dividers.
    ''' </summary>
    Friend Sub SewInfinity(ByRef sBodyText As String)

        sStepTitle = "Sew Infinity"
        giStepCounter += 1             'increments step number
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Finish the three outside edges of the infinity top as desired.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the front edge of the infinity along the marked facing line and press.", sBodyText)
        AppendNumberedListItemHTML("Lap the right infinity top over the left infinity top matching center front markings and waistline seams and baste to secure.", sBodyText)

        ' A length value of 3 joins the top to midriff sections, and any other value joins it to a
        ' skirt or pant waistline. With 3 the list gets 3 + 6 + 1 = 10 items; otherwise it gets 3
        ' + 4 + 1 = 8.
        Select Case udtStyle.ULength
            Case 3

                AppendNumberedListItemHTML("With RIGHT sides togetther, stitch the midriff sections together at the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Finish the seams as desired and press.", sBodyText)
                AppendNumberedListItemHTML("Finish the top seamline of the front and back midriff sections, as desired.", sBodyText)
                AppendNumberedListItemHTML("The seamline can be clean finished or finished with decorative stitching, bias binding or an elastic casing.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the infinity top to the front and back midriff.  The infinity top will wrap around to the back slightly.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline below whatever stitching was used to finish the midriff seam.", sBodyText)

            Case Else

                AppendNumberedListItemHTML("Finish the front and back skirt or pant waistline, as desired.", sBodyText)
                AppendNumberedListItemHTML("The waistline can be clean finished or finished with decorative stitching, bias binding or an elastic casing.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the infinity top to the front and back waistline.  The infinity top will wrap around to the back slightly.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the waistline seam below whatever stitching was used to finish the waistline.", sBodyText)

        End Select

        ' Kept after the End Select because both branches end with the same finishing step, so it
        ' exists only once.
        AppendNumberedListItemHTML("Finish the seam as desired and press down toward the skirt or pant.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The three pictures do not depend on the length branch; the same set is shown whether the
        ' top joins a midriff or a waistline.
        sImageName = udtImagePath.GuideSheets & "SHEATHS\Infinity1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHEATHS\Infinity2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHEATHS\Infinity3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Emits the bolero step, titled from the style text: a note that lining is optional, five
    ''' fixed items and one picture.
    ''' </summary>
    Friend Sub SewBoleroVest(ByRef sBodyText As String)

        giStepCounter += 1             'increments step number by one (1)
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The note is inserted between the title and the list row, so it appears before the first
        ' numbered item.
        InsertGSNoteHTML("The bolero can be lined (not shown), if desired.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the front to the back at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish and press the seams.", sBodyText)
        AppendNumberedListItemHTML("Finish remaining raw edges, as desired.", sBodyText)
        AppendNumberedListItemHTML("Raw edges can be clean finished or finished with decorative braid or serging.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SHIRTS\BoleroVest.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Emits the lined classic-vest step, 15 items in all, choosing zipper or button wording and
    ''' the matching first picture from udtStyle.UClosure, then two shared pictures.
    ''' </summary>
    Friend Sub SewClassicVest(ByRef sBodyText As String)

        giStepCounter += 1             'increments step number by one (1)
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' When gbSmallPatterns is set, DollsConstructionNotes adds its "Lined Vest" notes to
        ' sBodyText before the list row opens, so they sit between the title and the first item.
        If gbSmallPatterns Then
            DollsConstructionNotes("Lined Vest", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch the front and back waistline darts and press toward the centers.", sBodyText)

        ' A closure value of 3 gets the separating-zipper item, and every other value gets the
        ' placket-interfacing item instead. Exactly one item is added either way, so the list
        ' always holds 2 + 13 = 15 items.
        Select Case udtStyle.UClosure
            Case 3
                AppendNumberedListItemHTML("Stitch the separating zipper to the RIGHT side center front with the zipper teeth facing the sideseam.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("Apply interfacing to the button plackets at the vest center front.", sBodyText)

        End Select

        ' From here on the wording is the same for every closure.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch facing front to lining front and facing back to lining back.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip the curves and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the vest front and back together at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining front and back together at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the vest matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the vest leaving the sideseams open, as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, clip corners diagonally, and apply any desired seam finishes.", sBodyText)
        AppendNumberedListItemHTML("Turn the vest RIGHT side out.", sBodyText)
        AppendNumberedListItemHTML("Understitch the lining as much as possible and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the vest sideseams making certain not to catch the lining", sBodyText)
        ' SetUnitTextPositions receives two measure strings, and its result is spliced into the
        ' middle of the sentence; the rest of the wording is literal.
        AppendNumberedListItemHTML("Starting " & SetUnitTextPositions("2", "5") & " above the armhole seam and ending 2 inches below the seam at the lower edge, stitch the vest back to the vest front and the lining back to the lining front at the sideseams in one continuous seam, as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn in the remaining seam allowances on the lining and slip stitch together over the seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Keyed on the same UClosure value as the item choice above, so closure 3 shows
        ' ClassicVestZIP and any other value shows ClassicVestSNG; the two selects must agree when
        ' a closure is added.
        Select Case udtStyle.UClosure
            Case 3
                sImageName = udtImagePath.GuideSheets & "SHIRTS\ClassicVestZIP.png"

            Case Else
                sImageName = udtImagePath.GuideSheets & "SHIRTS\ClassicVestSNG.png"

        End Select

        ' A single placement after the select serves both branches, since only the path differs.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        ' The two remaining pictures are shared by every closure.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\ClassicVest1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHIRTS\ClassicVest2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Emits the pinafore-vest step. It has the same shape as SewClassicVest, but it has no
    ''' small-pattern notes, stitches front darts only, and has 13 items.
    ''' </summary>
    Friend Sub SewPinaforeVest(ByRef sBodyText As String)

        giStepCounter += 1             'increments step number by one (1)
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch the front waistline darts and press toward the center front.", sBodyText)

        ' A closure value of 3 adds the zipper item, and any other value adds the
        ' placket-interfacing item; one item is added either way.
        Select Case udtStyle.UClosure
            Case 3
                AppendNumberedListItemHTML("Stitch the separating zipper to the RIGHT side center front with the zipper teeth facing the sideseam.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("Apply interfacing to the button plackets at the vest center front.", sBodyText)

        End Select

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the vest front and back together at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining front and back together at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the vest.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the vest leaving the sideseams open, as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, clip corners diagonally, and apply any desired seam finishes.", sBodyText)
        AppendNumberedListItemHTML("Turn the vest RIGHT side out.", sBodyText)
        AppendNumberedListItemHTML("Understitch the lining as much as possible and press.", sBodyText)
        ' This lapping item takes the place of the classic vest's step of pinning the sideseams
        ' clear of the lining.
        AppendNumberedListItemHTML("Lap the right back over the left back matching the sideseams and pin.", sBodyText)
        AppendNumberedListItemHTML("Starting " & SetUnitTextPositions("2", "5") & " above the armhole seam and ending 2 inches below the seam at the lower edge, stitch the vest back to the vest front and the lining back to the lining front at the sideseams in one continuous seam, as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn in the remaining seam allowances on the lining and slip stitch together over the seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The same UClosure test picks the first picture; each branch places its own image, which
        ' has the same effect as the single call after End Select in SewClassicVest.
        Select Case udtStyle.UClosure
            Case 3
                sImageName = udtImagePath.GuideSheets & "SHIRTS\PinaforeVestZIP.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case Else
                sImageName = udtImagePath.GuideSheets & "SHIRTS\PinaforeVestSNG.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End Select

        ' The divider and the two pictures that follow are shown for every closure.
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHIRTS\PinaforeVest1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SHIRTS\PinaforeVest2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Emits a short three-item pinafore step, titled from the style text, and one picture, with no
    ''' branching.
    ''' </summary>
    Friend Sub SewPinafore(ByRef sBodyText As String)

        giStepCounter += 1             'increments step number by one (1)
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seams and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
        AppendNumberedListItemHTML("Clean finish neckline, armholes, and hemline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SHIRTS\Pinafore.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Emits a two-item mock-wrap step with one picture; unlike the other single-list steps, it
    ''' also calls InsertStepLabelHTML before the list, passing String.Empty as its text.
    ''' </summary>
    Friend Sub SewMockWrap(ByRef sBodyText As String)

        giStepCounter += 1             'increments step number by one (1)
        sStepTitle = "Sew Mock Wrap"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML(String.Empty, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the left front to the right front matching seam lines and marking symbols as shown and stitch along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, clip at the neckline and press up.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SHIRTS\MockWrap.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Emits the side-placket step: three fixed items, a pair of fastening items that depends on
    ''' the sleeve style, and two pictures that do not vary.
    ''' </summary>
    Friend Sub SewSidePlacketTop(ByRef sBodyText As String)

        giStepCounter += 1             'increments step number
        sStepTitle = "Sew Side Placket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Interface the front, back, and sleeves in the areas shown below.", sBodyText)
        AppendNumberedListItemHTML("Turn in the seam allowance and along the foldline and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch the plackets in place.", sBodyText)

        ' Sleeve style 2 extends the fastening items to the sleeve underarm seam, and any other
        ' value mentions the bodice only. Both branches add two items, so the list always has
        ' five.
        Select Case udtStyle.SleeveStyle
            Case 2
                AppendNumberedListItemHTML("Stitch Velcro, buttonholes, or attach snaps to the bodice front and sleeve front underarm seam (right side of sleeve).", sBodyText)
                AppendNumberedListItemHTML("Attach Velcro, buttons, or snaps to the bodice back and sleeve back underarm seam (left side of sleeve).", sBodyText)

            Case Else
                AppendNumberedListItemHTML("Stitch Velcro, buttonholes, or attach snaps to the bodice front.", sBodyText)
                AppendNumberedListItemHTML("Attach Velcro, buttons, or snaps to the bodice back.", sBodyText)

        End Select

        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SHIRTS\SidePlacketTop1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SHIRTS\SidePlacketTop2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Emits the twist-top step: a fabric note, eight fixed items and two pictures from the SHEATHS
    ''' folder; nothing here branches on style settings.
    ''' </summary>
    Friend Sub SewTwistTop(ByRef sBodyText As String)

        sStepTitle = "Sew Twist Top"
        giStepCounter += 1             'increments step number
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The fabric requirements go in a note ahead of the list, so they come before any cutting
        ' or stitching step.
        InsertGSNoteHTML("The twist top should be cut from fabric that is the same " &
                         "on both sides as the reverse side of the fabric will be visible " &
                         "at the twist.  The twist top can be cut from stable knit fabrics " &
                         "or cut from woven fabric on the bias as indicated by the grainline.  " &
                         "A back closure is required for woven fabrics.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the two front pieces together along " &
                                   "the center front seam between the circle markings.  Backstitch at " &
                                   "each circle marking.", sBodyText)
        AppendNumberedListItemHTML("Clean finish, serge or apply bias binding to the front neck edge.", sBodyText)
        AppendNumberedListItemHTML("Twist the left side of the front completely around.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the two fronts together along the lower " &
                                   "center front seam matching the curves and circle markings and stitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam flat.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the shoulder seams as desired and press flat.", sBodyText)
        AppendNumberedListItemHTML("Finish the back neckline seam same as the front neckline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SHEATHS\TwistTop1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SHEATHS\TwistTop2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Emits the full Victorian bodice step as three labelled lists (seams, optional boning and
    ''' finishing) plus four pictures, branching on udtStyle.BClosure and, for the zipper insert, on
    ''' giGarmentType.
    ''' </summary>
    Friend Sub SewVictorian(ByRef sBodyText As String)

        sStepTitle = "Sew " & udtStyleText.UStyle
        giStepCounter += 1             'increments step number

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The closure note appears only for a zipper closure; the boning note that follows is
        ' added for every closure.
        If (udtStyle.BClosure = ClosureTypes.Zipper) Then
            InsertGSNoteHTML("A separating zipper, hook and eye tape, or grommets for lacing " &
                             "can be used to close this garment (not shown).  " &
                             "The Victorian bodice can be boned (not shown), if desired.", sBodyText)
        End If

        InsertGSNoteHTML("If applying boning, use a seam finish that allows the seams to be pressed open and do not trim seams.", sBodyText)
        ' This label heads the first of three list rows in this step; each row is opened after its
        ' label and closed before the next label.
        InsertStepLabelHTML("Stitch the Bodice and Lining Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' For a zipper closure, the zipper item is added only when giGarmentType is Bodice, so a
        ' zipper closure on any other garment type adds nothing here and the list starts at the
        ' center-front seam. Every non-zipper closure gets the interfacing item.
        Select Case udtStyle.BClosure
            Case ClosureTypes.Zipper
                If giGarmentType = GarmentTypes.Bodice Then
                    AppendNumberedListItemHTML("Insert zipper in the center back seam.", sBodyText)
                End If

            Case Else
                AppendNumberedListItemHTML("Apply interfacing to center back sections.", sBodyText)

        End Select

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front to the front matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the mid side front matching the notches.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the mid side front to the side front matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back to the back matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back to the mid side back matching the markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the mide side back to the side back matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Staystitch the front and back neckline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideaseams matching the markings.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining patterns.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The boning list is emitted for every closure; only its label marks it as optional.
        InsertStepLabelHTML("Apply Boning - Optional", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Press all lining seam allowances open.", sBodyText)
        AppendNumberedListItemHTML("For each bodice lining seam, cut boning the length of the seams between upper and lower seamlines.", sBodyText)
        AppendNumberedListItemHTML("Cut boning for center front or center back when there is no seam and no closure.", sBodyText)
        ' The trim length is passed to SetUnitTextPositions as two measure strings and spliced
        ' into the sentence.
        AppendNumberedListItemHTML("Slip the casing back and trim " & SetUnitTextPositions("1/4", "0.6") & " from each end of the boning.", sBodyText)
        AppendNumberedListItemHTML("Position each boning over the center of the seam and stitch close to both edges of the boning using a zipper foot.", sBodyText)
        AppendNumberedListItemHTML("Also position and stitch boning over the center front or center back when there is no seam and no closure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish Bodice", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment matching the raw edges on all sides.", sBodyText)

        ' A zipper closure leaves one center back seam open and any other closure leaves both
        ' open, matching the earlier choice between the zipper insert and interfacing.
        Select Case udtStyle.BClosure
            Case ClosureTypes.Zipper
                AppendNumberedListItemHTML("Stitch the lining to the garment leaving the shoulder seams and one center back seam open.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("Stitch the lining to the garment leaving the shoulder seams and center back seams open.", sBodyText)

        End Select

        AppendNumberedListItemHTML("Trim the seam allowances and apply any desired seam finishes.", sBodyText)
        AppendNumberedListItemHTML("Turn the garment right side out and press all the seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the lining center back seam to the inside and slip stitch.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Both branches place four pictures in the same order and differ only in the ZIP or SNG
        ' file names. The second picture is the shared corset boning drawing; it is the only one
        ' with a caption, which matches the optional boning label above.
        Select Case udtStyle.BClosure
            Case ClosureTypes.Zipper
                sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianZIP1.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "CORSETS\CorsetBoning.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Boning - Optional")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianZIP2.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianZIP3.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case Else
                sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianSNG1.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "CORSETS\CorsetBoning.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Boning - Optional")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianSNG2.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianSNG3.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End Select

    End Sub

    ''' <summary>
    ''' Emits one of two halves of the Victorian dress bodice, chosen by bLining. False gives the
    ''' notes, the seam list and the boning list with two pictures; True gives only the finishing
    ''' list with two other pictures. Each call bumps giStepCounter once, so producing both halves
    ''' takes two calls and two step numbers.
    ''' </summary>
    Friend Sub SewVictorianDress(bLining As Boolean, ByRef sBodyText As String)

        sStepTitle = "Sew " & udtStyleText.UStyle & "Dress"
        giStepCounter += 1             'increments step number

        ' The divider and title are emitted on both passes, so each half opens as its own titled
        ' step.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' This block repeats the seam and boning lists of SewVictorian under the same closure and
        ' garment-type rules, so a change to one copy has to be made in the other.
        If Not bLining Then

            If (udtStyle.BClosure = ClosureTypes.Zipper) Then
                InsertGSNoteHTML("A separating zipper, hook and eye tape, or grommets for lacing " &
                                 "can be used to close this garment (not shown).  " &
                                 "The Victorian bodice can be boned (not shown), if desired.", sBodyText)
            End If

            ' Added on the non-lining pass for every closure, just as in SewVictorian.
            InsertGSNoteHTML("If applying boning, use a seam finish that allows the seams to be pressed open and do not trim seams.", sBodyText)
            InsertStepLabelHTML("Stitch the Bodice and Lining Seams", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

            Select Case udtStyle.BClosure
                Case ClosureTypes.Zipper
                    If giGarmentType = GarmentTypes.Bodice Then
                        AppendNumberedListItemHTML("Insert zipper in the center back seam.", sBodyText)
                    End If

                Case Else
                    AppendNumberedListItemHTML("Apply interfacing to center back sections.", sBodyText)

            End Select

            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front to the front matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the mid side front matching the notches.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the mid side front to the side front matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back to the back matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the back to the mid side back matching the markings.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the mide side back to the side back matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Staystitch the front and back neckline.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideaseams matching the markings.", sBodyText)
            AppendNumberedListItemHTML("Repeat for the lining patterns.", sBodyText)
            AppendNumberedListItemHTML("Apply any desired seam finishes.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            InsertStepLabelHTML("Apply Boning - Optional", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Press all lining seam allowances open.", sBodyText)
            AppendNumberedListItemHTML("For each bodice lining seam, cut boning the length of the seams between upper and lower seamlines.", sBodyText)
            AppendNumberedListItemHTML("Cut boning for center front or center back when there is no seam and no closure.", sBodyText)
            AppendNumberedListItemHTML("Slip the casing back and trim " & SetUnitTextPositions("1/4", "0.6") & " from each end of the boning.", sBodyText)
            AppendNumberedListItemHTML("Position each boning over the center of the seam and stitch close to both edges of the boning using a zipper foot.", sBodyText)
            AppendNumberedListItemHTML("Also position and stitch boning over the center front or center back when there is no seam and no closure.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        ' The lining pass has no closure branch. Its finishing wording is fixed and leaves the
        ' shoulder seams and armholes open, unlike the finishing list in SewVictorian.
        If bLining Then

            InsertStepLabelHTML("Finish Bodice", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment matching the raw edges on all sides.", sBodyText)
            AppendNumberedListItemHTML("Stitch the lining to the garment along the neckline leaving the shoulder seams and armholes open.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances, clip the curves, and apply any desired seam finishes.", sBodyText)
            AppendNumberedListItemHTML("Turn the garment right side out and press all the seams.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the bodice front to the bodice back along the shoulder seams being careful not to catch the lining..", sBodyText)
            AppendNumberedListItemHTML("Turn the llning shoulder seam allowances to the inside and stlip stitch to close.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

        End If

        ' The pictures follow the same flag as the text, so each pass shows only its own two
        ' pictures with a divider between them; the boning picture on the first pass carries the
        ' only caption.
        If Not bLining Then
            sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianDress1.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CORSETS\CorsetBoning.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Boning - Optional")
        End If

        If bLining Then
            sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianDress2.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "SHIRTS\VictorianDress3.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Emits the waistband-top step as three labelled lists (prepare the waistband, stitch the
    ''' seams and apply the waistband) and three pictures, with no style branching.
    ''' </summary>
    Friend Sub SewWaistbandTop(ByRef sBodyText As String)

        sStepTitle = "Sew Waistband Top"
        giStepCounter += 1             'increments step number
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Prepare the Waistband", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The reinforcement length comes from SetUnitTextPositions with two measure strings and is
        ' spliced into the text; the circle markings set up here are matched again when the
        ' waistband is applied.
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " along the seam line on each side of the four waistband circle markings.", sBodyText)
        AppendNumberedListItemHTML("Clip to the reinforcement stitches at the circle markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half lengthwise and pin.", sBodyText)
        AppendNumberedListItemHTML("Stitch from each short end around to the circle marking backstitching at the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip the corners diagonally.", sBodyText)
        AppendNumberedListItemHTML("Turn the waistband right side out.", sBodyText)
        AppendNumberedListItemHTML("Press one long raw edge to the inside of the waistband leaving one long raw edge out.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Each label is followed by its own row, and that row is closed before the next label, so
        ' the three lists stay separate.
        InsertStepLabelHTML("Stitch Shoulder Seams and Sideseams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes to the front and back sideseams prior to assembling the garment.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finish and press the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the LEFT sideseam from the armhole down to the circle marking backstitching at the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Clip the LEFT sideseam at the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Stitch the RIGHT sideseam from the armhole down to the hemline.", sBodyText)
        AppendNumberedListItemHTML("Press the sideseams open.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' This list comes last because it attaches the waistband prepared in the first list to the
        ' seams stitched in the second.
        InsertStepLabelHTML("Apply the Waistband", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the remaining raw edge of the waistband to the lower edge of the garment.  The circle markings will match the front and back LEFT sideseam.", sBodyText)
        AppendNumberedListItemHTML("Stitch the waistband to the garment.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press both seam allowances to the inside of the waistband.", sBodyText)
        AppendNumberedListItemHTML("Pin the folded edge of the waistband over the stitching line and slip stitch to close.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Three pictures, with a divider between each pair and none after the last, which is how
        ' every sub in this module ends.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\WaistbandTop1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SHIRTS\WaistbandTop2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SHIRTS\WaistbandTop3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

End Module
