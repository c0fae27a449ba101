''' <summary>
''' Builds the sleeve and armhole sections of an HTML sewing guide sheet by appending instruction
''' items to the caller's sBodyText string and placing step illustrations. The branches follow the
''' numeric and text fields of udtStyle and udtStyleText. Step methods bump the shared
''' giStepCounter, add a divider and title, fill numbered or bullet list rows, and then place images
''' by GuideSheets-relative path. Some methods hand off to others: SewShirtSleeveSeam can run
''' SewConvertibleSleeve, ShirtSleevePics and SewShirtSleeveSideSeams, and the last of these can run
''' the placket and hem steps. The module-level title and image-name fields are overwritten on each
''' call and hold no value between steps that any later step relies on.
''' </summary>
Module modGSSleeves2
  ''' <summary>
  ''' Column-span value passed to every list row this module creates, so all of its list rows share
  ''' one width setting.
  ''' </summary>
  Private ReadOnly sColSpan As String = "3"
  ''' <summary>
  ''' Scratch title, set just before each InsertStepTitleHTML call and read by nothing else here.
  ''' </summary>
  Private sStepTitle As String
  ''' <summary>
  ''' Scratch path for single-image placements; each branch assigns it before it is passed on.
  ''' </summary>
  Private sImageName As String
  ''' <summary>
  ''' Left image path for the two-image placements in SetInSleevePics and ShirtSleevePics.
  ''' </summary>
  Private sImageName1 As String
  ''' <summary>
  ''' Right image path for paired placements; SetInSleevePics computes it first and reads it later
  ''' in the same call, so it must be set before the layout Select runs.
  ''' </summary>
  Private sImageName2 As String

  ''' <summary>
  ''' Appends the set-in steps for an eased sleeve cap to sBodyText. It adds no step title, list row
  ''' or image of its own, so its items join whatever list its caller is building. The gusset branch
  ''' adds five items and the plain branch four, and both end with the same two items.
  ''' </summary>
  Friend Sub SewSmoothSleeveCap(ByRef sBodyText As String)


    ' With a gusset, the gusset is sewn to the lower armhole first, and the sleeve is then matched
    ' to the gusset top instead of to the side seam.
    If udtStyle.SleeveGusset Then
      AppendNumberedListItemHTML("With RIGHT sides together, pin one side of the sleeve gusset to the lower part of the GARMENT armhole seam matching the circle marking to the underarm seam and the filled rectangle and circle markings on the front and back sleeve caps and stitch securely from the filled circle marking to the filled rectangle marking.", sBodyText)
      AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the sleeve underarm seam to the top of gusset.", sBodyText)
      AppendNumberedListItemHTML("Pin the sleeve cap to the upper armhole between the filled circle and filled rectangle markings and the lower sleeve to the center top of the gusset.", sBodyText)
      AppendNumberedListItemHTML("Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)
      ' SetUnitTextPositions gets a fraction string and a decimal string, and its result is
      ' spliced into the sentence text. The same pair is used for every second stitching row in
      ' this module.
      AppendNumberedListItemHTML("Stitch the sleeve into the armhole and the top of the gusset being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)

    Else
      ' Without a gusset, the side seam matches the sleeve underarm seam, and the ease markings
      ' are deliberately left unpinned.
      AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.", sBodyText)
      AppendNumberedListItemHTML("Pin the sleeve to the bodice from the underarm seam to the ease markings.  Do not pin the front rectangle and back circle markings as they are part of the sleeve cap ease.", sBodyText)
      AppendNumberedListItemHTML("Pull up the machine basting threads and ease the sleeve evenly, pinning as you go. Check the sleeve cap to be certain no puckers have formed.", sBodyText)
      AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)

    End If

    ' Trimming and pressing are the same for both branches, so they follow the If and always close
    ' the sequence.
    AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)

    AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

  End Sub

  ''' <summary>
  ''' Gathered counterpart of SewSmoothSleeveCap. It has the same structure and appends only, but
  ''' the cap is gathered rather than eased, so the sewing text speaks of catching the gathers
  ''' instead of avoiding puckers.
  ''' </summary>
  Friend Sub SewGatheredSleeveCap(ByRef sBodyText As String)

    ' Gusset case: five items in the same order as the eased version, ending with the double
    ' stitching row.
    If udtStyle.SleeveGusset Then
      AppendNumberedListItemHTML("With RIGHT sides together, pin one side of the sleeve gusset to the lower part of the GARMENT armhole seam matching the circle marking to the underarm seam and the filled rectangle and circle markings on the front and back sleeve caps and stitch securely from the filled circle marking to the filled rectangle marking.", sBodyText)
      AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.   Match the bodice shoulder seam to the shoulder notch and the sleeve underarm seam to the center top of gusset.", sBodyText)
      AppendNumberedListItemHTML("Pin the sleeve cap to the upper armhole between the filled circle and filled rectangle markings and the lower sleeve to the top of the gusset.", sBodyText)
      AppendNumberedListItemHTML("Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
      AppendNumberedListItemHTML("Stitch the sleeve into the armhole and the top of the gusset holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)

    Else
      ' Without a gusset, the front rectangle and back circle markings are pinned first and the
      ' shoulder and side seams are matched after them, the reverse of the eased version.
      AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings.", sBodyText)
      AppendNumberedListItemHTML("Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.", sBodyText)
      AppendNumberedListItemHTML("Pull up the machine basting threads and gather the sleeve evenly, pinning as you go.", sBodyText)
      AppendNumberedListItemHTML("Stitch the sleeve into the armhole holding the fabric on both sides of the needle to catch the gathers properly.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)

    End If

    ' The same two closing items as SewSmoothSleeveCap, appended whichever branch ran.
    AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)

    AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

  End Sub

  ''' <summary>
  ''' Appends five fixed items for a sleeve cap set in along the seamlines. Nothing here depends on
  ''' style fields, and no title, list row or image is added.
  ''' </summary>
  Friend Sub SewCircleSleeveCap(ByRef sBodyText As String)

    AppendNumberedListItemHTML("Reinforce the sleeve seam and clip to the stitching.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the sleeve seam line with the armhole seamline.", sBodyText)
    AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam close to the stitching line.", sBodyText)
    AppendNumberedListItemHTML("Apply any desired seam finishes and press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

  End Sub

  ''' <summary>
  ''' Appends underarm seam items chosen by style text, sleeve seam type and hem shape. Some
  ''' combinations append nothing; for example SleeveSeam 2 with SleeveHemShape 6 falls into the
  ''' inner Case 5, 6, 7 and adds no items.
  ''' </summary>
  Friend Sub SewSleeveUnderarmSeam(ByRef sBodyText As String)
    ' A hem shape of 100 leaves before any item is written, whatever the style or seam type.
    If udtStyle.SleeveHemShape = 100 Then Exit Sub

    ' The "Side Placket" style replaces the underarm seam with a finished placket, so the
    ' SleeveSeam value is ignored for it.
    If udtStyleText.UStyle = "Side Placket" Then
      AppendNumberedListItemHTML("Interface the placket sections, if desired.", sBodyText)
      AppendNumberedListItemHTML("Turn under the seam allowances on each side of the front and back and press.  Trim the seam allowances to one half the width.", sBodyText)
      AppendNumberedListItemHTML("Fold each side of the seam along the marked foldlines encasing the raw edges and press.", sBodyText)
      AppendNumberedListItemHTML("Top stitch close to the folded edge.", sBodyText)
      AppendNumberedListItemHTML("Attach snaps, buttons, snap tape, or hook and loop tape as desired.", sBodyText)
    Else
      ' SleeveSeam 100 adds a dart step ahead of the usual three seam items. Value 4 pivots at the
      ' elbow point, and every other value falls through to the hem-shape check.
      Select Case udtStyle.SleeveSeam
        Case 100

          'fold elbow dart and stitch
          AppendNumberedListItemHTML("Fold and stitch the elbow dart and press down.", sBodyText)
          AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
          AppendNumberedListItemHTML("Stitch the underarm seam along the seam line.", sBodyText)
          AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)

        Case 4
          'Flared seam fold in half, do not stitch the elbow point and overlap the place for the sharp point
          AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
          AppendNumberedListItemHTML("Stitch the underarm seam along the seam line pivoting at the elbow point.", sBodyText)
          AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)

        Case Else
          ' Hem shapes 5, 6 and 7 add nothing at this point; the remaining shapes get the plain
          ' fold, stitch and finish sequence.
          Select Case udtStyle.SleeveHemShape
            Case 5, 6, 7, 100
            Case Else
              'straight seams or taper, fold in half
              AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
              AppendNumberedListItemHTML("Stitch the underarm seam along the seam line.", sBodyText)
              AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seam flat.", sBodyText)
          End Select

      End Select
    End If

  End Sub


  ''' <summary>
  ''' Adds a marking-explanation step with a bullet list, notes and a diagram. Sleeve styles 1 and
  ''' 100 skip the whole step, including the counter increment, so the step numbering does not move
  ''' for them.
  ''' </summary>
  Friend Sub SleeveMarkings(ByRef sBodyText As String)

    Select Case udtStyle.SleeveStyle
      Case 1, 100
      Case Else

        ' The counter is raised before InsertStepTitleHTML, the same order that every step method
        ' in this module follows.
        giStepCounter += 1
        sStepTitle = "Sleeve and Armhole Markings"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertGSNoteHTML("Sleeves are marked as follows:", sBodyText)

        ' The bullet row is opened, given its two arrow items, and closed before the notes that
        ' follow, so the notes stay outside the list.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The FRONT ARMHOLE on the bodice and FRONT CAP on the sleeve will be marked with a filled rectangle.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The BACK ARMHOLE on the bodice and BACK CAP on the sleeve will be marked with a filled circle.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        InsertGSNoteHTML("The armscye markings indicate the front and back patterns.  They are NOT matched together.  They are matched with markings on the sleeve cap.", sBodyText)
        InsertGSNoteHTML("Ease stitching for the sleeve cap is sewn between the two small dots on the front and back sleeve cap.", sBodyText)

        ' The image call receives no sBodyText argument; the path is built from the GuideSheets
        ' root plus a fixed relative name.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveMarkings.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Select

  End Sub

  ''' <summary>
  ''' Emits a complete capelet step: title, one numbered row of eleven items covering the facing,
  ''' armhole binding and top-stitching to the bodice, and then one picture. Its item list matches
  ''' SewCrescentSleeve word for word; only the title and image differ.
  ''' </summary>
  Friend Sub SewShoulderCapeletSleeve(ByRef sBodyText As String)

    giStepCounter += 1
    sStepTitle = "Sew Shoulder Capelet Sleeve"

    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    ' The row is opened here and closed by EndNumberedListRowHTML after the last item, and every
    ' item in between lands inside it.
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT SIDES together pin the sleeve facing to the sleeve.", sBodyText)
    AppendNumberedListItemHTML("Stitch around the sleeve along the seam line leaving an opening for turning.", sBodyText)
    AppendNumberedListItemHTML("Trim the seams, clip the curves, and trim the corners diagonally.", sBodyText)
    AppendNumberedListItemHTML("Turn right side out and press.", sBodyText)
    AppendNumberedListItemHTML("Stitch the opening closed and top stitch, if desired.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the armhole binding along the armhole seam.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam and clip the curves.", sBodyText)
    AppendNumberedListItemHTML("Turn the binding to the inside and press.", sBodyText)
    AppendNumberedListItemHTML("Stitch to secure the binding in place.", sBodyText)
    AppendNumberedListItemHTML("Pin the WRONG SIDE of the sleeve to the RIGHT SIDE of the front and back bodice matching the marking symbols and marking lines.", sBodyText)
    AppendNumberedListItemHTML("Top stitch in place.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' The image is placed after the list row has been closed.
    sImageName = udtImagePath.GuideSheets & "SLEEVES\CapeletSleeves.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Crescent step. Its items are the same as the capelet step, so a wording change to one should
  ''' be weighed against the other.
  ''' </summary>
  Friend Sub SewCrescentSleeve(ByRef sBodyText As String)

    giStepCounter += 1
    sStepTitle = "Sew Crescent Sleeve"

    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT SIDES together pin the sleeve facing to the sleeve.", sBodyText)
    AppendNumberedListItemHTML("Stitch around the sleeve along the seam line leaving an opening for turning.", sBodyText)
    AppendNumberedListItemHTML("Trim the seams, clip the curves, and trim the corners diagonally.", sBodyText)
    AppendNumberedListItemHTML("Turn right side out and press.", sBodyText)
    AppendNumberedListItemHTML("Stitch the opening closed and top stitch, if desired.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the armhole binding along the armhole seam.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam and clip the curves.", sBodyText)
    AppendNumberedListItemHTML("Turn the binding to the inside and press.", sBodyText)
    AppendNumberedListItemHTML("Stitch to secure the binding in place.", sBodyText)
    AppendNumberedListItemHTML("Pin the WRONG SIDE of the sleeve to the RIGHT SIDE of the front and back bodice matching the marking symbols and marking lines.", sBodyText)
    AppendNumberedListItemHTML("Top stitch in place.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "SLEEVES\CrescentSleeves.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Cape sleeve step with four items: the edges are finished first, and the sleeve is basted to
  ''' the front before the back bodice is joined at the shoulders.
  ''' </summary>
  Friend Sub SewCapeSleeve(ByRef sBodyText As String)

    giStepCounter += 1
    sStepTitle = "Sew Cape Sleeve"

    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Clean finish the sleeve overarm seam and the sleeve hemline.", sBodyText)
    AppendNumberedListItemHTML("Reinforce the corner of the sleeve seam and clip to, but not through, the reinforcement stitches.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT SIDES together, pin the cape sleeve to the front bodice matching the shoulder seam and front armhole and baste in place.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the back bodice to the front matching the shoulder seams.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "SLEEVES\CapeSleeves.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' A one-item armhole finishing step with a picture. When gbSmallPatterns is set, doll notes
  ''' keyed by "Clean Finish Armholes" come between the title and the list.
  ''' </summary>
  Friend Sub CleanFinishArmholes(ByRef sBodyText As String)

    giStepCounter += 1
    sStepTitle = "Finish Armholes"

    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    ' The notes are written before the numbered row is opened, so they appear above the
    ' instructions.
    If gbSmallPatterns Then DollsConstructionNotes("Clean Finish Armholes", sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Clean finish or apply bias binding or decorative serging to finish the armholes.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "SLEEVES\CleanFinishArmholes.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Armhole binding step whose item list and image depend on whether the style text is "Side
  ''' Placket". Doll notes keyed by "Bound Armholes" are added first when gbSmallPatterns is set.
  ''' </summary>
  Friend Sub BoundArmholes(ByRef sBodyText As String)

    giStepCounter += 1
    sStepTitle = "Sleeve Binding"

    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    If gbSmallPatterns Then DollsConstructionNotes("Bound Armholes", sBodyText)
    ' "Side Placket" gets four binding items. Every other style gets seven, adding the joining and
    ' lengthwise folding of the facing before it is stitched on.
    Select Case udtStyleText.UStyle
      Case "Side Placket"
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the armhole seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the binding to the armhole seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip the curves.", sBodyText)
        AppendNumberedListItemHTML("Turn the binding to the inside and stitch in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SidePlacketArmholeBinding.png"
      ' Each branch assigns sImageName, so the shared placement after End Select always has a path
      ' chosen for this style.
      Case Else
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the armhole seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the armhole facing in half matching the short ends and stitch the short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the armhole facing in half lengthwise matching the long raw edges and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the binding to the armhole seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip the curves.", sBodyText)
        AppendNumberedListItemHTML("Turn the binding to the inside and stitch in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SLEEVES\BoundArmholes.png"

    End Select
    ' A single placement serves both branches.
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Writes the detachable-sleeve step, which has upper and lower sub-sections separated by step
  ''' labels, optional-stop bullets, zipper instructions, and three pictures at the end.
  ''' </summary>
  Friend Sub SewConvertibleSleeve(ByRef sBodyText As String)

    ' The title is set before the counter is raised here; only the counter increment has to come
    ' before InsertStepTitleHTML.
    sStepTitle = "Convertible Sleeve"

    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    ' The fraction and decimal pair here is "1/8" and "0.25", spliced into the ease-stitch
    ' sentence.
    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together fold the upper and lower sleeves in half matching and pinning the underarm seam lines.", sBodyText)
    AppendNumberedListItemHTML("Stitch the underarm seams along the seam line on the upper and lower sleeves.", sBodyText)
    AppendNumberedListItemHTML("Apply desired seam finish and press the underarm seams flat.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' The bullet row sits between two numbered rows, so each numbered row must be closed before a
    ' bullet row is opened.
    CreateBulletListRowHTML(sColSpan, sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor(), "Instructions show how to insert a separating zipper.  Attach snaps, snap tape, or Velco instead, if desired.", sBodyText)
    EndBulletListRowHTML(sBodyText)

    ' The label splits the step visually without raising giStepCounter.
    InsertStepLabelHTML("Sew Upper Sleeve", sBodyText)
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With WRONG sides together, fold up the bottom edge of the upper sleeve " & SetUnitTextPositions("3/4", "2") & ", press and stitch close to the folded edge.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    CreateBulletListRowHTML(sColSpan, sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor(), "Stop here for upper sleeve and attach snaps, buttons, snap tape, or hook and loop here if a zipper is not desired.", sBodyText)
    EndBulletListRowHTML(sBodyText)

    ' The zipper half without the slider goes on the upper sleeve, and the lower section uses the
    ' half with the slider, so the two must stay paired.
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Separate the zipper and use the half without the zipper slider for the upper sleeve.", sBodyText)
    AppendNumberedListItemHTML("With the zipper face down, align the zipper tape with the bottom folded edge of the sleeve.", sBodyText)
    AppendNumberedListItemHTML("The bottom edge of the zipper should be placed at the underarm seam and pinned going around the back to the front.", sBodyText)
    AppendNumberedListItemHTML("If the zipper is too long and cannot be shortened, overlap the top of the zipper below the bottom edge of the zipper, as shown.", sBodyText)
    AppendNumberedListItemHTML("If the zipper is the correct length, butt top and bottom edges of the zipper together.", sBodyText)
    AppendNumberedListItemHTML("Stitch around the zipper tape along the center of the zipper tape.", sBodyText)
    AppendNumberedListItemHTML("Fold the zipper tape to the inside of the upper sleeve " & SetUnitTextPositions("1 1/4", "3") & ".", sBodyText)
    AppendNumberedListItemHTML("Stitch " & SetUnitTextPositions("1", "2.5") & " from the folded edge.", sBodyText)
    AppendNumberedListItemHTML("Repeat for the other upper sleeve.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' The lower sleeve gets an overcast edge, an optional stop, and then the slider half of the
    ' zipper.
    InsertStepLabelHTML("Sew Lower Sleeve", sBodyText)
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Serge or overcast the upper raw edges on the lower sleeve.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    CreateBulletListRowHTML(sColSpan, sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor(), "Stop here for lower sleeve and attach snaps, buttons, snap tape, or hook and loop here if a zipper is not desired.", sBodyText)
    EndBulletListRowHTML(sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Place the zipper half with the zipper slider along the upper raw edge of the lower sleeve positioned to match the zipper on the upper sleeve.  The top of the zipper should be on the front sleeve at the outseam.", sBodyText)
    AppendNumberedListItemHTML("If the zipper is too long and cannot be shortened, overlap the top of the zipper above the bottom edge of the zipper, as shown.", sBodyText)
    AppendNumberedListItemHTML("If the zipper is the correct length, butt top and bottom edges of the zipper together.", sBodyText)
    AppendNumberedListItemHTML("Stitch around the zipper tape along the center of the zipper tape.", sBodyText)
    AppendNumberedListItemHTML("Fold the zipper tape to the inside of the lower sleeve along the seam line.", sBodyText)
    AppendNumberedListItemHTML("Stitch close to the zipper teeth with a zipper foot.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' Three pictures are placed in a fixed order, numbered 1 to 3 by file name, after all the text
    ' rows have been closed.
    sImageName = udtImagePath.GuideSheets & "SLEEVES\ConvertibleSleeves1.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    sImageName = udtImagePath.GuideSheets & "SLEEVES\ConvertibleSleeves2.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    sImageName = udtImagePath.GuideSheets & "SLEEVES\ConvertibleSleeves3.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Top-level shirt sleeve sequence. A detachable sleeve gets the convertible step and then either
  ''' its hem or its cuffs, and nothing else. Any other sleeve gets an optional hem preparation
  ''' step, the "Sew Sleeve" step, its pictures, and usually the side seam step.
  ''' </summary>
  Friend Sub SewShirtSleeveSeam(ByRef sBodyText As String)

    ' Read once, here, because the value is needed only for ShirtSleevePics after the list has
    ' been written.
    Dim sStyle As String = GetGSShirtSleeveStyle()

    ' When SleeveCuff is 0, SewSleeveHemShape runs; any other value runs SewSleeveCuffs.
    If udtStyle.SleeveDetachable Then
      SewConvertibleSleeve(sBodyText)
      If udtStyle.SleeveCuff = 0 Then
        SewSleeveHemShape(sBodyText)
      Else
        SewSleeveCuffs(sBodyText)
      End If
    Else
      ' Hem shapes 5, 6, 7 and 100 add their own preparation step before the sleeve is sewn, so
      ' that step gets the lower step number. Other hem shapes add nothing here.
      Select Case udtStyle.SleeveHemShape
        Case 5, 6, 7
          SewSleeveHemFacing(sBodyText)
        Case 100
          SleeveHemShapeGodet(sBodyText)
      End Select

      giStepCounter += 1
      sStepTitle = "Sew Sleeve"

      InsertImageDivider()
      InsertStepTitleHTML(sStepTitle, sBodyText)

      ' The shoulder-notch note is skipped for styles 1, 11 and 100 and whenever gbShirtSleeve is
      ' set.
      Select Case udtStyle.SleeveStyle
        Case 1, 11, 100
        Case Else
          If Not gbShirtSleeve Then
            InsertGSNoteHTML("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)
          End If
      End Select

      CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      ' Style-specific items come first inside the same numbered row, followed by the three shared
      ' armhole items. Styles not listed here get only the shared items.
      Select Case udtStyle.SleeveStyle
        Case 17
          'big difference from bishop and short cap is the placket on the center seam
          AppendNumberedListItemHTML("Press under the seam allowance on each center seam.", sBodyText)
          AppendNumberedListItemHTML("Fold under each placket along the foldline and stitch.", sBodyText)
          AppendNumberedListItemHTML("Overlap the front sleeve over the back sleeve.", sBodyText)
          AppendNumberedListItemHTML("Baste the center placket at the hemline.", sBodyText)
          AppendNumberedListItemHTML("Stitch buttonholes and attach buttons or attach snaps or other closures as desired.", sBodyText)

        Case 14
          AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
          AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)

        Case 100
          AppendNumberedListItemHTML("With RIGHT sides together, stitch the lower sleeve to upper sleeve.", sBodyText)
          AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)

        Case 8
          AppendNumberedListItemHTML("From the RIGHT side of the fabric, fold and press each outside pleat line to match the center pleat line.", sBodyText)
          AppendNumberedListItemHTML("Baste the pleat along the sleeve cap at shoulder and across the hemline to hold it in place.", sBodyText)
        ' With a cuff on style 5, the seam stops at the circle markings to leave a cuff opening,
        ' and one extra item explains finishing below them.
        Case 5
          If udtStyle.SleeveCuff > 0 Then
            AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam to the circle markings.", sBodyText)
            AppendNumberedListItemHTML("Clean finish the seam allowances below the circle markings to create the sleeve cuff opening.", sBodyText)
          Else
            AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
          End If
          AppendNumberedListItemHTML("Apply any desired seam finish and press seam.", sBodyText)
      End Select

      ' These three items are appended for every non-detachable style, after any style-specific
      ' ones.
      AppendNumberedListItemHTML("Open out the shoulder seams, and with RIGHT sides together, stitch the sleeve to the garment front and back armhole matching the marking symbols and shoulder notch.", sBodyText)
      AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
      AppendNumberedListItemHTML("Apply desired seam finish and press seams toward sleeve.", sBodyText)
      EndNumberedListRowHTML(sBodyText)

      ' Pictures come after the row is closed. This call takes no sBodyText, only the style string
      ' read at the start.
      Call ShirtSleevePics(sStyle)

      ' "Side Placket" styles skip the side and underarm seam step.
      Select Case udtStyleText.UStyle
        Case "Side Placket"
        Case Else
          SewShirtSleeveSideSeams(sBodyText)

      End Select

    End If

  End Sub

  ''' <summary>
  ''' Adds the side and underarm seam step. It picks its wording from a garment style string, builds
  ''' an image path from garment type, length and waist fit, and then, for shirt sleeves only, hands
  ''' off to the placket and hem steps.
  ''' </summary>
  Friend Sub SewShirtSleeveSideSeams(ByRef sBodyText As String)

    ' All four strings come from helper calls and feed only the text branches and image paths
    ' below.
    Dim sStyle As String = GetGSStyleForShirtSleeve()
    Dim sBodyLength As String = GetGSBodiceLength()
    Dim sGarmentType As String = GetGSSideseamsGarmentType()
    Dim sWaistFit As String = GetGSWaistFit()
    Dim sImageNamePath As String
    Dim sLeotardLengthText As String = ""

    giStepCounter += 1
    sStepTitle = "Sew Side and Underarm Seams"

    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    ' Jumpsuit styles add an inseam item and Leotard may add a crotch seam item. The stitching
    ' range sentence differs by style, and the finish and press items are shared.
    Select Case sStyle
      Case "JumpsuitClassic", "JumpsuitOversized"
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at side/sleeve underarm seams matching marking symbols and hiplines.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamline from the pant hem to the sleeve hem.", sBodyText)
        AppendNumberedListItemHTML("Stitch the front to the back along the pant inseams.", sBodyText)
      Case "Leotard"
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at side/sleeve underarm seams matching marking symbols and hiplines.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamline from the leg opening to the sleeve hem.", sBodyText)
        'there may have already been a twill tape or crotch panel in the crotch seam so only sewing the crotch seam if there is not a twill tape/crotch panel is needed
        If udtStyle.CrotchPanel = False Then AppendNumberedListItemHTML("Stitch the crotch seam.", sBodyText)
      Case Else
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at side/sleeve underarm seams matching marking symbols and hiplines.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamline from the bodice hem to the sleeve hem.", sBodyText)
    End Select

    AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
    AppendNumberedListItemHTML("Press the seams.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' "Dress" and "Jumpsuit" include a body length folder. For example, "Dress" gives GuideSheets
    ' & "SEAMS\SIDE\Dress\" & length & "\" & fit & "\", while any other type omits the length
    ' level.
    Select Case sGarmentType
      Case "Dress", "Jumpsuit"
        sImageNamePath = udtImagePath.GuideSheets & "SEAMS\SIDE\" & sGarmentType & "\" & sBodyLength & "\" & sWaistFit & "\"
      Case Else
        sImageNamePath = udtImagePath.GuideSheets & "SEAMS\SIDE\" & sGarmentType & "\" & sWaistFit & "\"
    End Select

    ' These named style texts use fixed image paths, so the computed sImageNamePath is used only
    ' by Case Else.
    Select Case udtStyleText.UStyle
      Case "Leotard"
        ' With LeotardLegStyle 4 the file becomes "ClassicSideUnderarmLittleboy.png"; any other
        ' leg style keeps "ClassicSideUnderarm.png".
        If udtStyle.LeotardLegStyle = 4 Then sLeotardLengthText = "Littleboy"
        sImageName = udtImagePath.GuideSheets & "LEOTARDS\SIDE\ClassicSideUnderarm" & sLeotardLengthText & ".png"
      Case "Jeans"
        sImageName = udtImagePath.GuideSheets & "JACKETS\JeansJacketSideUnderarmSeams.png"
      Case "Hoodie"
        sImageName = udtImagePath.GuideSheets & "JACKETS\HoodieSideUnderarmSeams.png"
      Case "Ribbing Inset"
        sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\SHEATH\UNFITTED\NCRibbingInsetSideUnderarmSeams.png"
      Case "Crawler"
        sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\JUMPSUIT\NOWAISTLINE\UNFITTED\NCInfantCrawlerSideUnderarmSeams.png"
      Case Else
        ' The name is assembled as path & "NC" & style & "SideUnderarmSeams.png", so every style
        ' string needs a matching file in the computed folder.
        sImageName = sImageNamePath & "NC" & sStyle & "SideUnderarmSeams.png"
    End Select

    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    ' Only shirt sleeves continue into the placket and hem steps from here.
    If gbShirtSleeve Then
      ' A placket step is added when either the cuff or the placket value is above zero.
      If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
        SewSleevePlacket(sBodyText)
      End If
      ' Hem shapes 3 and 4 always get the hem step, even with a cuff. Other shapes get it only
      ' when there is no cuff; for example hem shape 2 with SleeveCuff 1 gets a placket but no hem
      ' step.
      Select Case udtStyle.SleeveHemShape
        Case 3, 4
          SewSleeveHemShape(sBodyText)
        Case Else
          If udtStyle.SleeveCuff = 0 Then
            SewSleeveHemShape(sBodyText)
          End If
      End Select
    End If

  End Sub

  ''' <summary>
  ''' Adds the raglan or peasant seam step. The front style picks the title and whether dart or
  ''' overarm items come first, and the raglan style text picks the picture.
  ''' </summary>
  Friend Sub SewRaglanSeams(ByRef sBodyText As String)

    Dim sFrontStyle As String = GetGSFrontStyle()

    Select Case sFrontStyle
      Case "Warm Up" 'the raglan dart or the no dart has been calculated on the warm up pattern but not on children PJs or coverups
        sStepTitle = "Raglan Seams"
        ' This assignment changes the shared udtStyleText.RaglanStyle, so the picture Select
        ' below, and any later reader of the field, sees "No Dart" for a "Warm Up" front.
        udtStyleText.RaglanStyle = "No Dart"
      Case "Peasant"
        sStepTitle = "Peasant Seams"
      Case Else
        sStepTitle = "Raglan Seams"
    End Select

    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

    ' Only a "Raglan" front gets the dart or overarm items. "Warm Up", "Peasant" and other fronts
    ' go straight to the shared bodice seam items.
    Select Case sFrontStyle
      Case "Raglan"
        Select Case udtStyleText.RaglanStyle
          Case "Two Piece"
            AppendNumberedListItemHTML("Fold raglan sleeve in half with RIGHT sides together matching the shoulder dart and overarm seam. Pin and stitch the shoulder dart and overarm seam from the sleeve hem to the neck edge.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowance, apply desired seam finish and press the seam.", sBodyText)
          Case Else 'center seam or shoulder dart
            AppendNumberedListItemHTML("Fold raglan sleeve in half with RIGHT sides together matching the shoulder dart.  Pin and stitch the shoulder dart.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowance and mitre at the dart point to remove bulk.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
        End Select
    End Select
    ' The front seam is pinned and stitched before the back, and both run from the underarm to the
    ' neck edge.
    AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve FRONT raglan seam to raglan seam on FRONT bodice matching the marking symbols.", sBodyText)
    AppendNumberedListItemHTML("Stitch from underarm to neck edge along the seamline.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, pin the sleeve BACK raglan seam to raglan seam on BACK bodice matching the marking symbols.", sBodyText)
    AppendNumberedListItemHTML("Stitch from underarm to neck edge along the seamline.", sBodyText)
    AppendNumberedListItemHTML("Apply desired seam finish and press the seams flat.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' Picture choice goes by RaglanStyle alone, so a "Peasant" front uses whatever value that
    ' field already holds.
    Select Case udtStyleText.RaglanStyle
      Case "Two Piece"
        sImageName = udtImagePath.GuideSheets & "SLEEVES\RaglanOverarmSeam.png"
      Case "No Dart"
        sImageName = udtImagePath.GuideSheets & "SLEEVES\RaglanNoDart.png"
      Case Else
        sImageName = udtImagePath.GuideSheets & "SLEEVES\RaglanShoulderDart.png"
    End Select
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Places the pictures for set-in sleeve styles. It first works out the seam picture in
  ''' sImageName2 from the seam type, hem shape and treatment, and then lays out images by sleeve
  ''' style. Some layouts pair the style picture with that seam picture, and most end with a cap
  ''' picture.
  ''' </summary>
  Friend Sub SetInSleevePics()

    ' Becomes "Gusset" when a gusset is used. It is appended to cap file names, so
    ' "SleeveCapSetIn.png" becomes "SleeveCapSetInGusset.png".
    Dim sSleeve As String = ""

    If udtStyle.SleeveGusset Then
      sSleeve = "Gusset"
    End If

    ' Every branch of this Select assigns sImageName2, so it always holds a path before the
    ' overrides below.
    Select Case udtStyle.SleeveSeam
      Case 3
        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamCurved.png"
      Case 100
        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamElbowDart.png"
      Case 4
        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamFlared.png"
      Case 2
        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamStraight.png"
      Case Else
        Select Case udtStyle.SleeveStyle
          Case 100
            sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamElbowDart.png"
          Case Else
            If udtStyle.SleeveCuff = 0 Then
              sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTaperedNoCuff.png"
            Else
              sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SleeveSeamTapered.png"
            End If
        End Select

    End Select

    ' The overrides run in order. Hem shape 100 clears the seam picture, and the "Angel" treatment
    ' then sets one even when the hem shape is 100.
    If udtStyle.SleeveHemShape = 100 Then sImageName2 = String.Empty
    If udtStyleText.SleeveTreatment = "Angel" Then sImageName2 = udtImagePath.GuideSheets & "SLEEVES\AngelSeam.png"

    ' Sleeve styles 11, 12, 13, 15 and 16, and any value not listed, place no images at all.
    Select Case udtStyle.SleeveStyle
      Case 3
        sImageName = udtImagePath.GuideSheets & "SLEEVES\BellSleeves.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 4
        If udtStyle.SleeveCuff = 0 Then
          sImageName = udtImagePath.GuideSheets & "SLEEVES\BishopSleevesNoCuff.png"
        Else
          sImageName = udtImagePath.GuideSheets & "SLEEVES\BishopSleeves.png"
        End If
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapGathered" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 6
        sImageName = udtImagePath.GuideSheets & "SLEEVES\FullCapSleeves.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 17
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CenterPlacketSleeves1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\CenterPlacketSleeves2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 100
        sImageName = udtImagePath.GuideSheets & "SLEEVES\CircleSleeves.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapCircle.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      ' Styles 14, 10 and 8 show the style picture beside the seam picture computed above, and
      ' then the set-in cap.
      Case 14
        sImageName1 = udtImagePath.GuideSheets & "SLEEVES\DartedSplitSleeves.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 1
        sImageName = udtImagePath.GuideSheets & "SLEEVES\ArmholeFacing1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "SLEEVES\ArmholeFacing2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 5, 18
        sImageName = udtImagePath.GuideSheets & "SLEEVES\MockTwoPcSleeves.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 10
        sImageName1 = udtImagePath.GuideSheets & "SLEEVES\OverarmSeamSleeves.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 8
        sImageName1 = udtImagePath.GuideSheets & "SLEEVES\PleatedSleeves.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      ' Style 2 checks whether the seam picture was cleared. For example, hem shape 100 without
      ' the "Angel" treatment leaves it empty, so only "SleeveEase.png" is placed; otherwise the
      ' two are paired.
      Case 2
        If sImageName2 = String.Empty Then
          sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
          PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
          sImageName1 = udtImagePath.GuideSheets & "SLEEVES\SleeveEase.png"
          PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
        End If
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn" & sSleeve & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      ' Style 7 places its one picture and no cap picture.
      Case 7
        sImageName = udtImagePath.GuideSheets & "SLEEVES\ShortCapSleeves.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      ' Style 9 shows three pictures. The middle one is the lined version when Lining is 2 and the
      ' unlined one for any other value.
      Case 9
        sImageName = udtImagePath.GuideSheets & "SLEEVES\TwoPcSleeves.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        If udtStyle.Lining = 2 Then
          sImageName = udtImagePath.GuideSheets & "SLEEVES\TwoPcSleevesLined.png"
          PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
          sImageName = udtImagePath.GuideSheets & "SLEEVES\TwoPcSleevesUnlined.png"
          PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

        InsertImageDivider()

        ' For style 9 the cap picture is the two-piece gusset cap when a gusset is used, and
        ' otherwise the circle cap rather than the set-in cap.
        If udtStyle.SleeveGusset Then
          sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapTwoPcGusset.png"
        Else
          sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapCircle.png"
        End If
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      Case 11, 12, 13, 15, 16

    End Select
  End Sub

  ''' <summary>
  ''' Places the pictures for the "Sew Sleeve" step of a shirt sleeve. Names are built from the
  ''' sleeve style text with its spaces removed and from the style string passed in.
  ''' </summary>
  Friend Sub ShirtSleevePics(ByVal sStyle As String)

    ' Spaces are stripped so the text can be used in a file name; for example "Two Word" becomes
    ' "TwoWord", which gives "SLEEVES\TwoWordShirtSleeve.png".
    Dim sSleeve As String = Replace(udtStyleText.SleeveStyle, " ", String.Empty)

    ' Style 100 uses two fixed files, and style 17 stacks its sleeve and seam pictures with a
    ' divider between them.
    Select Case udtStyle.SleeveStyle
      Case 100
        sImageName1 = udtImagePath.GuideSheets & "SLEEVES\FitFlareShirtSleeve.png"
        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\SetInShirtSleeveSeams.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

      Case 17
        sImageName = udtImagePath.GuideSheets & "SLEEVES\" & sSleeve & "ShirtSleeve.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SLEEVES\" & sStyle & "ShirtSleeveSeams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      ' Styles 5, 6, 8 and 14 put the sleeve picture and the seam picture side by side.
      Case 5, 6, 8, 14
        sImageName1 = udtImagePath.GuideSheets & "SLEEVES\" & sSleeve & "ShirtSleeve.png"
        sImageName2 = udtImagePath.GuideSheets & "SLEEVES\" & sStyle & "ShirtSleeveSeams.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

      ' Style 11 uses one fixed file that does not depend on sStyle.
      Case 11
        sImageName = udtImagePath.GuideSheets & "SLEEVES\OversizedShirtSleeveSeams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      ' Every other style gets only the seam picture built from sStyle.
      Case Else
        sImageName = udtImagePath.GuideSheets & "SLEEVES\" & sStyle & "ShirtSleeveSeams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Select

  End Sub

End Module
