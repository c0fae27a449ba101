''' <summary>
''' Builds the HTML sewing instructions for a set of small gadget items, one Friend routine per
''' item, each writing to the body string the caller passes ByRef. Every routine follows the same
''' order: advance the global giStepCounter, set the shared sStepTitle from udtStyleText.UStyle,
''' call InsertImageDivider, write the step title, open a numbered-list row spanning sColSpan
''' columns, add one item per instruction, and close the row. The open and close calls must bracket
''' the items, so any new instruction belongs between them. The routines share only the module
''' fields and the globals they read, and none checks input or returns a value.
''' </summary>
Module modGGadgets

#Region " Class Variables "

    ''' <summary>
    ''' Scratch title shared by every routine here. Each routine overwrites it and reads it back at
    ''' once, so it holds only the most recent call's title, and nothing depends on its value
    ''' between calls.
    ''' </summary>
    Private sStepTitle As String

#End Region

    ''' <summary>
    ''' Column span passed as text to every CreateNumberedListRowHTML call in this module, so
    ''' changing it changes the width of all gadget instruction rows together.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region " Small Gadgets "
    ''' <summary>
    ''' Adds the armband case instructions as one titled step. Its third to sixth items repeat the
    ''' wording used in SewPhoneCase, so edits to that shared sequence usually need to be made in
    ''' both places.
    ''' </summary>
    Friend Sub SewArmbandCase(ByRef sBodyText As String)

        ' Advanced before any HTML is written, so the step number is already raised when the title
        ' helpers run. Each call adds exactly one.
        giStepCounter += 1
        ' The title comes from the current style text rather than a fixed gadget name, so the
        ' heading depends on udtStyleText being set before this routine is called.
        sStepTitle = "Sew " & udtStyleText.UStyle
        ' This call is not given sBodyText. It runs before the title, and moving it changes where
        ' its effect falls relative to the heading.
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Opens the list row. Every AppendNumberedListItemHTML call that follows adds to this row,
        ' in call order, until EndNumberedListRowHTML closes it.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to case facing and 1/2 of the armband along the marked foldline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the armband in half lengthwise and stitch along the long end and one short end.  Trim the seam allowances and turn right side out and press.", sBodyText)
        ' SetUnitTextPositions receives both the fractional and the decimal form of the seam
        ' allowance, and its result is spliced into the sentence. The measurement shown therefore
        ' depends on that helper, not on this text.
        AppendNumberedListItemHTML("Place the Case piece right sides together with the interfaced piece, having raw edges even. Using short stitches, stitch around the inside line. Carefully cut out the inner section, leaving " & SetUnitTextPositions("1/4", "0.6") & " seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Clip inside corners, turn the interfaced piece to the inside, and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, center and pin each armband section on the right and left sides of the case matching the raw edges and baste.", sBodyText)
        AppendNumberedListItemHTML("Fold case along fold line, right sides together and raw edges even. Stitch around, leaving short edge open. Clip corners and turn right sides out.", sBodyText)
        AppendNumberedListItemHTML("Hem top edge.", sBodyText)
        AppendNumberedListItemHTML("Apply hook and loop tape to each end of the armband where desired.", sBodyText)
        ' Must follow the last item, pairing with the CreateNumberedListRowHTML call that opened
        ' the row.
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the bottle carrier instructions as a single step of eleven list items, using the same
    ''' title and row pattern as the other routines here.
    ''' </summary>
    Friend Sub SewBottleCarrier(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the top raw edge of the bag and turn down the top of the bag on the foldline marked.", sBodyText)
        AppendNumberedListItemHTML("Stitch the hem.", sBodyText)
        AppendNumberedListItemHTML("Attach any pockets at this time.", sBodyText)
        AppendNumberedListItemHTML("Fold the bag in half lengthwise with RIGHT SIDES together and stitch down the long side. Finish the seam.", sBodyText)
        AppendNumberedListItemHTML("Fold the bag strap in half lengthwise with RIGHT SIDES together and stitch the down the long side.", sBodyText)
        AppendNumberedListItemHTML("Turn the strap right side out.", sBodyText)
        AppendNumberedListItemHTML("Attach the straps to the desired location on each side of the bag side. Length of straps can be adjusted as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the bag bottom to the bag.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam and clip the curves. Finish the seam, if desired.", sBodyText)
        AppendNumberedListItemHTML("Turn the bag right side out.", sBodyText)
        AppendNumberedListItemHTML("Attach grommets around the top casing and insert cording for a drawstring.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the garment bag instructions as one step of nine items.
    ''' </summary>
    Friend Sub SewGarmentBag(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Using 2 Garment Bag Lower pieces, install zipper in center seam according to package instructions.", sBodyText)
        AppendNumberedListItemHTML("With right sides together and raw edges even, stitch 2 Garment Bag Lower pieces together along center seam. Open and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch 1 Garment Bag Upper to the Garment Bag Front, taking care not to catch zipper in seam. Repeat with remaining Garment Bag Upper and the Garment Bag Back.", sBodyText)
        AppendNumberedListItemHTML("Hem 1 short end of each Garment Bag Top piece. Stitch remaining short end of Garment Bag Top to 1 short end of 1 Garment Bag Side. Repeat with remaining Garment Bag Top and Garment Bag Side pieces.", sBodyText)
        AppendNumberedListItemHTML("With rights sides together and raw edges even, stitch 1 completed Garment Bag Side/Top piece to the completed Garment Bag Front, beginning at bottom of Garment Bag. Repeat with remaining Garment Bag Side/Top piece. The Garment Bag Top pieces will just meet at the top of the Garment Bag Upper point.", sBodyText)
        ' The text points to Step 5, which is the fifth item added to this row. Inserting or
        ' removing an item above it would make that cross-reference point at the wrong
        ' instruction.
        AppendNumberedListItemHTML("Stitch the Garment Bag Side/Top to the Garment Bag Back as in Step 5.", sBodyText)
        AppendNumberedListItemHTML("Open zipper. With right sides together and Garment Bag Side sections extending on each side, stitch bottom of Garment Bag closed. Turn Garment Bag right sides out thru zipper.", sBodyText)
        AppendNumberedListItemHTML("If desired, make a loop of ribbon and stitch in place at top of Garment Bag.", sBodyText)
        AppendNumberedListItemHTML("If desired, tie short piece of ribbon to zipper pull.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the locker caddy instructions as one step of ten items. No measurement passes through
    ''' SetUnitTextPositions here, so the text is fixed.
    ''' </summary>
    Friend Sub SewLockerCaddy(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the top of each pocket section as desired.", sBodyText)
        AppendNumberedListItemHTML("Place the large pocket at the bottom with the wrong side of the pocket against the right side of on locker caddy piece.", sBodyText)
        AppendNumberedListItemHTML("Place the three shorter pockets in the same manner one on top of the other.", sBodyText)
        AppendNumberedListItemHTML("Baste around the perimeter to hold the pockets in place.", sBodyText)
        AppendNumberedListItemHTML("Cut three or four short pieces of ribbon.", sBodyText)
        AppendNumberedListItemHTML("Fold in half and place along the top seam line with the raw edges matching the raw edge of the top seam and baste in place.", sBodyText)
        AppendNumberedListItemHTML("With right sides together, place the remaining locker caddy piece on top of the piece with the pockets.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the locker caddy body leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the opening closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the armchair caddy instructions as one step of five longer items, several of which pack
    ''' multiple actions into a single numbered entry.
    ''' </summary>
    Friend Sub SewArmchairCaddy(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to 1 Caddy piece, 1 each of Large, Medium, and Small Pocket pieces.", sBodyText)
        AppendNumberedListItemHTML("Place Large Pocket pieces right sides together with raw edges even. Stitch along top edge. Turn right side out and press. Repeat with Medium Pocket and Small Pocket.", sBodyText)
        AppendNumberedListItemHTML("Stack completed pockets with Large Pocket on bottom, Medium pocket in the middle, and Small Pocket on top, having side and bottom raw edges even. Pin or baste in place.", sBodyText)
        AppendNumberedListItemHTML("Lay interfaced Caddy right side up. Place Pockets on Caddy, having bottom and side raw edges even.", sBodyText)
        AppendNumberedListItemHTML("Place remaining Caddy piece on top, right side down. Pin or baste if desired. Stitch all around, leaving a small opening at the top for turning. Turn right sides out and press. Slip stitch opening closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the laptop case instructions as one step of seven items. The last two are optional
    ''' additions rather than construction steps, so new construction steps belong above them.
    ''' </summary>
    Friend Sub SewLaptopCase(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Lay the webbing for the straps along the webbing lines marked on the bag body looping out off the bag to form the handles. Adjust the length of the handles as desired. Stitch securely.", sBodyText)
        AppendNumberedListItemHTML("Attach any inside or outside pockets at this time.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the four corners together to form the bag. Finish the seams.", sBodyText)
        AppendNumberedListItemHTML("Attach one side of the zipper to the top of the bag going from one corner around the front to the opposite corner.", sBodyText)
        AppendNumberedListItemHTML("Attach the other side of the zipper to the top of the bag side panel.", sBodyText)
        AppendNumberedListItemHTML("Buttons or snaps can be sewn close to each corner on the bottom of the bag for feet.", sBodyText)
        AppendNumberedListItemHTML("Buckram or other stiff material can be laid in the bottom of the bag for greater stability.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the laptop sleeve instructions as one step of seven items.
    ''' </summary>
    Friend Sub SewLaptopSleeve(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to one Laptop Sleeve piece.", sBodyText)
        AppendNumberedListItemHTML("Place 2 Pocket pieces rights sides together with raw edges even. Stitch all around, leaving a small opening to turn. Turn right sides out and press. Slip stitch opening closed. Repeat with remaining Pocket pieces.", sBodyText)
        AppendNumberedListItemHTML("Place 1 completed Pocket on each wide flap of interfaced Laptop Sleeve piece. Stitch around three sides.", sBodyText)
        AppendNumberedListItemHTML("Place Laptop Sleeve pieces right sides together having raw edges even. Pockets will be between the layers.", sBodyText)
        AppendNumberedListItemHTML("Stitch all around, leaving a small opening to turn. Turn right sides out and press. Slip stitch opening closed.", sBodyText)
        ' This item ends with a semicolon, and the next item continues its list of tape
        ' placements. The two must stay adjacent and in this order.
        AppendNumberedListItemHTML("Cut Hook and Loop tape into strips and apply as follows: 1 Hook section to inside of top flap, horizontally;", sBodyText)
        AppendNumberedListItemHTML("2 Hook sections to outside of bottom flap, horizontally; 1 Hook section to the outside of each of the side flaps, vertically; 1 Loop section to the inside of each side flap, vertically.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the phone case instructions as one step of six items, including the same seam allowance
    ''' text as SewArmbandCase.
    ''' </summary>
    Friend Sub SewPhoneCase(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to 1 Case piece and 1 Belt Loop piece.", sBodyText)
        ' Same call and arguments as in SewArmbandCase, so both outputs show the seam allowance in
        ' the same form for a given helper result.
        AppendNumberedListItemHTML("Place the Case piece right sides together with the interfaced piece, having raw edges even. Using short stitches, stitch around the inside line. Carefully cut out the inner section, leaving " & SetUnitTextPositions("1/4", "0.6") & " seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Clip inside corners, turn the interfaced piece to the inside, and press.", sBodyText)
        AppendNumberedListItemHTML("Fold case along fold line, right sides together and raw edges even. Stitch around, leaving short edge open. Clip corners and turn right sides out.", sBodyText)
        AppendNumberedListItemHTML("Hem top edge.", sBodyText)
        AppendNumberedListItemHTML("Place Belt Loop pieces right sides together. Stitch all around, leaving small opening for turning. Turn right sides out and press. Stitch each of Belt Loop to each side of Case opening.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Adds the gadget case instructions as one step of ten items, several of which tell the reader
    ''' to repeat earlier actions with the interfaced pieces.
    ''' </summary>
    Friend Sub SewGadgetCase(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to 1 Case piece, 1 Case Flap piece, 1 Belt Loop piece, and 1 Strap piece.", sBodyText)
        ' The repeat at the end of this item produces a second case-and-flap pair. The following
        ' items rely on both pairs existing, since one completed case is slipped into the
        ' interfaced one.
        AppendNumberedListItemHTML("Place the Case Flap piece on the Case piece, right sides together, matching notches. Stitch from notch to notch. Fold Case Flap out and press. Repeat with interfaced Case piece and interfaced Case Flap pieces.", sBodyText)
        AppendNumberedListItemHTML("Fold Case along fold line, right sides together and raw edges even. Beginning at one notch, stitch around case to other notch. Turn right sides out and press. Repeat with interfaced Case piece.", sBodyText)
        AppendNumberedListItemHTML("Slip completed Case into interfaced Case, right sides together and raw edges even. Stitch, leaving a small opening for turning. Turn right sides out and press. Slip stitch opening closed.", sBodyText)
        AppendNumberedListItemHTML("Place 1 Belt Loop piece and 1 interfaced Belt Loop piece right sides together with raw edges even. Stitch all around, leaving a small opening for turning. Turn right sides out and press. Slip stitch opening closed.", sBodyText)
        ' Refers back to the previous item by position, so it must stay directly after the Belt
        ' Loop instruction.
        AppendNumberedListItemHTML("Repeat with remaining Belt Loop pieces. Repeat with Strap.", sBodyText)
        AppendNumberedListItemHTML("Stitch Belt Loop to back of Case.", sBodyText)
        AppendNumberedListItemHTML("Stitch remaining Belt Loop to Flap to form closure. Stitch Loop section of Hook and Loop tape to closure.", sBodyText)
        AppendNumberedListItemHTML("Stitch Hook section to Case.", sBodyText)
        AppendNumberedListItemHTML("Stitch each end of Strap to sides of Case.", sBodyText)
        ' Closes the row. After this, sStepTitle still holds this routine's title until the next
        ' call replaces it.
        EndNumberedListRowHTML(sBodyText)

    End Sub

#End Region

End Module
