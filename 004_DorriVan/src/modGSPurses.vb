' Builds the sewing-instruction section for each purse, bag, glove or mitt style by appending HTML
' to a string the caller owns. Every Sub runs the same sequence. It advances the shared
' giStepCounter, builds a title from "Sew " plus udtStyleText.UStyle, and calls
' InsertImageDivider. It then writes the title with InsertStepTitleHTML, opens a numbered-list row
' with CreateNumberedListRowHTML, appends one item per instruction with
' AppendNumberedListItemHTML, and closes the row with EndNumberedListRowHTML. sBodyText is passed
' ByRef down through every helper, so each call extends the same string the caller holds. The
' open, append and close calls must stay in that order for each step to form one row.
Option Strict Off
Option Explicit On

''' <summary>
''' The module holds the per-style sewing Subs. They are Friend, so any code in the same assembly
''' can call them, and each call produces exactly one titled step.
''' </summary>
Module modGSPurses
    ''' <summary>
    ''' Scratch holder for the step title, shared by every Sub in this module. Each Sub overwrites
    ''' it immediately before passing it to InsertStepTitleHTML, so no Sub depends on a value left
    ''' by an earlier call; it only ever holds the title of the most recent step.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Column span passed as text to CreateNumberedListRowHTML by every Sub in this module.
    ''' Changing it therefore changes the row layout of all the sewing steps at once. ReadOnly keeps
    ''' it fixed after the module initializes it.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Appends the barrel reticule step to sBodyText without clearing it, so the caller's earlier
    ''' content stays in front. The ruffle items come first because later items sandwich the
    ''' gathered ruffles between barrel sections. The lining item says "the same way as above",
    ''' which reads correctly only while it follows the outer-section items.
    ''' </summary>
    Friend Sub SewBarrelReticule(ByRef sBodyText As String)
        ' Advances the shared step counter once per call, before the divider and title are
        ' produced, so anything that reads it during this step sees the new value. Calling the Sub
        ' twice advances it twice and emits the whole step twice.
        giStepCounter += 1

        ' The title depends only on udtStyleText.UStyle at call time, not on which Sub is running,
        ' so the style must be set before the call. For example, with UStyle holding a name X, the
        ' title becomes "Sew X".
        sStepTitle = "Sew " & udtStyleText.UStyle
        ' InsertImageDivider is not handed sBodyText. It is still called ahead of the title so
        ' that the divider comes before this step.
        InsertImageDivider()
        ' The title is appended before the list row is opened, so the heading lands in front of
        ' the numbered instructions in sBodyText.
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("If using ruffle , fold eachruffle in half lengthwise with WRONG sides together and press.", sBodyText)
        ' Each AppendNumberedListItemHTML call adds one item in call order, so the order of these
        ' lines is the order the reader follows. Basting here must precede the gathering item two
        ' lines below, which pulls these stitches.
        AppendNumberedListItemHTML("Stitch a row of basting stitches along the long edges at the seamline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin each ruffle to the larger bottom edge of the barrel reticule matching the raw edges and circle markings.", sBodyText)
        AppendNumberedListItemHTML("Pull the basting stitches to gather the ruffle evenly to match the bottom of the purse.  Pin and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin two sections of the barrel purse together matching the raw edges and circle markings and sandwiching the ruffles in between.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the curved bottom edge with the circle markings.  This will create a purse with two smaller curves at the top and bottom and the two larger curves joined in the middle.", sBodyText)
        ' "Repeat for the other two sections" points back to the two-section join just above it.
        ' Moving either item away breaks that reference.
        AppendNumberedListItemHTML("Repeat for the other two sections.", sBodyText)
        AppendNumberedListItemHTML("Join the lining sections the same way as above.", sBodyText)
        AppendNumberedListItemHTML("Clip the curves and press the seams open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the sideseams of the barrel purse together, matching the notches and raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch the two long sideseams together leaving the sideseams open between the small circle markings.", sBodyText)
        ' Unlike the outer sideseams, the lining sideseams are closed fully. The gap between the
        ' small circles stays only in the outer layer and later becomes the drawstring casing.
        AppendNumberedListItemHTML("Repeat to join the lining pieces at the sideseams without leaving an opening between the small circles.", sBodyText)
        AppendNumberedListItemHTML("On the bottom curve of the barrel purse, run a gather stitch around the opening.", sBodyText)
        ' One item may hold several sentences; everything in a single call shares one list entry.
        AppendNumberedListItemHTML("From the WRONG side, pull the gather stitches tight to close the opening and tie off the gather stitches.  Stitch across the knot several time to secure.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the lining to the bag at the top matching the raw edges and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out and close the opening in the lining at the bottom.", sBodyText)
        ' The casing item depends on the open stretch left between the small circles in the
        ' sideseam item above. SewReticule ends with the same two final items, so a wording change
        ' here likely belongs there as well.
        AppendNumberedListItemHTML("To form the drawstring casing, stitch along the two lines marked between the small circle markings.", sBodyText)
        AppendNumberedListItemHTML("Insert a drawstring and attach a tassel or other decoration to the bottom, if desired.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the muff reticule step. The items follow construction dependencies: the pocket and
    ''' flap are attached to one muff body before the two bodies are joined, and the lining is built
    ''' only after the muff is turned.
    ''' </summary>
    Friend Sub SewMuffReticule(ByRef sBodyText As String)
        ' Same single counter increment as every Sub here; each Sub adds exactly one step, however
        ' many items it lists.
        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        ' The title is inserted through the ByRef parameter, so the caller's string already holds
        ' the heading when the list row opens.
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket lining to the pocket and stitch across the top seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and turn the lining to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("Baste each batting piece to the WRONG side of each muff body.", sBodyText)
        AppendNumberedListItemHTML("Pin the WRONG side of the pocket to the RIGHT side of one muff body matching the raw edges and marking symbols and baste in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch around the muff flap leaving the top seam open between the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam, clip the curves, turn right side out and press.", sBodyText)
        ' Words such as FLAP, WRONG and RIGHT are capitalized inside the literal itself. The
        ' strings are passed as written, so any change in case appears directly in the output.
        AppendNumberedListItemHTML("Baste the WRONG side of the FLAP to the RIGHT side of the muff body over the pocket matching the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Pin the hanging strap to each side of the muff at the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the two muff bodies together and stitch leaving each sideseam open between the small circle markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip the seam allowance to each small circle marking.", sBodyText)
        AppendNumberedListItemHTML("Turn the muff right side out.", sBodyText)
        ' The warning about the flap is kept inside the same item as the stitching it qualifies,
        ' so both appear under one list number.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the two warm lining pieces together and stitch around the lining leaving the sideseams open between the small circle markings.  Be certain not to catch the flap in the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip the seam allowance to each small circle marking.", sBodyText)
        ' Inserting the lining relies on both the muff and the lining having been turned and
        ' clipped in the items above.
        AppendNumberedListItemHTML("Insert the lining into the muff matching the sideseams and circle markings.", sBodyText)
        AppendNumberedListItemHTML("Turn the side seam allowances in on both the muff and lining sideseams and stitch together to close.", sBodyText)
        AppendNumberedListItemHTML("Tack the lining to the top and bottom seams on the inside.", sBodyText)
        AppendNumberedListItemHTML("Attach a button, snap or Velcro to the flap, if desired.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the glove step. Two items build part of their text at call time through
    ''' SetUnitTextPositions, and the rest are fixed literals.
    ''' </summary>
    Friend Sub SewGloves(ByRef sBodyText As String)
        ' Counter is advanced before any output, matching every other Sub.
        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        ' The heading is written before the list row, in the same order as in the other Subs.
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Stitch a " & SetUnitTextPositions("1/8", "0.25") & " tuck along each of the three lines on the marked on the back of the glove.  These tucks are decorative and can be stitched with decorative thread, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the thumb in half and baste between circle 1 and circle 2.", sBodyText)
        AppendNumberedListItemHTML("Try on the thumb and stitch taking a larger seam allowance, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Cut out the thumb hole being careful not to stretch the opening.", sBodyText)
        ' SetUnitTextPositions is called with the same two arguments as the tuck item at the top
        ' of this list. Its return value is concatenated into the middle of the sentence before
        ' the string is appended, so changing this measurement means editing both calls.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the thumb to the thumb hole matching circles 2 and 3 and stitch around the thumb taking a " & SetUnitTextPositions("1/8", "0.25") & " seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Carefully clean finish the raw edges with a hand or machine overcast stitch.", sBodyText)
        AppendNumberedListItemHTML("Turn the thumb right side out.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff to the bottom edge of the glove matching the raw edges and rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch the cuff to the glove.  Press both seam allowances down toward the cuff.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the glove in half along the foldline matching the raw edges of the side seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the side seam from the bottom edge of the cuff to circle 4 on the pinky finger.", sBodyText)
        ' From here to the pinky-finger items the text cites numbered circle markings 4 through 8.
        ' Each item assumes the ones before it are done; for example, the slashes cut in the next
        ' item must exist before the forks are joined.
        AppendNumberedListItemHTML("With RIGHT sides together, fold each fork in half crosswise matching circle 5 and stitch the short seam from circle 6 to circle 5.", sBodyText)
        AppendNumberedListItemHTML("With very sharp pointed scissors, cut the slash lines exactly to the center of each circle 6 and each circle 5 on the glove base.", sBodyText)
        ' A long item with several instructions; splitting it into separate calls would give each
        ' part its own list number.
        AppendNumberedListItemHTML("To join the forks to middle and ring fingers, match and stitch each long straight edge of the fork with the raw edges of the fingers on the back of the glove matching circles marked 7, 6, and 8.  Stitch from 7 to 6 and then 6 to 8 just to the center of each circle.  Take care not to stretch the bias cut forks out of shape.", sBodyText)
        AppendNumberedListItemHTML("Match and stitch each long curved edge of the fork with the raw edges of the middle and ring fingers on the palm side of the glove matching circles marked 7, 5, and 8.  Stitch  from 7 to 5 and then 5 to 8 just to the center of each circle.", sBodyText)
        AppendNumberedListItemHTML("Stitch from circle 7 to circle 7 around the top of the index finger.", sBodyText)
        ' The pinky finger is handled apart from the middle and ring fingers because its fork is
        ' trimmed to fit. The next item stitches exactly the circle pairs named here.
        AppendNumberedListItemHTML("For the pinky finger, pin the long straight edge of the fork to the raw edge of the pinky finger on the back of the glove between circles 6, and 4 and the long straight edge to the palm of the glove between circles 5 and 4.  Trim off the fork in a curve to match the length of the pinky finger.", sBodyText)
        AppendNumberedListItemHTML("Stitch from circle 6 to 4 on the back side of the glove and circle 5 to 4 on the palm side of the glove.", sBodyText)
        AppendNumberedListItemHTML("Press seams and turn the glove right side out.", sBodyText)
        ' The cuff-facing items that close the list depend on the glove having been turned right
        ' side out in the item above.
        AppendNumberedListItemHTML("Clean finish and hem the top raw edge of the cuff facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the two short sides of the cuff facing together and stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the cuff facing to the cuff matching the bottom raw edges and seams and stitch the facing to the cuff.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip the curves and corners and turn the facing to the inside of the glove.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the facing to the cuff seam.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the thumbed mitts step with just 3 items. The setup calls are identical to those in
    ''' the longer Subs, so the output still gets a counter increment, a divider, a title and a full
    ''' list row.
    ''' </summary>
    Friend Sub SewThumbedMitts(ByRef sBodyText As String)
        ' Increments the counter the same way even for a short list; the counter tracks steps, not
        ' items.
        giStepCounter += 1

        ' The same title expression is used in every Sub. Only the items distinguish the styles,
        ' while the heading text comes from udtStyleText.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("With RIGHT sides together, sew the mitts along sideseams and the seams between the thumb and finger openings.", sBodyText)
        ' Leaves the finishing method to the sewer; nothing in the code picks a seam finish.
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the remaining raw edges.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the chapel mitts step, also 3 items. It matches SewThumbedMitts except for the first
    ''' item's text, so the two styles can be edited independently.
    ''' </summary>
    Friend Sub SewChapelMitts(ByRef sBodyText As String)
        giStepCounter += 1

        ' The title is rebuilt here rather than reused, because sStepTitle may hold another Sub's
        ' value from an earlier call.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the mitt along the sideseams.", sBodyText)
        ' Same finishing wording as the thumbed mitts; the two Subs hold separate copies of it.
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish all remaining raw edges.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the scalloped clutch step. Pattern part names such as Back and Flap, Front, Bag Base
    ''' and Flap Facing are capitalized in the strings and emitted as written.
    ''' </summary>
    Friend Sub SewScallopedClutch(ByRef sBodyText As String)
        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        ' Keeps the title ahead of the list, as in the other Subs.
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Apply interfacing to WRONG side of Back and Flap, Front, Bag Base, and Tab.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the two tab pieces together around the curved seam of the tab leaving the straight seam line open. Trim the seam and turn the tab right side out and press.", sBodyText)
        ' The next three items form one sequence: the tab is placed, stitched, flipped up, and
        ' stitched again so the raw edge is enclosed. Reordering them would describe an impossible
        ' sequence.
        AppendNumberedListItemHTML("With the curved seam of the tab facing downward, pin the tab to the front matching the filled circle markings.", sBodyText)
        AppendNumberedListItemHTML("Stitch across the straight edge of the tab. Trim the seam allowance and press the tab up.", sBodyText)
        AppendNumberedListItemHTML("Stitch again across the straight edge of the tab enclosing the raw edge inside the seam.", sBodyText)
        ' Stopping at the circle markings leaves the flap free; the flap-facing item below
        ' finishes the unstitched part.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the Front to the Back and Flap matching the sideseams and circle markings. End stitching at circle markings. Clip the seam allowance at the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Press seams open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch bag base to bottom of bag matching raw edges, rectangle markings, and centers. Press seam toward bag base and turn bag right side out.", sBodyText)
        ' The flap facing is stitched before the lining goes in, because the lining item attaches
        ' to the bottom of this facing.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the Flap Facing to the Flap matching the scalloped edges, sideseam, and circle markings. End stitching at circle markings. Clip the seam allowance at the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Make and apply inside pockets to the lining, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the front and back lining sections together. Leave an opening in one sideseam for turning the bag right side out.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch lining base to bottom of lining matching marking symbols and raw edges.", sBodyText)
        ' The lining is joined only across the Front and the Flap Facing. The turning opening left
        ' in the lining sideseam is then closed in the next item.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the bag across the Front of the bag and the bottom of the Flap Facing and stitch.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out and slip stitch the opening closed.", sBodyText)
        AppendNumberedListItemHTML("Place the lining inside the bag. Topstitch, if desired.", sBodyText)
        AppendNumberedListItemHTML("Attach Velcro or a snap to the tab and the flap for closing.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the gathered clutch step. Outer bag and lining are built in parallel, each lining
    ''' item following its outer counterpart, before the two layers are combined.
    ''' </summary>
    Friend Sub SewGatheredClutch(ByRef sBodyText As String)
        giStepCounter += 1

        ' As elsewhere, the title comes from udtStyleText.UStyle at call time and not from this
        ' Sub's name.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Apply interfacing to WRONG side of bag bodies, bottom, sides, and top band.", sBodyText)
        AppendNumberedListItemHTML("Make and attach any inside pockets to the lining, if desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bag sides to the bag bodies matching the notches and raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch all four sideseams stopping the stitching at the top small circle markings.", sBodyText)
        AppendNumberedListItemHTML("On each side piece, turn under the top seam allowance along the seam line between the circle markings and press.", sBodyText)
        ' This "Repeat" item refers back to the sideseam item two lines up, so the two should stay
        ' together in this order.
        AppendNumberedListItemHTML("Repeat to join the lining sides to the lining body stopping the stitching at the small circle markings.", sBodyText)
        AppendNumberedListItemHTML("On each side piece lining, turn under the top seam allowance along the seam line between the circle markings and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bag bottom to the bag body matching the raw edges and rectangle markings and stitch.", sBodyText)
        AppendNumberedListItemHTML("Repeat to join the lining bottom to the lining body.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, insert the lining into the bag matching the top raw edges and sides.", sBodyText)
        AppendNumberedListItemHTML("Top stitch the lining to the bag along the top of the side panels between the circle markings.", sBodyText)
        ' The gathering stitch is run here so that the later item can pull it up to fit the bands.
        ' Moving it after the band items would leave nothing to gather.
        AppendNumberedListItemHTML("Run a gathering stitch through both the lining and bag across the top of the front and back bag body between the circle markings.", sBodyText)
        ' One item covers both pairs of band sections, ending with a repeat for the second pair.
        AppendNumberedListItemHTML("With RIGHT sides together, pin two band sections together and stitch the short ends and long unmarked top seam line stopping the stitching at the small circle markings. Repeat for the other two band sections.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn the bands right side out.", sBodyText)
        AppendNumberedListItemHTML("Turn under one long band seam along the seam line and press on each band.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the bands to the front and back bag matching the top raw edges and circle markings.", sBodyText)
        ' Depends on the gathering stitch from the item above the band items and on the bands
        ' pinned just before.
        AppendNumberedListItemHTML("Pull the gathering stitches up to gather the top to the bands evenly and pin.", sBodyText)
        AppendNumberedListItemHTML("Stitch the bands to the top of the front and back of the bag.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press them up toward the top of the bag.", sBodyText)
        AppendNumberedListItemHTML("Pin the folded edge of the inside band along the seam covering the raw edges and stitch in place. Stitch in the ditch or top stitch as desired.", sBodyText)
        AppendNumberedListItemHTML("Attach snaps or buttons to close the bag, as desired.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the clam shell purse step with 7 items.
    ''' </summary>
    Friend Sub SewClamShellPurse(ByRef sBodyText As String)
        giStepCounter += 1

        ' Title text is the same style-based form as in the other Subs.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Stitch the darts in both the bag body and the lining and press toward the center of the bag.", sBodyText)
        ' Two instructions share this one string, so they appear under a single list number;
        ' splitting them would shift every later number by one.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the bag body from left small circle marking around the curved bottom to the right small circle marking.Repeat for the lining leaving a small opening at the bottom for turning the bag right side out.", sBodyText)
        AppendNumberedListItemHTML("Clip the seams to the small circles. Trim seams and clip curves.", sBodyText)
        ' Stitching the lining only between the small circles leaves the opening used by the
        ' turning item that follows.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining to the bag from the left small circle marking around the top of the bag to the right small circle marking.", sBodyText)
        AppendNumberedListItemHTML("Trim seams and clip curves and turn bag right side out.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out and slip stitch the lining opening closed.", sBodyText)
        ' The frame is attached last, after the lining opening has been closed in the item above.
        AppendNumberedListItemHTML("Open the purse frame and hand stitch the bag to the frame gathering or pleating the bag as needed to fit the frame.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the bow top bag step. Items run from the body and zipper, through the handles and
    ''' lining, to the bow and knot that finish the bag.
    ''' </summary>
    Friend Sub SewBowTopBag(ByRef sBodyText As String)
        ' Counter increments before the divider, as in every Sub in this module.
        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Apply interfacing to both Bag Body pieces and both Handle pieces.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the two bag body pieces together between the X markings. Press the seam open.", sBodyText)
        ' The zipper goes into the seam stitched between the X markings in the item just above.
        AppendNumberedListItemHTML("Insert the zipper centered between the X markings and stitch around the zipper and across both ends.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the sides and bottom of the two bag body pieces together matching the notches and raw edges.", sBodyText)
        AppendNumberedListItemHTML("Press seam open and turn bag right side out.", sBodyText)
        AppendNumberedListItemHTML("Fold each Handle in half with RIGHT sides together matching notches and stitch the notched seam.", sBodyText)
        AppendNumberedListItemHTML("Turn right side out and press the Handles so that the seam is centered underneath.", sBodyText)
        AppendNumberedListItemHTML("Insert the wider end of each handle section at the each end of the top of the bag matching the X markings. Stitch to secure in place.", sBodyText)
        ' The lining leaves a gap between the X markings so that the next item can stitch it
        ' around the zipper tape.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the two Lining pieces together leaving an opening at the bottom for turning the bag right side out and an opening between the X markings for the zipper tape.", sBodyText)
        AppendNumberedListItemHTML("Insert the Lining into the bag with WRONG sides together and pin the opening around the zipper tape and stitch in place.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out through the bottom opening and slipstitch the opening closed.", sBodyText)
        ' SetUnitTextPositions builds the overlap measurement at call time. Its return is
        ' concatenated between the literal halves before the item is appended.
        AppendNumberedListItemHTML("Lap one short end of Handle over the short end of the other Handle " & SetUnitTextPositions("1/2", "1.25") & " and stitch across the short ends to secure.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the two Bow pieces together leaving a small opening on one side for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Fold into a bow with three equal sections.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the two Knot pieces together along each long side leaving each short end open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Position the bow centered on top of the bag handles and baste in place.", sBodyText)
        ' Wrapping the knot assumes the bow was basted onto the handles in the item just above.
        ' The final item then joins the knot's short ends.
        AppendNumberedListItemHTML("Wrap the Knot around the bow and bag handles and center the two short ends underneath.", sBodyText)
        AppendNumberedListItemHTML("Turn under the raw edge on one short end of the know and insert the other short end into it and stitch to secure.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the ruffle bag step. Outer bag and lining are each assembled first; the band, loops,
    ''' ruffle and handle are then built and attached before the lining is joined at the top.
    ''' </summary>
    Friend Sub SewRuffleBag(ByRef sBodyText As String)
        giStepCounter += 1

        ' Same style-based title expression; the ruffle bag has no title of its own.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Apply interfacing to bag front, bag back, bag base, and bag band.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch bag front to bag back at sideseam matching raw edges and notches.", sBodyText)
        AppendNumberedListItemHTML("Repeat to sew bag front and back lining sections together leaving an opening in one sideseam to turn the bag right side out.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch bag base to bottom of bag matching circle markings.", sBodyText)
        AppendNumberedListItemHTML("Repeat to stitch the bag lining base to the bottom of the bag lining.", sBodyText)
        AppendNumberedListItemHTML("Stitch a line of reinforcing stitches around each corner of the front at the rectangle markings on both the bag and the lining. Clip the seam allowance diagonally to the rectangle markings on the front.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the bias strip in half lengthwise and stitch the long edge of the bias strip leaving the ends open.", sBodyText)
        AppendNumberedListItemHTML("Turn the bias strip right side out and press.", sBodyText)
        ' "Cut into two equal pieces" acts on the bias strip from the two items above. Those
        ' pieces are the loops that the band item after next folds and pins.
        AppendNumberedListItemHTML("Cut into two equal pieces.", sBodyText)
        AppendNumberedListItemHTML("On band, turn under and press the seam allowance on the lower edge and on each short end.", sBodyText)
        AppendNumberedListItemHTML("Fold each loop in half, and pin to each short end of the band matching the raw edges and centered at the X markings. Stitch to secure in place.", sBodyText)
        AppendNumberedListItemHTML("Pin the band to the bag matching the upper raw edges and circle markings. Short ends of band should be turned under and loops should be pinned toward the center front of the bag.", sBodyText)
        AppendNumberedListItemHTML("Topstitch the short ends and lower edge of the band to the bag.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the ruffle in half lengthwise and stitch the two short ends.", sBodyText)
        AppendNumberedListItemHTML("Turn the ruffle right side out and press.", sBodyText)
        ' The gathering stitches run here are pulled up in the next item to fit the ruffle to the
        ' bag top.
        AppendNumberedListItemHTML("Run gathering stitches along the raw edge of the ruffle.", sBodyText)
        AppendNumberedListItemHTML("Pin the ruffle to the top raw edge of the bag matching the raw edges of the ruffle and pulling the gathering stitches. Match the ends of the ruffle to the ends of the bag band. Adjust the gathers evenly and stitch the ruffle in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the handle in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the long raw edge leaving the short ends open.", sBodyText)
        AppendNumberedListItemHTML("Turn the handle right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Pin the raw short ends of the handle to the bag at the sideseams match the raw edges of the ruffle and top of the bag. Baste in place.", sBodyText)
        ' Stitching the lining to the top assumes the ruffle, loops and handle were all attached
        ' in the items above; the text warns to fold them out of the way.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the bag around the top raw edges making certain to fold the ruffle and loops out of the way and stitch around the top pivoting at the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Clip the corners and curves, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out and stitch the opening in the lining closed.", sBodyText)
        AppendNumberedListItemHTML("Press the seams down toward the bottom of the bag and press the ruffle up.", sBodyText)
        AppendNumberedListItemHTML("Sew snaps or Velcro on the inside of the bag to keep it closed, if desired.", sBodyText)
        ' The button is sewn last so that the loops already fixed to the band can slip over it.
        AppendNumberedListItemHTML("Sew button at center front and slip each loop over the button.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the yoga mat bag step. Its items match those of SewRoundBag word for word apart from
    ''' the bag name in two of them, so shared wording changes need to be made in both Subs.
    ''' </summary>
    Friend Sub SewYogaMatBag(ByRef sBodyText As String)
        ' Single increment, the same as every sibling Sub.
        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Clean finish the top raw edge of the yoga mat bag and turn down the top of the bag on the foldline marked.", sBodyText)
        ' The hem item finishes the fold made in the item before it; both describe the top casing
        ' that the grommet item at the end uses.
        AppendNumberedListItemHTML("Stitch the hem.", sBodyText)
        AppendNumberedListItemHTML("Attach any inside and outside pockets at this time.", sBodyText)
        ' The long seam is sewn before the bottom item below, which assumes the bag is already a
        ' tube.
        AppendNumberedListItemHTML("Fold the yoga mat bag in half lengthwise with RIGHT SIDES together and stitch down the long side. Finish the seam.", sBodyText)
        AppendNumberedListItemHTML("Fold the bag strap in half lengthwise with RIGHT SIDES together and stitch the down the long side.", sBodyText)
        AppendNumberedListItemHTML("Turn the strap right side out.", sBodyText)
        AppendNumberedListItemHTML("Attach the straps to the desired location on each side of the bag side. Length of straps can be adjusted as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the bag bottom to the bag.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and clip the curves. Finish the seam, if desired.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out.", sBodyText)
        ' The grommets and cord go into the casing formed by the first two items.
        AppendNumberedListItemHTML("Attach grommets around the top casing and insert cording for a drawstring.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the laundry bag step. The openings left between the circles in the outer sideseams
    ''' become the drawstring casings threaded at the end.
    ''' </summary>
    Friend Sub SewLaundryBag(ByRef sBodyText As String)
        giStepCounter += 1

        ' The title comes from udtStyleText, like every other step.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Attach pockets or purchased trim to the bag body at this time.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the two bag body sections together.", sBodyText)
        ' The side openings left here are what the casing and drawstring items later in the list
        ' rely on.
        AppendNumberedListItemHTML("Stitch around both sides and the bottom of the bag leaving the top of the bag open and leaving the openings between the two circles on each side.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and cut the corners diagonally.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the two bag lining sections together.", sBodyText)
        AppendNumberedListItemHTML("Stitch both sides of the bag lining and the bottom leaving a small opening on the bottom for turning the bag right side out.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the purse to the lining matching the to raw edges. Stitch around the top seam line. Trim the seam.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out through the opening in the bag lining bottom and push the lining down inside the bag. Press.", sBodyText)
        ' The casing lines are stitched only after the lining is inside, because they pass through
        ' both layers.
        AppendNumberedListItemHTML("To form the casing, stitch through both thicknesses along the casing lines.", sBodyText)
        AppendNumberedListItemHTML("Slipstitch the opening closed.", sBodyText)
        ' The drawstring items are optional in the text ("If making..."), yet the code always
        ' appends them.
        AppendNumberedListItemHTML("If making drawstrings fromthe fashion fabric, fold each drawstring piece in half lengthwise with RIGHT SIDES together.", sBodyText)
        AppendNumberedListItemHTML("Stitch the long side of the drawstring.", sBodyText)
        AppendNumberedListItemHTML("Turn the drawstrings right side out and press.", sBodyText)
        ' Threading through the casings depends on the side openings from the outer-bag stitching
        ' item.
        AppendNumberedListItemHTML("Use a safety pin or bodkin to thread the drawstrings through the casings.", sBodyText)
        AppendNumberedListItemHTML("Tie the two ends of the drawstring together on each side of the bag.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the envelope clutch step with 6 items.
    ''' </summary>
    Friend Sub SewEnvelopeClutch(ByRef sBodyText As String)
        giStepCounter += 1

        ' Same title expression as elsewhere; only the items below make this step differ.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the two clutch sections together leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Cut the corners diagonally and turn the clutch right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)
        ' The fold comes after the opening is closed, so the side stitching in the next item holds
        ' the folded pocket shut.
        AppendNumberedListItemHTML("Fold the bottom of the clutch up along the marked foldline.", sBodyText)
        AppendNumberedListItemHTML("Stitch along each side close to the finished edge.", sBodyText)
        ' The closure item ends the list before the row is closed.
        AppendNumberedListItemHTML("Apply snaps, buttons, hook and loop tape or other closure as desired.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the round bag step. The item text matches SewYogaMatBag except for the bag name, so
    ''' edits to common wording should be kept in step across both Subs.
    ''' </summary>
    Friend Sub SewRoundBag(ByRef sBodyText As String)
        ' Counter increment, ahead of any output for this step.
        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Clean finish the top raw edge of the round bag and turn down the top of the bag on the foldline marked.", sBodyText)
        AppendNumberedListItemHTML("Stitch the hem.", sBodyText)
        AppendNumberedListItemHTML("Attach any inside and outside pockets at this time.", sBodyText)
        ' Only the bag name differs from the matching yoga mat item.
        AppendNumberedListItemHTML("Fold the round bag in half lengthwise with RIGHT SIDES together and stitch down the long side. Finish the seam.", sBodyText)
        AppendNumberedListItemHTML("Fold the bag strap in half lengthwise with RIGHT SIDES together and stitch the down the long side.", sBodyText)
        AppendNumberedListItemHTML("Turn the strap right side out.", sBodyText)
        AppendNumberedListItemHTML("Attach the straps to the desired location on each side of the bag side. Length of straps can be adjusted as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the bag bottom to the bag.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and clip the curves. Finish the seam, if desired.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out.", sBodyText)
        ' Same grommet and cord ending as the yoga mat bag.
        AppendNumberedListItemHTML("Attach grommets around the top casing and insert cording for a drawstring.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the shoulder bag step. The strap and flap are each finished before they are layered
    ''' onto the bag body and stitched together in one pass.
    ''' </summary>
    Friend Sub SewShoulderBag(ByRef sBodyText As String)
        giStepCounter += 1

        ' Title is rebuilt fresh in each Sub, so no state carries over from the previous style.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Attach any desired inside or outside pockets to the bag body at this time.", sBodyText)
        AppendNumberedListItemHTML("Pin the one shaped shoulder strap to one shoulder strap along the short edge and stitch.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the other two shoulder strap pieces.  Trim and press the seam", sBodyText)
        ' This item and the next one describe the same seam; they are separate calls, so they get
        ' separate list numbers.
        AppendNumberedListItemHTML("Pin the two shoulder strap sections together and stitching the two long sides.", sBodyText)
        AppendNumberedListItemHTML("Leave the wide seam at the bottom open and the short seam at the top.", sBodyText)
        AppendNumberedListItemHTML("Turn the strap right side out and press.", sBodyText)
        ' The next three items build the flap; the open top left here is the raw edge pinned to
        ' the bag body further down.
        AppendNumberedListItemHTML("Pin the two flap pieces together.", sBodyText)
        AppendNumberedListItemHTML("Stitch along both short sides and the bottom shaped side.", sBodyText)
        AppendNumberedListItemHTML("Leave the top open for turning.", sBodyText)
        AppendNumberedListItemHTML("Turn the flap right side out and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the wide edge of the shaped shoulder strap to the top of the bag body matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Fold the long strap in half and pin the short side of the shoulder strap to the bag body over sandwiching the wide end of the strap in between.", sBodyText)
        ' The flap is layered over both strap ends before the single stitching item that follows,
        ' which joins all layers at once.
        AppendNumberedListItemHTML("Pin the raw edge of the flap to the bag body sandwiching both ends of the shoulder strap in between.", sBodyText)
        AppendNumberedListItemHTML("Stitch all the layers together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the other bag body section to the bag body.", sBodyText)
        AppendNumberedListItemHTML("Stitch both sides and the bottom of the bag together.", sBodyText)
        AppendNumberedListItemHTML("Trim and finish the seam.", sBodyText)
        ' Lining is left optional, and no lining items follow in this Sub.
        AppendNumberedListItemHTML("The bag can be lined at this point, if desired.", sBodyText)
        AppendNumberedListItemHTML("Attach snaps, buttons, or velcro as a closure to the flap and bag body.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the torpedo bag step. The handle and loop are basted to the body before the zipper
    ''' goes in, and the end sections are then added to both bag and lining.
    ''' </summary>
    Friend Sub SewTorpedoBag(ByRef sBodyText As String)
        ' Increments the shared counter the same way as the other Subs.
        giStepCounter += 1

        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        ' Title first, then the list row, keeping the usual order.
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Apply interfacing to bag body, bag ends, bag handle, and bag loop.", sBodyText)
        AppendNumberedListItemHTML("Make and apply any inside pockets to right side of bag body lining, as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the bag body in half lengthwise matching the circle and X markings and stitch between the circle and X markings on each end of the bag body.", sBodyText)
        ' "Repeat for the bag lining" depends on the fold-and-stitch item directly above it.
        AppendNumberedListItemHTML("Repeat for the bag lining.", sBodyText)
        AppendNumberedListItemHTML("Press the seams open.", sBodyText)
        AppendNumberedListItemHTML("Fold handle in half lengthwise and stitch long seam of handle leaving short ends open.", sBodyText)
        AppendNumberedListItemHTML("Trim seam and turn handle right side out and press handle such that seam is centered underneath.", sBodyText)
        AppendNumberedListItemHTML("Fold loop in half lengthwise and stitch long seam of loop leaving short ends open.", sBodyText)
        AppendNumberedListItemHTML("Trim seam and turn loop right side out and press loop such that seam is centered underneath.", sBodyText)
        ' The handle items here and the loop items below follow the same pattern, matching
        ' rectangle and filled rectangle markings respectively.
        AppendNumberedListItemHTML("Fold handle in half matching the two short ends and rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, baste the handle to the bag body matching the raw edges and rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Fold loop in half matching the two short ends and filled rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, baste the loop to the  other side of the bag body matching the raw edges and filled rectangle markings.", sBodyText)
        ' The zipper is inserted after the handle and loop are basted, so both are already in
        ' place along the body when the zipper stitching is done.
        AppendNumberedListItemHTML("Insert the zipper between the X markings on the bag body and stitch to secure in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin each bag end section to the bag body matching the circle markings and raw edges.  Stitch the end sections to the bag body.", sBodyText)
        AppendNumberedListItemHTML("Repeat to sew the lining end sections to the lining body.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, insert lining into bag and position lining opening over zipper tape and stitch in place.", sBodyText)    ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        ' Pairs with the CreateNumberedListRowHTML call made after the title; keeping it last
        ' keeps every item of this step inside that row.
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the back pack step, the longest list in this module at 32 items. Pockets, flap and
    ''' hardware are attached to the body before the panels are joined and the lining, casing, cord
    ''' and straps finish it.
    ''' </summary>
    Friend Sub SewBackPack(ByRef sBodyText As String)
        giStepCounter += 1

        ' Same style-based title as in the other Subs.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Attach any desired pockets to the flap at this time.", sBodyText)
        AppendNumberedListItemHTML("Attach any desired inside or outside pockets to the back pack bag at this time.", sBodyText)
        ' A standalone note item with no sewing action; it still takes a list number.
        AppendNumberedListItemHTML("Pockets can be closed with zippers, snaps, buttons, or Velcro as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the two flap pieces together along the sides and the shaped bottom leaving the top open.", sBodyText)
        AppendNumberedListItemHTML("Turn the flap right side out and press flat.", sBodyText)
        AppendNumberedListItemHTML("Top stitch around the flap.", sBodyText)
        AppendNumberedListItemHTML("Cut a short piece of webbing and attach one side of the squeeze buckle to the flap at the filled circle marking.", sBodyText)
        AppendNumberedListItemHTML("Cut two short pieces of webbing and attach 2 oval rings for the straps to the bottom of the bag at the filled circle markings matching the raw edges of the webbing with the raw edge of the bag bottom.", sBodyText)
        AppendNumberedListItemHTML("Oval rings should point toward the top edge of the bag.", sBodyText)
        AppendNumberedListItemHTML("Cut a short piece of webbing and attach the other side of the squeeze buckle to the bag body at the filled circle marking.", sBodyText)
        AppendNumberedListItemHTML("Stitch securely in place encasing the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Attach two grommets at the top of one side of the bag body at the filled circle markings.", sBodyText)
        ' "As follows" introduces the items after it up to the row of anchoring stitches. They
        ' must stay directly after this line to read as its sub-steps.
        AppendNumberedListItemHTML("Attach the flap, straps, and loop along the flap placement line on the other side of the back bag as follows.", sBodyText)
        AppendNumberedListItemHTML("Center the flap with the top seamline along the flap placement line with the raw edge facing the bottom of the bag.", sBodyText)
        AppendNumberedListItemHTML("Fold a length of webbing into a U shape for the hanging loop and position in the middle of the flap with the bottom of the U pointing toward the top edge of the bag.  Length of webbing will depend upon size of back pack.", sBodyText)
        AppendNumberedListItemHTML("Place two lengths of webbing at outer edges of the flap on each side of the hanging loop.  Length of webbing will depend upon size of back pack.", sBodyText)
        AppendNumberedListItemHTML("The straps should be pointing toward the top of the bag with their raw edges pointing toward the bottom of the bag.", sBodyText)
        ' Stitches through the flap, straps and hanging loop positioned in the three items above;
        ' moving any of them below this line would describe stitching parts not yet placed.
        AppendNumberedListItemHTML("Stitch across the raw edge of the flap catching the straps and hanging loop with short straight or zigzag stitches.", sBodyText)
        AppendNumberedListItemHTML("Stitch two or three rows of stitching to securely anchor the flap, straps, and loop.", sBodyText)
        AppendNumberedListItemHTML("To cover the raw edges, make a patch of coordinating or contrasting fabric cut large enough to cover the area.", sBodyText)
        AppendNumberedListItemHTML("Press under the edges and topstitch in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the bottom and side panel to each side of the bag body matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamlines on both sides and the bottom of the bag.", sBodyText)
        ' "In the same manner" refers to the two panel items just above.
        AppendNumberedListItemHTML("Assemble the lining in the same manner leaving an opening in the lining to turn the bag right side out.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the top seamline of the lining to the top seamline of the bag.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the top of the bag and trim the seam.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out through the opening in the lining.", sBodyText)
        AppendNumberedListItemHTML("Slipstitch the lining opening closed.", sBodyText)
        ' SetUnitTextPositions produces the casing turn-under measurement at call time; its return
        ' is joined into the sentence before the item is appended.
        AppendNumberedListItemHTML("To form the drawstring casing, turn under the top edge of the bag " & SetUnitTextPositions("1", "2.5") & " and stitch close to the edge.", sBodyText)
        ' The cord runs through the grommets attached earlier in the list and the casing formed in
        ' the item above.
        AppendNumberedListItemHTML("Insert the cording into one of the grommets, through the casing and out the other grommet.", sBodyText)
        AppendNumberedListItemHTML("Insert the ends of the cording into a locking toggle and tie a knot.", sBodyText)
        ' The strap ends go into the oval rings attached near the start of the list, which close
        ' the sequence.
        AppendNumberedListItemHTML("Insert the ends of the straps into the oval rings adjusting to the desired length and stitch into place.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub


    ''' <summary>
    ''' Appends the plain reticule step with 6 items. Its final two items match the closing items of
    ''' SewBarrelReticule exactly, so edits to that wording may be needed in both places.
    ''' </summary>
    Friend Sub SewReticule(ByRef sBodyText As String)
        giStepCounter += 1

        ' Title comes from udtStyleText at call time, as in the other Subs.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the four reticule sections together along the sides and pointed bottoms leaving the sideseams open between the circle markings for the drawstring.", sBodyText)
        ' Only the lining gets a turning opening; the outer sections leave their gap between the
        ' circles for the drawstring instead.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the four reticule lining sections together along the sides and pointed bottom leavings an opening in one sideseam for turning.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the lining to the bag at the top matching the raw edges and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out and close the opening in the lining at the bottom.", sBodyText)
        ' Same casing wording as in SewBarrelReticule; it depends on the outer-section gaps left
        ' in the first item.
        AppendNumberedListItemHTML("To form the drawstring casing, stitch along the two lines marked between the small circle markings.", sBodyText)
        AppendNumberedListItemHTML("Insert a drawstring and attach a tassel or other decoration to the bottom, if desired.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the evening wrap step with 7 items, the last Sub in the module.
    ''' </summary>
    Friend Sub SewEveningWrap(ByRef sBodyText As String)
        giStepCounter += 1

        ' Same title expression; the wrap has no custom heading.
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Insert CreateNumberedListRowHTML subroutine
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' **Insert AppendNumberedListItemHTML subroutine as needed**
        AppendNumberedListItemHTML("Fuse a piece of interfacing over the tip end section where the buttonhole marking is located on both the evening wrap and evening wrap facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the evening wrap to the evening wrap facing.", sBodyText)
        ' The small opening left here is what the turning and slipstitch items below use.
        AppendNumberedListItemHTML("Stitch around the entire evening wrap pattern leaving a small opening for turning the evening wrap right side out.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the evening wrap right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Slipstitch the opening closed.", sBodyText)
        ' The buttonhole is made where the interfacing was fused in the first item, so that item
        ' must stay ahead of this one.
        AppendNumberedListItemHTML("Make a buttonhole opening where marked.", sBodyText)
        ' The last line of this precedure should be: EndNumberedListRowHTML sBodyText
        EndNumberedListRowHTML(sBodyText)
    End Sub


End Module
