''' <summary>
''' Each Friend Sub here adds one guide step. It bumps giStepCounter once and adds a divider and a
''' title, then appends notes, list rows and diagrams. Sub-sections made with InsertStepLabelHTML
''' stay under that one step number.
''' </summary>
Module modGSBras
    ''' <summary>
    ''' Holds the title of the step being written. Each step sets it just before
    ''' InsertStepTitleHTML, so no step reads a value left over from an earlier step.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Reused for every single-diagram path in the module. Each assignment is followed at once by a
    ''' PlaceImageWithCaptionAboveHTML call that reads it, so a step with several diagrams can
    ''' overwrite it in turn.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' With sImageName2, this holds the front and back strap diagram pair that AttachBraStraps
    ''' passes together to PlaceImagesTwoWithCaptionHTML. No other step here assigns either field.
    ''' </summary>
    Private sImageName1 As String
    ''' <summary>
    ''' The second field of the pair holds the back diagram, shown with the "Back" caption, while
    ''' sImageName1 gets "Front".
    ''' </summary>
    Private sImageName2 As String
    ''' <summary>
    ''' These style tokens are shared by every step. Only GetBraDetails fills them, and in this
    ''' module only ConstructingBras calls it. Any step that builds a diagram path from them depends
    ''' on that step having run for the current style.
    ''' </summary>
    Private sUpperCup As String
    ''' <summary>
    ''' Holds the back style display text copied unchanged, so its spelling and spaces must match
    ''' the diagram file names. AttachBraStraps compares it to "Scoop", and AttachFoundationClosures
    ''' appends it as it stands.
    ''' </summary>
    Private sBackStyle As String
    ''' <summary>
    ''' Holds either "Full" or "Partial" after GetBraDetails. FullBandBraCenterPieceAndBack appends
    ''' "Band" to it, while other steps use it bare, so one value yields both "FullBand" and "Full"
    ''' in file names.
    ''' </summary>
    Private sLowerBand As String
    ''' <summary>
    ''' Holds either "BACK" or "FRONT" after GetBraDetails. It serves both as the closure folder
    ''' name in paths and as the value the underwire steps test to add closure-specific items.
    ''' </summary>
    Private sClosure As String
    ''' <summary>
    ''' Every list row in this module is created with this same column span.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Maps the style choices to the short tokens used in diagram folder and file names. Closure
    ''' code 100 gives "BACK" and every other code gives "FRONT". The lower band is "Partial" only
    ''' for the exact text "Partial Band", and "Full" for anything else.
    ''' </summary>
    Private Sub GetBraDetails()
        ' Example: BraClosure 100 puts every closure-folder diagram under "FOUNDATION\BACK\", and
        ' a value such as 0 puts them under "FOUNDATION\FRONT\". Several steps also test the
        ' numeric code again themselves to pick their own file name suffix.
        Select Case udtStyle.BraClosure
            Case 100
                sClosure = "BACK"
            Case Else
                sClosure = "FRONT"
        End Select
        ' There is no Case Else here. An upper cup text other than the three listed leaves
        ' sUpperCup as it was from an earlier call, or Nothing on the first call, which joins into
        ' the paths as an empty string.
        Select Case udtStyleText.BraUpperCupStyle
            ' The cup token is shorter than the display text. "Strap Tab" becomes "Strap", which
            ' is the value AttachBraStraps tests before adding its strap tab finishing item.
            Case "Full Cup"
                sUpperCup = "Full"
            Case "Strap Tab"
                sUpperCup = "Strap"
            Case "Demi Cup"
                sUpperCup = "Demi"
        End Select

        ' Any text other than the exact "Partial Band" selects "Full", so a full-band style text
        ' and an unrecognised one give the same token.
        Select Case udtStyleText.BraLowerBand
            Case "Partial Band"
                sLowerBand = "Partial"
            Case Else
                sLowerBand = "Full"
        End Select
        ' The back style text goes into file names as it stands, spaces included. With "Scoop",
        ' the full band back diagram is "...\ScoopFullBandHooks.png".
        sBackStyle = udtStyleText.BraBackStyle
    End Sub

    ''' <summary>
    ''' This is the only caller of GetBraDetails, so it must run before any step whose diagram path
    ''' uses the shared tokens.
    ''' </summary>
    Friend Sub ConstructingBras(ByRef sBodyText As String)

        ' Calling GetBraDetails first refreshes the shared tokens from the current udtStyle and
        ' udtStyleText before this step writes anything. Later steps for the same guide then read
        ' this style's values rather than those of an earlier run.
        GetBraDetails()

        ' As in every step in this module, the counter goes up before the divider and title are
        ' added, so any numbering the title routine takes from giStepCounter already counts this
        ' step.
        giStepCounter += 1
        sStepTitle = "Overview of Bra Construction"
        ' InsertImageDivider takes no argument and is not handed sBodyText. Where the divider ends
        ' up is therefore decided inside that routine, not through the ByRef sBodyText.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The overview is a bullet list rather than a numbered one. Its row is opened with the
        ' module-wide column span and closed by EndBulletListRowHTML before the notes below are
        ' added.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Every bullet in this module passes "green" as the first argument to
        ' AppendBulletItemHTMLArrow.
        AppendBulletItemHTMLArrow("green", "The bra center piece and lower cup facing (if used) should have a fusible web applied to them.  This webbing will improve support and stability.  Fusible web can be applied prior to cutting the patterns to minimize stretching the fabrics when cutting.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Bra cups can be padded or lined, if desired.  Cut the padding or extra layer from the same lower pattern piece.  Baste the layers together and treat as one unit when sewing to the rest of the bra pieces.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Straps can be made from self fabric, if desired.  Straps should have fusible webbing applied if cut from self fabric.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Adjustable straps can be created from plush elastic or satin, and purchased rings.  Be certain to purchase strap elastic.  Strap elastic does not have as much stretch as the elastic needed for the upper and lower bra edges.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The unwired notes are added after the bullet row is closed, so they appear below the
        ' overview list.
        If udtStyleText.UStyle = "Unwired Bra" Then
            ' These notes appear only for the exact style text "Unwired Bra". The same text also
            ' adds a cup seam finishing item in InsertFullBandBraCups and
            ' AttachPartialBandBraCups.
            InsertGSNoteHTML("We recommend that you attach the underwire casing even when not inserting underwires.  The underwire casing gives the cup more shape and support and prevents it from stretching out.", sBodyText)
            InsertGSNoteHTML("If you choose not to attach underwire casing, finish the bra cup raw edges as desired.", sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Closure 100 adds "Hooks" to the diagram name, and any other closure leaves the suffix empty.
    ''' With back style "Scoop" and a full band, closure 100 gives
    ''' "FOUNDATION\BACK\FULLBAND\ScoopFullBandHooks.png" and other closures give
    ''' "FOUNDATION\FRONT\FULLBAND\ScoopFullBand.png".
    ''' </summary>
    Friend Sub FullBandBraCenterPieceAndBack(ByRef sBodyText As String)
        ' Starts empty, so any closure other than 100 adds nothing to the diagram name. The empty
        ' Case Else below leaves it that way.
        Dim sClosureType = String.Empty

        Select Case udtStyle.BraClosure
            Case 100
                sClosureType = "Hooks"
            Case Else

        End Select

        giStepCounter += 1
        sStepTitle = "Bra Center Piece and Back"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Every numbered list in this module is opened with True as the first argument and the
        ' shared sColSpan. Each is closed with EndNumberedListRowHTML before the next note, label,
        ' list or diagram.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Fuse stabilizer to the WRONG side of the bra center piece. The bra center piece should not stretch in the horizontal direction to keep the bra cups from stretching apart when the bra is worn.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bra center piece lining to the bra center piece.", sBodyText)
        ' With closure 100 the center front edge is also stitched here; other closures stitch only
        ' the top.
        Select Case udtStyle.BraClosure
            Case 100
                AppendNumberedListItemHTML("Stitch along the top and center front seam allowances.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("Stitch along the top seam allowance.", sBodyText)

        End Select
        ' From here on the list is the same for every closure; only the stitching item above
        ' varies.
        AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the lining to the inside and matching the raw edges and press.", sBodyText)
        ' These items join the finished center piece to the back. The last item staystitches the
        ' curved cup seams that InsertFullBandBraCups later sews the cups into.
        AppendNumberedListItemHTML("With RIGHT sides together, pin each side of the bra center piece to the bra back matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam lines.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Staystitch the curved cup seams on the bra back and center piece.", sBodyText)
        ' The diagram is placed after the list is closed, so it follows every instruction item of
        ' this step.
        EndNumberedListRowHTML(sBodyText)
        ' GuideSheets is used as the path prefix, so it has to end where "FOUNDATION\" can follow
        ' it directly.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\" & sBackStyle & sLowerBand & "Band" & sClosureType & ".png"
        ' Every PlaceImageWithCaptionAboveHTML call in this module passes an empty caption. None
        ' of them is handed sBodyText, so the image reaches the output through that routine and
        ' not through the ByRef parameter.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub


    ''' <summary>
    ''' Cup assembly does not depend on the closure or the band. The diagram name uses only the cup
    ''' token and the piece count, e.g. "FOUNDATION\Demi3PCBraCups.png".
    ''' </summary>
    Friend Sub StitchingBraCups(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Stitch Bra Cups"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Both notes come before the numbered list, so they appear above the first instruction
        ' item. SewFullCoverageBra repeats the same two notes under its first label.
        InsertGSNoteHTML("Use a straight stitch to sew the bra cups together.", sBodyText)
        InsertGSNoteHTML("Place the fabric with the greater stretch on the bottom against the feed dogs.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only the exact text "Three Piece Cup" adds the step that joins the two lower cup halves.
        ' Every other value is treated as a two-piece cup, both here and in the image choice
        ' below.
        If udtStyleText.BraNumCupSeams = "Three Piece Cup" Then
            ' With "Three Piece Cup" the list has seven items; for any other value it starts at
            ' the upper-to-lower cup seam and has six.
            AppendNumberedListItemHTML("Stitch the lower right bra cup to the lower left bra cup along the seamline matching the marking symbols.", sBodyText)
        End If
        AppendNumberedListItemHTML("Stitch the upper bra cup to the lower bra cup along the seamline matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Repeat for lining or padding.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances and press the cup curved seams over a tailors ham to preserve the shape.", sBodyText)
        AppendNumberedListItemHTML("If your fabric is thin or you only have two layers, grade the seam allowances.  Press the horizontal seams up and the vertical seams toward the side of the body.   Topstitch along the seamline.", sBodyText)
        AppendNumberedListItemHTML("If your fabric is thick or you have multiple layers, press the cup seams open and top stitch on both sides of the seamline.", sBodyText)
        AppendNumberedListItemHTML("If not attaching lining or padding, finish the seams as desired.  Finishing methods include topstitching, covering the seam with nylon tricot, soft lace, or Seams Great.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' This repeats the piece-count test above. The list and the diagram stay matched only
        ' while both tests use the same text.
        If udtStyleText.BraNumCupSeams = "Three Piece Cup" Then
            ' Example: the cup token "Strap" gives "FOUNDATION\Strap3PCBraCups.png" here and
            ' "FOUNDATION\Strap2PCBraCups.png" in the other branch. Unlike the full-band steps,
            ' the path has no closure or band folder level.
            sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sUpperCup & "3PCBraCups.png"
        Else
            sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sUpperCup & "2PCBraCups.png"
        End If
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


    End Sub
    ''' <summary>
    ''' Emits two diagrams, the cup insertion and then the lower elastic, both named from the
    ''' closure, cup, back and band tokens. Example:
    ''' "FOUNDATION\BACK\FULLBAND\FullScoopFullBraCups.png" followed by
    ''' "...FullScoopFullBottomElastic.png".
    ''' </summary>
    Friend Sub InsertFullBandBraCups(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Insert Bra Cups"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' For nursing styles this only adds a note saying the later diagrams leave out the
        ' underlay.
        If udtStyle.NursingStyle Then
            ' The note is added before the list opens, so it sits directly under the title.
            InsertGSNoteHTML("The nursing underlay will not be depicted in following diagrams.", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' This step assumes the cups from StitchingBraCups and the band from
        ' FullBandBraCenterPieceAndBack already exist, since it sews one into the other.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the bra cups into the bra band matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip the curves close to the stitching.", sBodyText)
        ' The unwired finishing item falls between trimming and the elastic item, so the elastic
        ' stays the last instruction for every style.
        If udtStyleText.UStyle = "Unwired Bra" Then
            AppendNumberedListItemHTML("Finish the around the cup seams as desired.  We recommend underwire casings to provide shape and support.", sBodyText)
        End If
        ' The text points back to the elastic method, so AttachingBraElastic is meant to appear
        ' earlier in the guide.
        AppendNumberedListItemHTML("Stitch elastic along the entire lower edge of the bra band as described above.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Inside the FULLBAND folder the name still takes sLowerBand. Example: closure 100 with
        ' "Strap Tab" cups, a "Scoop" back and "Partial Band" gives
        ' "FOUNDATION\BACK\FULLBAND\StrapScoopPartialBraCups.png".
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\" & sUpperCup & sBackStyle & sLowerBand & "BraCups.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        ' The second name differs from the first only in its ending, so both files are looked up
        ' for the same combination of tokens.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\" & sUpperCup & sBackStyle & sLowerBand & "BottomElastic.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


    End Sub

    ''' <summary>
    ''' Every SetUnitTextPositions call in this module passes a pair whose second value is about 2.5
    ''' times the first: 1 and 2.5, 1/2 and 1.25, 28 and 70. When a length changes, change both
    ''' values together.
    ''' </summary>
    Friend Sub InsertFullBandUnderwires(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Attach Underwire Channeling"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The "1","2.5" allowance and most of this list's wording are shared with
        ' InsertPartialBandUnderwires, so a text change here normally belongs in both steps.
        AppendNumberedListItemHTML("Measure around the cup seam from the center front to the underarm seam to determine how much underwire channel you need.  Add " & SetUnitTextPositions("1", "2.5") & " to this measurement.", sBodyText)
        AppendNumberedListItemHTML("Working from the WRONG side of the bra, stitch the underwire channel on the inside of the bra cup along the bra cup seam line through both seam allowances being careful not to stitch through the bra fashion fabric.", sBodyText)
        AppendNumberedListItemHTML("The underwire channel should hang over the top of the center front for about " & SetUnitTextPositions("1/2", "1.25") & ".  This overhang will be turned back and stitched to prevent the wire from poking out from the top of the underwire channel.", sBodyText)
        AppendNumberedListItemHTML("The underwire channel should end about " & SetUnitTextPositions("1/2", "1.25") & " short at the underarm.  The raw edge at the underarm will be covered by the elastic stitched along the top of the seam.", sBodyText)
        AppendNumberedListItemHTML("Stitch very close the inner edge of the casing pulling it taut as you sew to help it roll to the inside when finished.", sBodyText)
        ' The same "1/2","1.25" stop point below the top of center front appears in three items of
        ' this list, and the overhang and underarm items use the same pair.
        AppendNumberedListItemHTML("Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        AppendNumberedListItemHTML("Trim the bra cup seam allowances close to the stitching.", sBodyText)
        AppendNumberedListItemHTML("Press the underwire channel and seam allowances to the inside of the bra cups.", sBodyText)
        AppendNumberedListItemHTML("On the RIGHT side of the bra, topstitch along the cup seam line as close to the stitching line as possible.  Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        AppendNumberedListItemHTML("On the WRONG side of the bra, topstitch along the outside edge of the underwire channel.  Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        ' Only "Underwire Bra" gets the wire insertion step. Other styles keep the channel without
        ' a wire, which the overview note recommends for shape and support.
        If udtStyleText.UStyle = "Underwire Bra" Then
            ' The wire goes in only after the channel is fully topstitched, and before the
            ' back-closure finishing item that closes its center front end.
            AppendNumberedListItemHTML("Insert the underarm tip of the wire into the channel.  Most wires have a colored tip the designates the center front of the wire.", sBodyText)
        End If

        ' Only back-closure bras get the step that finishes the channel ends at center front.
        If sClosure = "BACK" Then
            AppendNumberedListItemHTML("Finish the raw edges of the underwire casing at center front, as desired.  The raw edges can be turned and stitched or simply finished with a short straight stitches across the ends if the channel fabric is thick.", sBodyText)
        End If
        ' This item ends the list for every style and closure. The TopElastic diagram placed below
        ' matches it.
        AppendNumberedListItemHTML("Attach elastic along the top edge of the bra cup and bra band.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Example: "FOUNDATION\FRONT\FULLBAND\DemiScoopFullUnderwires.png", then, after a divider,
        ' the matching "TopElastic" diagram.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\" & sUpperCup & sBackStyle & sLowerBand & "Underwires.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' A divider keeps the underwire diagram and the top elastic diagram apart.
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\" & sUpperCup & sBackStyle & sLowerBand & "TopElastic.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Bra top corsets get "OPTIONAL" in the title. The back attachment has one sequence for
    ''' "Scoop" backs and another for all other back styles.
    ''' </summary>
    Friend Sub AttachBraStraps(ByRef sBodyText As String)

        giStepCounter += 1
        ' Only the exact text "Bra Top Corset" changes the title. The list that follows still
        ' depends only on the back style and the cup token.
        Select Case udtStyleText.UStyle
            Case "Bra Top Corset"
                sStepTitle = "Attach Straps - OPTIONAL"
            Case Else
                sStepTitle = "Attach Straps"
        End Select

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' These four notes are added for every style, before the back style branch, so each strap
        ' step starts with them.
        InsertGSNoteHTML("The placement of the straps dramatically affects the fit of the bra.  We highly recommend that you pin or baste the straps in place and try on the bra.  Adjust strap placement, as needed.", sBodyText)
        InsertGSNoteHTML("Straps can be made from strap elastic, self fabric, cording, ribbon, or other decorative trim, if desired.  Straps cut from self fabric should have fusible webbing applied to stabilize the fabric.", sBodyText)
        InsertGSNoteHTML("The following diagrams show attaching straps with strap adjusters.  Omit strap adjusters, if desired.", sBodyText)
        InsertGSNoteHTML("For front strap adjustment, attach the rings to the front of the bra.", sBodyText)
        ' For "Scoop" the strap lies on top of the bra back, WRONG side of the strap to RIGHT side
        ' of the back, and the excess is trimmed inside. Every other back style pins the strap to
        ' the top edge the same way as at the front.
        Select Case sBackStyle
            Case "Scoop"
                ' This note is identical in both branches.
                InsertGSNoteHTML("To reduce bulk, the straps are underlapped not attached to the bra with a seam.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' The step that finishes the top of the strap tabs comes first, and only for the
                ' "Strap" cup token. Both branches do this.
                If sUpperCup = "Strap" Then
                    ' With the "Strap" token the Scoop list has seven items; otherwise it has six.
                    AppendNumberedListItemHTML("Finish the raw edge at the top of the strap tabs.  Edges can be finished by turning under " & SetUnitTextPositions("1/4", "0.6") & " and topstitching or a narrow zigzag or overlock stitch.", sBodyText)
                End If
                AppendNumberedListItemHTML("Pin the bra straps to the bra front where desired with the RIGHT side of the strap against the WRONG side of the bra.", sBodyText)
                AppendNumberedListItemHTML("Using a narrow zigzag stitch, stitch the straps in place covering the raw bottom edge of the strap.", sBodyText)
                AppendNumberedListItemHTML("Lay the bra backs and each strap in their correct positions RIGHT side up.", sBodyText)
                AppendNumberedListItemHTML("Pin the bottom edge of the straps along the seamlines on top of the bra with the WRONG side of the strap against the RIGHT side of the bra back.", sBodyText)
                AppendNumberedListItemHTML("Using a narrow zigzag stitch, stitch the straps to the bra back along the bottom edge of the strap and back stitch at each end of the seamline.", sBodyText)
                AppendNumberedListItemHTML("Trim the excess fabric close to the stitching line on the inside of the bra.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case Else
                InsertGSNoteHTML("To reduce bulk, the straps are underlapped not attached to the bra with a seam.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' In this branch the list has five items with the "Strap" token and four without
                ' it.
                If sUpperCup = "Strap" Then
                    AppendNumberedListItemHTML("Finish the raw edge at the top of the strap tabs.  Edges can be finished by turning under " & SetUnitTextPositions("1/4", "0.6") & " and topstitching or stitching a narrow zigzag or overlock stitch.", sBodyText)
                End If
                AppendNumberedListItemHTML("Pin the bra straps to the bra front where desired with the RIGHT side of the strap against the WRONG side of the bra.", sBodyText)
                AppendNumberedListItemHTML("Using a narrow zigzag stitch, stitch the straps in place covering the raw bottom edge of the strap.", sBodyText)
                ' The back attachment repeats the front pinning and zigzag wording, with the top
                ' edge of the bra backs in place of the bra front.
                AppendNumberedListItemHTML("Pin the bra straps to the top edge of the bra backs where desired with the RIGHT side of the strap against the WRONG side of the bra.", sBodyText)
                AppendNumberedListItemHTML("Using a narrow zigzag stitch, stitch the straps in place covering the raw bottom edge of the strap.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' Longline bras and bra top corsets always use the fixed strap-front and straight-back
        ' diagrams and ignore the cup and back tokens. Other styles build names such as
        ' "FOUNDATION\FrontDemiStraps.png" and "FOUNDATION\BackScoopStraps.png".
        Select Case udtStyleText.UStyle
            ' These fixed names are exactly what the Case Else branch would build from a "Strap"
            ' cup token and a "Straight" back style. These two styles therefore always show that
            ' pair, whatever their own tokens are.
            Case "Longline Bra", "Bra Top Corset"
                sImageName1 = udtImagePath.GuideSheets + "FOUNDATION\FrontStrapStraps.png"
                sImageName2 = udtImagePath.GuideSheets + "FOUNDATION\BackStraightStraps.png"
            Case Else
                sImageName1 = udtImagePath.GuideSheets + "FOUNDATION\Front" & sUpperCup & "Straps.png"
                sImageName2 = udtImagePath.GuideSheets + "FOUNDATION\Back" & sBackStyle & "Straps.png"
        End Select

        ' Both paths go to one call with the captions "Front" and "Back" in that order, matching
        ' sImageName1 and sImageName2.
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

    End Sub

    ''' <summary>
    ''' The title uses the closure's display text.
    ''' </summary>
    Friend Sub AttachFoundationClosures(ByRef sBodyText As String)

        giStepCounter += 1
        ' The title is built for every closure, so closures other than 100 still get a divider and
        ' a title even though no notes or list follow.
        sStepTitle = "Attach " & udtStyleText.BraClosure
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Only closure 100 gets notes and instructions here. Its note requires this step to follow
        ' the upper and lower elastic steps in the guide.
        Select Case udtStyle.BraClosure
            Case 100
                ' The list below covers the eye side first and then the hook side, each as a
                ' five-item sequence in one ten-item row.
                InsertGSNoteHTML("Eyes are typically sewn to the LEFT side of the bra and the hooks are sewn to the RIGHT side of the bra.  For left-handed individuals, you can reverse this positioning, if desired.", sBodyText)
                InsertGSNoteHTML("Hook and eye tape should be attached after the elastic for the upper and lower edges have been attached.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Position the double sided edge of the eye tape over the raw edge of the fabric with the eyes on the OUTSIDE of the garment.  The raw edge of the bra at center back should be sandwiched in between the two flaps on the eye side of the tape.", sBodyText)
                AppendNumberedListItemHTML("Open out the top flap and pin the bra back to the bottom flap on the eye side of the tape.", sBodyText)
                AppendNumberedListItemHTML("Stitch the bottom flap to the bra back using a short straight stitch and backstitch on each end.", sBodyText)
                AppendNumberedListItemHTML("Fold the top flap over the bra back and the bottom flap.", sBodyText)
                AppendNumberedListItemHTML("Stitch with a short straight stitch.  Backstitch on each end of the seamline.", sBodyText)
                AppendNumberedListItemHTML("Position the double-sided edge of the hook tape over the raw edge of the fabric with the hooks on the INSIDE of the garment.  The raw edge of the bra at center back should be sandwiched in between the two flaps on the hook side of the tape.", sBodyText)
                AppendNumberedListItemHTML("Open out the top flap and pin the bra back to the bottom flap on the hook side of the tape.", sBodyText)
                AppendNumberedListItemHTML("Stitch the bottom flap to the bra back using a short straight stitch and backstitch on each end.", sBodyText)
                AppendNumberedListItemHTML("Fold the top flap over the bra back and bottom flap.", sBodyText)
                AppendNumberedListItemHTML("Stitch with a short straight stitch.  Backstitch on each end of the seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                ' With back style "Scoop" this gives "FOUNDATION\BackHooksScoopClosure.png".
                sImageName = udtImagePath.GuideSheets + "FOUNDATION\BackHooks" & sBackStyle & "Closure.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            ' Other closures add nothing after the title.
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' This is the shared elastic method. Later steps refer back to it with "as described above",
    ''' so it has to come before them.
    ''' </summary>
    Friend Sub AttachingBraElastic(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Attaching Elastic"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The percentage guideline is plain text, not built with SetUnitTextPositions, unlike the
        ' stitch sizes in the list below.
        InsertGSNoteHTML("Elastic for each section should be cut slightly shorter than the measured length of each section.  The elastic is stretched to fit when sewn.  The length of the elastic can vary according to personal fit preferences and the type of elastic chosen.  A general guideline is 80% to 85% shorter than the measured length.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("If using decorative elastic with picot edging, mark, and pin the elastic in quarter sections to the RIGHT side of the fabric with the picot edging facing down and the opposite side flush with the edge to be elasticized.  If using regular elastic, stitch the elastic to the WRONG side of the fabric.", sBodyText)
        AppendNumberedListItemHTML("When sewing, stretch the elastic between the pins to fit.", sBodyText)
        ' The "1/8","0.25" stitch pair appears again in the turned-edge item two items later, so
        ' both should change together.
        AppendNumberedListItemHTML("Stitch the elastic using a narrow zigzag stitch (" & SetUnitTextPositions("1/8", "0.25") & " length and width) to just catch the edge of the elastic along the picot edge.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam close to the zig zag stitching.", sBodyText)
        AppendNumberedListItemHTML("Turn the elastic to the inside of the garment and stitch a narrow zigzag stitch (" & SetUnitTextPositions("1/8", "0.25") & " length and width) along the straight edge of the elastic opposite the picot edge stretching it to fit as you sew.", sBodyText)
        AppendNumberedListItemHTML("The picot trim will show along the edge.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The elastic diagram has a fixed name and reads no style token, so this step's output
        ' does not depend on ConstructingBras having run.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\BraElastic.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' In this step closure 100 maps to the "Clasp" suffix and gets the clasp assembly sub-section.
    ''' Any other closure has no suffix and goes straight to the elastic sub-section. Example:
    ''' "FOUNDATION\BACK\PARTIALBAND\ScoopPartialBandClasp.png".
    ''' </summary>
    Friend Sub PartialBandBraCenterPieceAndBack(ByRef sBodyText As String)
        ' For the same closure code, FullBandBraCenterPieceAndBack uses the suffix "Hooks", so the
        ' two center piece steps look up differently named files.
        Dim sClosureType = String.Empty

        Select Case udtStyle.BraClosure
            Case 100
                sClosureType = "Clasp"
            Case Else

        End Select

        giStepCounter += 1
        sStepTitle = "Bra Center Piece and Back"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The sub-section is chosen from the suffix string. "Clasp" adds an "Assemble Clasp" label
        ' and a six-item list, and an empty suffix matches no case, so the step goes straight on
        ' to the elastic sub-section.
        Select Case sClosureType
            Case "Clasp"
                InsertStepLabelHTML("Assemble Clasp", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With WRONG sides together, fold the strap for the clasp in half lengthwise overlapping the raw edges in the center.", sBodyText)
                AppendNumberedListItemHTML("Stitch a narrow zigzag stitch down the center covering the raw edges.", sBodyText)
                AppendNumberedListItemHTML("With the opening of one clasp pointing UP, thread one end of the strap through the clasp and fold over the short end.", sBodyText)
                AppendNumberedListItemHTML("Zigzag stitch over the raw edges to secure.", sBodyText)
                AppendNumberedListItemHTML("With the opening of the other side clasp pointing DOWN, thread one end of the other strap through the clasp and fold over the short end.", sBodyText)
                AppendNumberedListItemHTML("Zigzag stitch over the raw edges to secure.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Hooks"
                InsertStepLabelHTML("Make Bra Center Piece", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Fuse stabilizer to the WRONG side of the bra center piece. The bra center piece should not stretch in the horizontal direction to keep the bra cups from stretching apart when the bra is worn.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bra center piece lining to the bra center piece.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the top and bottom seam allowances.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
                AppendNumberedListItemHTML("Turn the lining to the inside and matching the raw edges and press.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Velcro"
                InsertStepLabelHTML("Make Bra Center Piece", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Fuse stabilizer to the WRONG side of the bra center piece. The bra center piece should not stretch in the horizontal direction to keep the bra cups from stretching apart when the bra is worn.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bra center piece lining to the bra center piece.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the top, center front, and bottom seam allowances.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
                AppendNumberedListItemHTML("Turn the lining to the inside and matching the raw edges and press.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

        End Select

        ' The elastic sub-section is added for every closure.
        InsertStepLabelHTML("Attach Elastic", sBodyText)
        ' This two-item list closes the step for every closure, ending with elastic on the lower
        ' edge of the backs.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the curved cup seams on the bra backs.", sBodyText)
        AppendNumberedListItemHTML("Attach elastic to lower edge of bra backs.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' With an empty suffix the name ends directly in "PartialBand.png", e.g.
        ' "FOUNDATION\FRONT\PARTIALBAND\ScoopPartialBand.png". Here the band part is the literal
        ' "PartialBand", not sLowerBand.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\PARTIALBAND\" & sBackStyle & "PartialBand" & sClosureType & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Here closure 100 gives an empty suffix and every other closure gives "Hooks". The suffix
    ''' sits between the band token and "BraCups", e.g.
    ''' "FOUNDATION\FRONT\PARTIALBAND\DemiScoopPartialHooksBraCups.png".
    ''' </summary>
    Friend Sub AttachPartialBandBraCups(ByRef sBodyText As String)
        ' Declared without an initial value, but both branches of the Select assign it, so it is
        ' set before use.
        Dim sClosureType As String
        Select Case udtStyle.BraClosure
            Case 100
                sClosureType = String.Empty
            Case Else
                sClosureType = "Hooks"
        End Select
        giStepCounter += 1
        sStepTitle = "Insert Bra Cups"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The first list item depends on the closure token and, within the fallback branch, on the
        ' suffix chosen above. Every path then shares the trimming item that follows.
        Select Case sClosure
            Case "Back"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the bra cups to the bra bands and bra center piece matching the marking symbols.", sBodyText)
            Case Else
                ' With the "Hooks" suffix there are two items: the cups are sewn to the bands, and
                ' a front clasp assembly is basted at center front. With an empty suffix, one item
                ' sews the cups to the bands and the center piece.
                Select Case sClosureType
                    Case "Hooks"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bra cups to the bra bands.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, baste the front clasp assembly to the bra cups at center front.", sBodyText)

                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bra cups to the bra bands and bra center piece matching the marking symbols.", sBodyText)
                End Select

        End Select

        AppendNumberedListItemHTML("Trim the seam allowances and clip the curves close to the stitching.", sBodyText)
        If udtStyleText.UStyle = "Unwired Bra" Then
            AppendNumberedListItemHTML("Finish the around the cup seams as desired.  We recommend underwire casings to provide shape and support.", sBodyText)
        End If
        EndNumberedListRowHTML(sBodyText)
        ' The suffix sits after sLowerBand. Closure 100 with "Full Cup", "Scoop" and "Partial
        ' Band" gives "FOUNDATION\BACK\PARTIALBAND\FullScoopPartialBraCups.png", and any other
        ' closure adds "Hooks" before "BraCups".
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\PARTIALBAND\" & sUpperCup & sBackStyle & sLowerBand & sClosureType & "BraCups.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Closure 100 adds "Hooks" to both diagram names. The band part is the literal "Partial", not
    ''' sLowerBand, e.g. "FOUNDATION\BACK\PARTIALBAND\DemiScoopPartialHooksUnderwires.png".
    ''' </summary>
    Friend Sub InsertPartialBandUnderwires(ByRef sBodyText As String)
        ' The mapping matches FullBandBraCenterPieceAndBack: closure 100 gets "Hooks", and every
        ' other code gets an empty suffix.
        Dim sClosureType = String.Empty

        Select Case udtStyle.BraClosure
            Case 100
                sClosureType = "Hooks"
            Case Else

        End Select

        giStepCounter += 1
        sStepTitle = "Attach Underwire Channeling"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Front-closure bras have the center back seam joined first, before the channel steps.
        If sClosure = "FRONT" Then
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the back together along the center back seam.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances and press the seam open.", sBodyText)
        End If
        ' From here the list matches InsertFullBandUnderwires item for item, including the
        ' conditional wire item and the center front finishing item.
        AppendNumberedListItemHTML("Measure around the cup seam from the center front to the underarm seam to determine how much underwire channel you need.  Add " & SetUnitTextPositions("1", "2.5") & " to this measurement.", sBodyText)
        AppendNumberedListItemHTML("Working from the WRONG side of the bra, stitch the underwire channel on the inside of the bra cup along the bra cup seam line through both seam allowances being careful not to stitch through the bra fashion fabric.", sBodyText)
        AppendNumberedListItemHTML("The underwire channel should hang over the top of the center front for about " & SetUnitTextPositions("1/2", "1.25") & ".  This overhang will be turned back and stitched to prevent the wire from poking out from the top of the underwire channel.", sBodyText)
        AppendNumberedListItemHTML("The underwire channel should end about " & SetUnitTextPositions("1/2", "1.25") & " short at the underarm.  The raw edge at the underarm will be covered by the elastic stitched along the top of the seam.", sBodyText)
        AppendNumberedListItemHTML("Stitch very close the inner edge of the casing pulling it taut as you sew to help it roll to the inside when finished.", sBodyText)
        AppendNumberedListItemHTML("Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        AppendNumberedListItemHTML("Trim the bra cup seam allowances close to the stitching.", sBodyText)
        AppendNumberedListItemHTML("Press the underwire channel and seam allowances to the inside of the bra cups.", sBodyText)
        AppendNumberedListItemHTML("On the RIGHT side of the bra, topstitch along the cup seam line as close to the stitching line as possible.  Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        AppendNumberedListItemHTML("On the WRONG side of the bra, topstitch along the outside edge of the underwire channel.  Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        If udtStyleText.UStyle = "Underwire Bra" Then
            AppendNumberedListItemHTML("Insert the underarm tip of the wire into the channel.  Most wires have a colored tip the designates the center front of the wire.", sBodyText)
        End If

        ' Because sClosure is either "BACK" or "FRONT", exactly one closure-dependent addition
        ' applies to this list: the center back seam items for front closures, or this finishing
        ' item for back closures.
        If sClosure = "BACK" Then
            AppendNumberedListItemHTML("Finish the raw edges of the underwire casing at center front, as desired.  The raw edges can be turned and stitched or simply finished with a short straight stitches across the ends if the channel fabric is thick.", sBodyText)
        End If
        AppendNumberedListItemHTML("Attach elastic along the top edge of the bra cup and bra band.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' A closure other than 100 gives names such as
        ' "FOUNDATION\FRONT\PARTIALBAND\DemiScoopPartialUnderwires.png" and, after the divider,
        ' "...DemiScoopPartialTopElastic.png".
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\PARTIALBAND\" & sUpperCup & sBackStyle & "Partial" & sClosureType & "Underwires.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\PARTIALBAND\" & sUpperCup & sBackStyle & "Partial" & sClosureType & "TopElastic.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' A single step with up to four labelled sub-sections. Closure 100 adds "BackHooks" to the
    ''' first diagram only, giving "FOUNDATION\BACK\FULLBAND\FullCoverageBackHooks.png". The later
    ''' diagrams have fixed names under the closure folder.
    ''' </summary>
    Friend Sub SewFullCoverageBra(ByRef sBodyText As String)
        ' Starts empty, so closures other than 100 name the first diagram plainly
        ' "FullCoverage.png".
        Dim sClosureType = String.Empty
        Select Case udtStyle.BraClosure
            Case 100
                sClosureType = "BackHooks"

            Case Else

        End Select

        giStepCounter += 1
        ' The title uses the style's display text directly.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The step has one number but several labelled parts, and each part opens its own list
        ' after its label.
        InsertStepLabelHTML("Bra Center Piece and Bra Cups", sBodyText)
        InsertGSNoteHTML("Use a straight stitch to sew the bra cups together.", sBodyText)
        InsertGSNoteHTML("Place the fabric with the greater stretch on the bottom against the feed dogs.", sBodyText)
        ' This first list combines items found in FullBandBraCenterPieceAndBack and
        ' StitchingBraCups into a single twelve-item row.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Fuse stabilizer to the WRONG side of the bra center piece. The bra center piece should not stretch in the horizontal direction to keep the bra cups from stretching apart when the bra is worn.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bra center piece lining to the bra center piece.", sBodyText)
        ' The closure split is the same as in FullBandBraCenterPieceAndBack: closure 100 stitches
        ' the top and center front, and other closures stitch only the top.
        Select Case udtStyle.BraClosure
            Case 100
                AppendNumberedListItemHTML("Stitch along the top and center front seam allowances.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("Stitch along the top seam allowance.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the lining to the inside and matching the raw edges and press.", sBodyText)
        ' The lower cup halves are always joined here, with no piece-count test as in
        ' StitchingBraCups.
        AppendNumberedListItemHTML("Stitch the lower right bra cup to the lower left bra cup along the seamline matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch the upper bra cup to the lower bra cup along the seamline matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Repeat for lining or padding.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances and press the cup curved seams over a tailors ham to preserve the shape.", sBodyText)
        AppendNumberedListItemHTML("If your fabric is thin or you only have two layers, grade the seam allowances.  Press the horizontal seams up and the vertical seams toward the side of the body.   Topstitch along the seamline.", sBodyText)
        AppendNumberedListItemHTML("If your fabric is thick or you have multiple layers, press the cup seams open and top stitch on both sides of the seamline.", sBodyText)
        AppendNumberedListItemHTML("If not attaching lining or padding, finish the seams as desired.  Finishing methods include topstitching, covering the seam with nylon tricot, soft lace, or Seams Great.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Example: a closure other than 100 gives "FOUNDATION\FRONT\FULLBAND\FullCoverage.png".
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\FullCoverage" & sClosureType & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' This divider is added whether or not the mastectomy sub-section follows.
        InsertImageDivider()
        ' The pocket sub-section sits between cup assembly and setting the cups into the center
        ' piece. That way the pocket is basted to the outer cups before they are joined to the
        ' band.
        If udtStyle.Mastectomy Then
            InsertStepLabelHTML("Make Mastectomy Pocket", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the left and right lower pocket panels together matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Trim the seams, apply desired seam finish and press.", sBodyText)
            AppendNumberedListItemHTML("Stitch the upper pocket cup to the lower pocket cup matching the circle marking symbols along the seamline.", sBodyText)
            AppendNumberedListItemHTML("Clip and press the cup curved seam over a tailors ham to preserve the shape.", sBodyText)
            AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
            AppendNumberedListItemHTML("Clean finish the upper edge of the pocket.", sBodyText)
            AppendNumberedListItemHTML("With the WRONG side of the pocket against the WRONG side of the outer cups, pin the pocket to the cups.", sBodyText)
            AppendNumberedListItemHTML("Baste the pocket section to the outside cup sections stitching from the center front around the bottom of the cups to the top of the sideseam. DO NOT baste across the top of the pocket.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            ' The mastectomy diagram has a fixed name directly under FOUNDATION, not under the
            ' closure folder.
            sImageName = udtImagePath.GuideSheets + "FOUNDATION\FullCoverageMastectomy.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

        InsertStepLabelHTML("Bra Cups and Bra Back", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the bra cups into the bra center piece matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip the curves close to the stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin each side of the bra front to the bra back matching the circle marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
        ' Top and bottom elastic are both listed in this sub-section, whereas the full-band steps
        ' split them between InsertFullBandUnderwires and InsertFullBandBraCups.
        AppendNumberedListItemHTML("Attach elastic along the top edge of the bra band as described above.", sBodyText)
        AppendNumberedListItemHTML("Stitch elastic along the entire lower edge of the bra band as described above.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' For closure 100 this resolves to "FOUNDATION\BACK\FULLBAND\FullCoverageBraCups.png".
        ' Only the closure folder varies in this name and the two that follow.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\FullCoverageBraCups.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        ' The final sub-section is a two-item list followed by two diagrams with a divider between
        ' them.
        InsertStepLabelHTML("Finish the Bra", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Finish the cup seams as desired.  We recommend attaching underwire casing or bias tape.", sBodyText)
        AppendNumberedListItemHTML("Attach elastic to the top and bottom raw edges.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\FullCoverageUnderwires.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\" & sClosure & "\FULLBAND\FullCoverageElastic.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


    End Sub

    ''' <summary>
    ''' Fixed instructions and three fixed diagrams; no style token is used.
    ''' </summary>
    Friend Sub SewLonglineBra(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Longline Bra"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Make Bra Sections", sBodyText)
        ' A single ten-item list covers both the upper and lower sections. The two diagrams below
        ' it are placed before the second label.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, baste the upper front lining to the upper front.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lower side front to the lower front along the princess seam line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip just to the stitching line at the waist.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lower side back to the lower back along the princess seam line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip just to the stitching line at the waist.", sBodyText)
        AppendNumberedListItemHTML("Fold the pleats on the center line of each pleat and bring the upper line of each pleat down to meet the lower line of each pleat. Press the pleats and pin or baste in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the upper bra to the lower bra  matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowance and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the two front sections along the center front line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowance and apply desired seam finish.", sBodyText)

        EndNumberedListRowHTML(sBodyText)
        ' The longline diagram names are numbered 1 to 3 in the order they are placed.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\LonglineBra1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\LonglineBra2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        InsertStepLabelHTML("Finish Bra", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bra front to the bra back along the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowance and apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Finish the upper and lower edges of the bra as desired.  Edges can be clean finished or finished with elastic or decorative trim.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\LonglineBra3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Fixed instructions and diagrams; no style token is used. Back closure and straps are only
    ''' mentioned, not detailed.
    ''' </summary>
    Friend Sub SewSeamlessBra(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Seamless Bra"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The note comes before a thirteen-item list.
        InsertGSNoteHTML("The seamless bra is gathered into a bias binding on the top and bottom of the front bra cups.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Cut the bias binding for the top and bottom according to the measurement provided in your style summary.", sBodyText)
        AppendNumberedListItemHTML("If the bra cups are to be lined, baste the left and right bra cup lining pieces to the left and right bra cups and treat as one layer for subsequent instructions.", sBodyText)
        AppendNumberedListItemHTML("Stitch the bra back to the bra cup at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Sew a basting line through each of the three sets of circle markings.", sBodyText)
        AppendNumberedListItemHTML("Pin the wrong side of the bias binding to the wrong side of the top edges of the left and right sides of the bra gathering the bra cup between the circles to fit the bias binding.", sBodyText)
        AppendNumberedListItemHTML("Stitch the binding to the top edge. Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Roll the bias binding over the seam allowances to the outside of the bra.", sBodyText)
        AppendNumberedListItemHTML("Topstitch close to the edge of the bias binding.", sBodyText)
        AppendNumberedListItemHTML("Repeat to bind the lower edges of the bra.", sBodyText)
        AppendNumberedListItemHTML("Stitch the center front seam together and finish the seam allowance as desired.", sBodyText)
        ' The closure and the straps are single items here, with no sub-list or diagram of their
        ' own in this step.
        AppendNumberedListItemHTML("Attach the back closure.", sBodyText)
        AppendNumberedListItemHTML("Attach the straps where desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The diagrams are placed in the order 1, 3, 2 by file number, with a divider between each
        ' pair.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\SeamlessBra1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\SeamlessBra3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\SeamlessBra2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    'sew pasties
    Friend Sub SewPasties(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Pasties"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch the dart closed in each of the four sections. Press the darts to one side over a tailor’s ham.", sBodyText)
        AppendNumberedListItemHTML("Stitch two section together around the perimeter leaving a small opening through which to turn the pattern.", sBodyText)
        AppendNumberedListItemHTML("Turn the pasties pattern right side out.", sBodyText)
        AppendNumberedListItemHTML("A small casing around the edge can also be stitched to hold boning or millinery wire, if desired.", sBodyText)
        AppendNumberedListItemHTML("Hand stitch the opening shut.", sBodyText)
        ' Three ribbon lengths use paired values: 1 and 2.5, 28 and 70, and 22 and 56. The last
        ' pair has a ratio of about 2.55 rather than exactly 2.5.
        AppendNumberedListItemHTML("Cut one ribbon " & SetUnitTextPositions("1", "2.5") & " long" & ". Stitch center front of the left and right bra cups to hold the two cups to together at the center front as shown.", sBodyText)
        AppendNumberedListItemHTML("Cut two ribbons about " & SetUnitTextPositions("28", "70") & " or the desired length and stitch to the circle markings for the ties around the nape of the neck. Attach the ribbons to the circle markings on the top as shown.", sBodyText)
        AppendNumberedListItemHTML("Cut two more lengths of ribbon about " & SetUnitTextPositions("22", "56") & " long for the straps that tie around the back of the body. Attach the ribbons to the circle markings on the side as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' One fixed diagram closes the step, and no style token is read.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\Pasties.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub


    'Sew Decollete Bra
    Friend Sub SewDecollete(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Decollete Bra"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' This step has a four-item list and one fixed diagram, and it reads no style token or
        ' closure setting.
        AppendNumberedListItemHTML("Clean finish right and left sides of both bra sections.", sBodyText)
        AppendNumberedListItemHTML("Turn up the lower edge and stitch to create a casing.", sBodyText)
        AppendNumberedListItemHTML("Attach straps.", sBodyText)
        AppendNumberedListItemHTML("Insert tie through casing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\Decollete.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' The diagram comes from the SWIMWEAR\ELASTIC folder, named from style text with spaces
    ''' removed. Garment type 10 uses the style, plus the style line but only for "Body Shaper", so
    ''' the name starts "BodyShaper" followed by the style line. Type 12 uses only the bodice style.
    ''' Any other type leaves both parts empty, giving "SWIMWEAR\ELASTIC\ShelfBra.png".
    ''' </summary>
    Friend Sub SewShelfBra(ByRef sBodyText As String)
        ' Both parts start empty, so a garment type other than 10 or 12 contributes nothing to the
        ' name.
        Dim sGarmentStyle As String = String.Empty
        Dim sGarmentType As String = String.Empty
        Select Case giGarmentType
            Case 10
                ' Spaces are removed before the text is used in a file name, e.g. the style text
                ' "Body Shaper" becomes "BodyShaper".
                sGarmentStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
                Select Case udtStyleText.UStyle
                    ' For type 10, the style line is appended only for "Body Shaper". Any other
                    ' style leaves sGarmentType empty, so the name is the compact style followed
                    ' by "ShelfBra.png".
                    Case "Body Shaper"
                        sGarmentType = Replace(udtStyleText.Styleline, " ", String.Empty)
                End Select
            Case 12
                sGarmentStyle = String.Empty
                ' For type 12 the name is the compact bodice style followed by "ShelfBra.png". For
                ' example, a bodice style "A B" gives "SWIMWEAR\ELASTIC\ABShelfBra.png".
                sGarmentType = Replace(udtStyleText.BodiceStyle, " ", String.Empty)
        End Select

        ' Here the title is set before the counter goes up. Both happen before the divider, so the
        ' order has no effect on the output.
        sStepTitle = "Sew Shelf Bra"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Attach elastic to the WRONG side of the shelf bra along the lower raw edge.", sBodyText)
        AppendNumberedListItemHTML("Fold the elastic to the inside and stitch along the center to secure.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, lay the shelf bra against the garment front and baste to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' This is the only diagram in the module taken from the SWIMWEAR folder rather than
        ' FOUNDATION.
        sImageName = udtImagePath.GuideSheets + "SWIMWEAR\ELASTIC\" & sGarmentStyle & sGarmentType & "ShelfBra.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes a fixed four-item list and two fixed diagrams. It reads no style token, so its output
    ''' does not depend on GetBraDetails having run.
    ''' </summary>
    Friend Sub SewNursingBraUnderlay(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Nursing Bra Underlay"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Finish the lower edge of the inner upper cup.", sBodyText)
        AppendNumberedListItemHTML("Finish the neckline and armhole edges of the inner upper cup in the same manner as the outer upper cup section.", sBodyText)
        AppendNumberedListItemHTML("With the RIGHT side of the underlay against the WRONG side of the outer cups, baste the inner upper cup to the outer upper and lower cup sections matching the sideseams and symbols. The outer upper cup will be slightly smaller than the inner cup.", sBodyText)
        ' This item refers to finishing the bra and attaching the straps, so the underlay closure
        ' is sewn only after those later steps in the guide.
        AppendNumberedListItemHTML("After completing the bra and attaching the straps, attach velcro or a hook closure to hold the outer cup to the inner cup.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\NursingUnderlay1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\NursingUnderlay2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' "Full Coverage Bra" adds the lower pocket seam and gets two diagrams. Any other style gets
    ''' the single "MastectomyPocket.png".
    ''' </summary>
    Friend Sub SewMastectomyPocket(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Mastectomy Pocket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' There is no Case Else, so other styles skip the lower pocket seam and start at the
        ' upper-to-lower seam, giving six items instead of seven.
        Select Case udtStyleText.UStyle
            Case "Full Coverage Bra"
                AppendNumberedListItemHTML("Stitch the lower right pocket cup to the lower left pocket cup along the seamline matching the marking symbols.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Stitch the upper pocket cup to the lower pocket cup along the seamline matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Clip and press the cup curved seam over a tailors ham to preserve the shape.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the upper edge of the pocket.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, of the outer cups, pin the pockets to the out cups.", sBodyText)
        AppendNumberedListItemHTML("Baste the pocket section to the outside cup sections stitching from the center front around the bottom of the cups to the top of the sideseam. DO NOT baste across the top of the pocket.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The style is tested a second time for the diagrams. The list and the images stay matched
        ' only while both tests use the same text.
        Select Case udtStyleText.UStyle
            Case "Full Coverage Bra"
                sImageName = udtImagePath.GuideSheets + "FOUNDATION\FullCoverageMastectomy1.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets + "FOUNDATION\FullCoverageMastectomy2.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case Else
                sImageName = udtImagePath.GuideSheets + "FOUNDATION\MastectomyPocket.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select

    End Sub

    ''' <summary>
    ''' Bullet-only fitting advice with no diagram. The widths in the last bullet use the same
    ''' paired values as the rest of the module.
    ''' </summary>
    Friend Sub FittingBras(ByRef sBodyText As String)

        giStepCounter += 1
        ' The title string ends with a space, which is passed as it stands to InsertStepTitleHTML.
        sStepTitle = "Fitting Bras "
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Like the overview step, this is a bullet list closed with EndBulletListRowHTML, and no
        ' diagram follows it.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow("green", "Breasts should not droop or sag inside the bra cups.  The bra should hold the breasts firmly against the chest.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The breasts should be held in a somewhat upright and forward position such that the arms when held at the side do brush the breast flesh.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The breasts should not be squished inside the bra cups and there should be a slight separation between the breasts.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The cup volume should be sufficient to hold the breast flesh.  It should not spill out over the top or sides of the bra cup.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Adequate cup volume and a bra band that fits snugly around the rib cage are necessary before the fit of the underwire can be determined.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Once the underwire is inserted, it should lie flat against the chest and around the breasts under the rib cage.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The neckline of the bra should fit snugly so as to keep the wire in place between the breasts.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The bra back should fit snugly with no gaping or sagging at the top of the bra back.  It needs to be substantial enough to pull the wires apart just slightly and behind the breast tissue at the sideseam.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The underwire at the armpit should pull the breasts forward toward the front of the body and should not poke into the armpit or the underside of the arm.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Straps sewn closer to the sideseams of the bra are better for push up type bras.  They force the breast tissue up and closer to the front producing cleavage.", sBodyText)
        AppendBulletItemHTMLArrow("green", "If one breast is larger than the other, create the bra cups for the larger side.  The smaller side can be padded as much as needed to provide the illusion of even distribution.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Choice of fabrics will dramatically change the fit of the bra.  The greater the stretch of the fabric, the greater the increase in cup volume.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The greatest fabric stretch should run vertically (up and down) on the pattern piece for the lower bra cup.  The greatest stretch of the fabric should run horizontally (across) on the pattern piece for the upper bra cup.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Some breast shapes cannot wear bras with underwires.  If the breast flesh extends back under the arm, a non underwire bra is likely to provide greater comfort.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Underwire casings can be sewn to the bra cup seams in non underwire bras to provide greater support. Wider elastic can also be used in non underwire bras to increase support.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Larger breasts need the full cup style with the straps attached closer to the center front of the bra.  This will provide greater support and uplift to the breasts.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Larger breasts need a larger, more substantial bra back.  Firmer fabrics should be used.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Larger breasts need firmer, more stable fabrics for the lower bra cup.  Stabiliizers made from non-stretch nylon knit can be fused to fabrics for the lower cup to provide more support.  Bonded lace and nylon tricot are both good choices for the lower cup fabrics.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Wider straps provide greater support and reduce digging into the shoulders.", sBodyText)
        ' Three pairs appear in this one bullet: "3/8" and "1" for the minimum, then "1/2" to
        ' "5/8" against "1.25" to "1.5" for larger bustlines.
        AppendBulletItemHTMLArrow("green", "Wider elastic along the lower band will also provide greater support.  The miminum recommended width is " & SetUnitTextPositions("3/8", "1") & ".  Elastic that is " & SetUnitTextPositions("1/2", "1.25") & " to " & SetUnitTextPositions("5/8", "1.5") & " wide is better for larger bustlines.", sBodyText)
        EndBulletListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' A temporary bra sewn for a fitting. The straps are only basted so their position can be
    ''' adjusted after trying it on.
    ''' </summary>
    Friend Sub SewFittingBra(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Fitting Bra"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Unlike StitchingBraCups, this list has no lining, trimming or pressing items for the cup
        ' seam; it goes straight on to the center piece and back.
        AppendNumberedListItemHTML("Stitch the upper bra cup to the lower bra cup along the seamline matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin each side of the bra center piece to the bra back matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam lines.", sBodyText)
        AppendNumberedListItemHTML("Staystitch the bra cup seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the bra cups into the bra band matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances.", sBodyText)
        ' The strap strips use "25" and "65" for the length and "1" and "2.5" for the width.
        AppendNumberedListItemHTML("Cut two strips of fabric about " & SetUnitTextPositions("25", "65") & " long and " & SetUnitTextPositions("1", "2.5") & " parallel to the lengthwise grainline.", sBodyText)
        AppendNumberedListItemHTML("Baste the bra straps to the front and back of the bra, where desired.", sBodyText)
        AppendNumberedListItemHTML("Try on the bra and adjust the position of the straps as needed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The two fitting diagrams are placed back to back with no divider between them, unlike
        ' the other steps here that have several diagrams.
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\FittingBra1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        sImageName = udtImagePath.GuideSheets + "FOUNDATION\FittingBra2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
End Module
