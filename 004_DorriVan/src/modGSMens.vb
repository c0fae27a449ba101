''' <summary>
''' Builds the HTML sewing steps for men's accessories: neck tie, bow tie, tied bow tie, cummerbund
''' and formal vest. Each Sub follows the same sequence. It bumps the shared step counter, titles
''' the step from udtStyleText.UStyle and inserts a divider and the title. It then opens a numbered
''' list row, appends the instructions in order and closes the row. The formal vest adds
''' instructions chosen by neckline and closure codes, and after closing its list it places images
''' chosen by the same codes. All text goes into the caller's string through the ByRef sBodyText,
''' while sImageName and sStepTitle are scratch fields that each call overwrites before use.
''' </summary>
Module modGSMens
   ''' <summary>
   ''' Holds only the image path about to be placed; it is set right before every
   ''' PlaceImageWithCaptionAboveHTML call, so no value carries over between steps.
   ''' </summary>
   Private sImageName As String
   ''' <summary>
   ''' Rebuilt at the start of every Sub, so a title from a previous step never leaks into the next
   ''' one.
   ''' </summary>
   Private sStepTitle As String

   ''' <summary>
   ''' Column span passed as text to every CreateNumberedListRowHTML call in this module, so all
   ''' five steps share one list width.
   ''' </summary>
   Private ReadOnly sColSpan As String = "3"

   ''' <summary>
   ''' sBodyText is ByRef so each append lands in the caller's document string rather than a local
   ''' copy.
   ''' </summary>
   Friend Sub SewNeckTie(ByRef sBodyText As String)
      'Sew Neck Tie-----------------------------------------------------
      '-----------------------------------------------------------------
      giStepCounter += 1
      ' The title is "Sew " plus the current style text, so a UStyle of "Neck Tie" gives "Sew Neck
      ' Tie".
      sStepTitle = "Sew " & udtStyleText.UStyle
      InsertImageDivider()
      InsertStepTitleHTML(sStepTitle, sBodyText)
      '-----------------------------------------------------------------
      CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      ' Items are numbered in the order they are appended, so reordering these lines reorders the
      ' printed steps.
      AppendNumberedListItemHTML("If desired, apply interfacing to each Neck Tie piece.", sBodyText)
      AppendNumberedListItemHTML("Place Neck Tie Facing for wide end of tie on Wide End of Neck Tie piece. Stitch along both sides and the point. Turn right sides out; finger press only. Repeat with Narrow End of Neck Tie and Facing.", sBodyText)
      AppendNumberedListItemHTML("Place Neck Tie wide end and Neck Tie narrow end right sides together with angled ends together and raw edges even. Stitch. Press seam open.", sBodyText)
      AppendNumberedListItemHTML("Place Neck Tie face up on table. Fold both long edges toward center. Fold edges toward center again, overlapping slightly. Pin or baste in place.", sBodyText)
      AppendNumberedListItemHTML("Slip stitch the top folded edge in place, taking care not to sew thru the front of the Neck Tie.", sBodyText)
      ' Anything appended after this call falls outside the numbered list.
      EndNumberedListRowHTML(sBodyText)
   End Sub
   ''' <summary>
   ''' Same skeleton as SewNeckTie, with a five-item list for a bow tie closed by snaps.
   ''' </summary>
   Friend Sub SewBowTie(ByRef sBodyText As String)
      'Sew Bow Tie-----------------------------------------------------
      '-----------------------------------------------------------------
      giStepCounter += 1
      sStepTitle = "Sew " & udtStyleText.UStyle
      InsertImageDivider()
      InsertStepTitleHTML(sStepTitle, sBodyText)
      '-----------------------------------------------------------------
      CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      AppendNumberedListItemHTML("Apply interfacing to two Bow Tie sections.", sBodyText)
      AppendNumberedListItemHTML("Lay 1 interfaced piece right sides together with 1 fashion fabric piece. Stitch all around, leaving an opening for turning between marks.", sBodyText)
      AppendNumberedListItemHTML("Turn each piece right sides out and press.", sBodyText)
      AppendNumberedListItemHTML("Slip stitch openings closed.", sBodyText)
      AppendNumberedListItemHTML("Apply snaps as marked.", sBodyText)
      EndNumberedListRowHTML(sBodyText)
   End Sub
   ''' <summary>
   ''' Same skeleton; the items depend on one another in order, because the folded tie must exist
   ''' before it is centered on the neckband.
   ''' </summary>
   Friend Sub SewTiedBowTie(ByRef sBodyText As String)
      'Sew Tied Bow Tie-------------------------------------------------
      '-----------------------------------------------------------------
      giStepCounter += 1
      sStepTitle = "Sew " & udtStyleText.UStyle
      InsertImageDivider()
      InsertStepTitleHTML(sStepTitle, sBodyText)
      '-----------------------------------------------------------------
      CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      AppendNumberedListItemHTML("Apply interfacing to one piece each of Tied Bow Tie and Tied Bow Tie Knot.", sBodyText)
      AppendNumberedListItemHTML("Lay Tied Bow Tie pieces right sides together. Stitch around, leaving small opening to turn. Turn right sides out and finger press. Repeat for Tied Bow Tie Knot and Tied Bow Tie Neckband.", sBodyText)
      AppendNumberedListItemHTML("Fold Tied Bow Tie as follows: bring outer dots to meet behind center dot. Ends of Tied Bow Tie should be behind and flattened so that straight edges are to the outside. Slip stitch in place.", sBodyText)
      AppendNumberedListItemHTML("Center Tied Bow Tie on Tied Bow Tie neckband and pin or baste in place. Wrap Tied Bow Tie Knot around center of Tied Bow Tie, bringing ends together in back and encasing Tied Bow Tie Neckband. Slip stitch in place.", sBodyText)
      AppendNumberedListItemHTML("Apply small snaps on each end of Tied Bow Tie Neckband where indicated or as desired.", sBodyText)
      EndNumberedListRowHTML(sBodyText)
   End Sub
   ''' <summary>
   ''' Same skeleton with a nine-item list; the D-ring step must stay last because it uses the tab
   ''' sewn in earlier steps.
   ''' </summary>
   Friend Sub SewCummerbund(ByRef sBodyText As String)
      'Sew Cummerbund--------------------------------------------------
      '-----------------------------------------------------------------
      giStepCounter += 1
      sStepTitle = "Sew " & udtStyleText.UStyle
      InsertImageDivider()
      InsertStepTitleHTML(sStepTitle, sBodyText)
      '-----------------------------------------------------------------
      CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      AppendNumberedListItemHTML("Apply interfacting to all pieces.", sBodyText)
      AppendNumberedListItemHTML("Fold pleated section along fold lines. Meet each fold line to the pleat mark above it. Baste.", sBodyText)
      AppendNumberedListItemHTML("Fold belt in half lengthwise. Stitch along long edge and one short edge. Turn and press.", sBodyText)
      AppendNumberedListItemHTML("Fold tab in half lengthwise. Stitch along long edge and one short edge. Turn and press.", sBodyText)
      AppendNumberedListItemHTML("Stitch tab to one side panel. Stitch belt to remaining side panel.", sBodyText)
      AppendNumberedListItemHTML("Stitch one side panel to each short edge of pleated section.", sBodyText)
      ' SetUnitTextPositions receives both values as strings and its returned text is spliced into
      ' the sentence as the opening size.
      AppendNumberedListItemHTML("Lay facing and pleated panel right sides together, having side panels, tab, and belt between layers. Stitch, leaving a " & SetUnitTextPositions("4", "10") & " opening at the bottom to turn and taking care not to catch side panels, tab, or belt in the stitching.", sBodyText)
      AppendNumberedListItemHTML("Turn facing and pull cummerbund through opening. Slip stitch opening closed.", sBodyText)
      AppendNumberedListItemHTML("Slip tab through two D-rings, fold under and stitch in place.", sBodyText)
      EndNumberedListRowHTML(sBodyText)
   End Sub
   ''' <summary>
   ''' Unlike the other steps, this list varies with udtStyle.FNeckline and udtStyle.UClosure, and
   ''' images are placed after the list is closed.
   ''' </summary>
   Friend Sub SewFormalVest(ByRef sBodyText As String)
      'Sew Formal Vest-------------------------------------------------
      '-----------------------------------------------------------------
      giStepCounter += 1
      sStepTitle = "Sew " & udtStyleText.UStyle
      InsertImageDivider()
      InsertStepTitleHTML(sStepTitle, sBodyText)
      '-----------------------------------------------------------------
      CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      AppendNumberedListItemHTML("Stitch the front waistline darts and press toward the center.", sBodyText)
      AppendNumberedListItemHTML("Apply interfacing to back and belt.", sBodyText)
      AppendNumberedListItemHTML("Apply interfacing along the center front seam of the lining for the buttons and buttonholes.", sBodyText)
      AppendNumberedListItemHTML("Fold belt in half lengthwise. Stitch along long edge and short edge. Trim and clip seam allowances and turn right sides out and press.", sBodyText)
      ' Neckline codes 10 and 11 both add four collar items between belt preparation and belt
      ' attachment; any other code skips them. A collared vest with closure 1 therefore lists 15
      ' items, and a plain vest with closure 3 lists 10.
      Select Case udtStyle.FNeckline
         Case 10, 11  'Collared
            AppendNumberedListItemHTML("Apply interfacing to collar.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch collar to collar facing leaving the shoulder line and neckline open.", sBodyText)
            AppendNumberedListItemHTML("Trim and clip the seam allowances. Turn right side out and press.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT side to WRONG side, baste the collar to the vest along the neckline as shown.", sBodyText)
      End Select
      ' These six common items follow the optional collar block, so their numbers shift by four
      ' when a collar is present.
      AppendNumberedListItemHTML("With RIGHT sides together, stitch each belt to each side of the vest front where marked.  Trim the seam allowances", sBodyText)
      AppendNumberedListItemHTML("With RIGHT sides together, stitch the back to the front along the shoulder seams.  Trim the seam allowances.", sBodyText)
      AppendNumberedListItemHTML("Lay vest pieces right sides together with lining, having backs, belts, and collars between layers.", sBodyText)
      AppendNumberedListItemHTML("Stitch vest and lining together, leaving an opening for turning and taking care not to catch collar, back or belt in stitching.", sBodyText)
      AppendNumberedListItemHTML("Turn vest pieces right sides out and press. Slip stitch openings closed.", sBodyText)
      AppendNumberedListItemHTML("Apply snaps or buttons on neck ends and belt ends as marked.", sBodyText)
      ' Only closure codes 1 and 2 add the buttonhole item; any other code ends the list at the
      ' snaps or buttons item.
      If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
         AppendNumberedListItemHTML("Make buttonholes on left front as marked. Sew buttons on right front. Topstitch edges if desired.", sBodyText)
      End If
      ' The list is closed before any image is placed, so the images follow the instructions.
      EndNumberedListRowHTML(sBodyText)
      'Images----------------------------------------------------------
      '-----------------------------------------------------------------
      Select Case udtStyle.UClosure
         ' Closure 3 places the zipper image first, then the collared or plain vest image.
         Case 3
            ' GuideSheets is joined directly to "SHIRTS\...", so it must already end with a path
            ' separator.
            sImageName = udtImagePath.GuideSheets & "SHIRTS\FormalVestZipper.png"
            ' An empty caption is passed, so only the image is placed.
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Select Case udtStyle.FNeckline
               Case 10, 11 'Collared
                  sImageName = udtImagePath.GuideSheets & "SHIRTS\FormalVestCollar.png"
                  PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
               Case Else
                  sImageName = udtImagePath.GuideSheets & "SHIRTS\FormalVest.png"
                  PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            End Select
         ' Every closure other than 3 lands here, including codes with no buttonhole item, and
         ' places the neckline image before the matching buttons image.
         Case Else
            Select Case udtStyle.FNeckline
               Case 10, 11 'Collared
                  sImageName = udtImagePath.GuideSheets & "SHIRTS\FormalVestCollar.png"
                  PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                  ' A collared neckline uses the collar variant of the buttons image, so it
                  ' matches the collar image above.
                  sImageName = udtImagePath.GuideSheets & "SHIRTS\FormalVestButtonsCollar.png"
                  PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
               Case Else
                  sImageName = udtImagePath.GuideSheets & "SHIRTS\FormalVest.png"
                  PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                  ' A neckline that is not collared pairs the plain vest image with the plain
                  ' buttons image.
                  sImageName = udtImagePath.GuideSheets & "SHIRTS\FormalVestButtons.png"
                  PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            End Select
      End Select
   End Sub
End Module
