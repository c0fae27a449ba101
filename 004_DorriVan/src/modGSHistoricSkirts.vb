''' <summary>
''' Builds the skirt-sewing steps of historic garment guide sheets as HTML, with each Friend Sub
''' emitting one numbered step. Every sub follows the same order: bump the shared giStepCounter,
''' insert an image divider, append the step title, open a numbered list row, append instruction
''' items, close the row, and finally place one or more illustrations. Instruction text accumulates
''' in the caller's sBodyText, passed ByRef so each append extends the same string.
''' HistoricSewSkirtSeams alone varies its text and image by udtStyleText.UStyle; the other subs
''' emit fixed content.
''' </summary>
Module modGSHistoricSkirts

  ''' <summary>
  ''' Module-wide scratch values shared by every sub; each sub assigns them before use, so nothing
  ''' meaningful carries over between calls.
  ''' </summary>
  Private sStepTitle As String, sImageName As String
  ''' <summary>
  ''' Column span handed to every CreateNumberedListRowHTML call in this module, so all instruction
  ''' rows in these steps span the same width.
  ''' </summary>
  Private ReadOnly sColSpan As String = "3"

  ''' <summary>
  ''' Appends the seam-sewing step for the current style. The first Select picks the instruction
  ''' list and the second picks the illustration, and a style can land in different branches of
  ''' each: "Dirndl" gets its own text but falls to the image Case Else.
  ''' </summary>
  Friend Sub HistoricSewSkirtSeams(ByRef sBodyText As String)

#Disable Warning IDE0059
    ' Spaces are removed so the style name can form part of the fallback image file name in the
    ' nested Select below; it is computed up front even for styles whose image comes from a fixed
    ' case.
    Dim sStyle = Replace(udtStyleText.UStyle, " ", "")
#Enable Warning IDE0059

    'get the step counter
    giStepCounter += 1

    ' The title is stored in the shared field and then passed on; the four other subs all use "Sew
    ' Skirt" instead.
    sStepTitle = "Sew Skirt Seams"

    'check if we need an image divider(assumes there are always steps)
    InsertImageDivider()

    'add the title
    InsertStepTitleHTML(sStepTitle, sBodyText)

    ' Opens the numbered list row; every item appended below belongs to it until
    ' EndNumberedListRowHTML closes it, so the Create, Append, End order must be kept.
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    ' Exact style names select the list; any style not named here, including the petticoat styles
    ' handled in the image Select, gets the Case Else center front and back seam sequence.
    Select Case udtStyleText.UStyle
      Case "Dirndl"
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sections along the sideseams from the hem to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press.", sBodyText)
      ' Both styles share one single-item list; they differ only in the image chosen below.
      Case "15th Gown", "16th Empire Gown"
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sections along the center front seam from the hem to the waistline.", sBodyText)
      ' Same center front item as the previous case, plus a center back seam that stops at the
      ' circle marking and is clipped there.
      Case "16th Mid Gown"
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sections along the center front seam from the hem to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Stitch the skirt sections together along the center back seam from the hem " &
                                   "to the circle marking and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Clip the center back seam at the marking symbol, to but not through the stitching.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press.", sBodyText)
      ' Only case with a flounce: the flounce and skirt are seamed separately, then layered and
      ' eased together at the waist.
      Case "19th Mid Gown 2"
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the flounce sections along the center front seam from the hem to the waistline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sections along the center front seam from the hem to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press.", sBodyText)
        AppendNumberedListItemHTML("With the WRONG side of the FLOUNCE against the RIGHT side of the SKIRT, pin the flounce to the skirt around " &
                                   "the waistline seam.  The flounce should be on top of the skirt.", sBodyText)
        ' SetUnitTextPositions receives two alternative measurement texts and its result is
        ' spliced into the sentence; the same pair recurs in several steps of this module.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline seam.  The first row should be just inside the seam line " &
                                   "and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
      ' These two styles share both this instruction list and, below, the same image file.
      Case "17th Mantua", "18th Late Gown"
        AppendNumberedListItemHTML("Stitch the skirt sections together along the center back seam from the hem to the circle marking " &
                                   "and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Baste the center back seam from the circle marking to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the waistline seam breaking the stitches at the center back seam.  " &
                                   "The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") &
                                   " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Press the center back seam open and finish the seam allowances.", sBodyText)
      ' Fallback for every unlisted style: center front and center back seams, with a reminder not
      ' to trim above the back clip.
      Case Else
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sections along the center front seam from the hem " &
                                   "to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Stitch the skirt sections together along the center back seam from the hem to the circle marking " &
                                   "and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press.", sBodyText)
        AppendNumberedListItemHTML("DO NOT trim seam allowance above clip at center back.", sBodyText)
    End Select
    ' Closes the row opened before the first Select; the Call keyword is optional and changes
    ' nothing.
    Call EndNumberedListRowHTML(sBodyText)

    ' A second pass on the same style picks the illustration; its cases do not mirror the text
    ' cases, for example "Dirndl" has no entry here.
    Select Case udtStyleText.UStyle
      Case "15th Gown"
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\15thGownSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
      Case "16th Empire Gown"
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\16thEmpireGownSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
      Case "16th Mid Gown"
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\FifteenGownSkirtSeams.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
      Case "17th Mantua", "18th Late Gown"
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\17thMantuaSkirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
      Case "19th Mid Gown 2"
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\19thMidGown2Skirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
      Case Else
        ' Within the fallback, the three petticoat styles share one placket image; any other style
        ' gets a name built from its space-free form plus "Sideseams.png", so "Dirndl" yields
        ' HISTORIC\SKIRTS\DirndlSideseams.png under the guide sheet path.
        Select Case udtStyleText.UStyle
          Case "Darted Petticoat", "Petticoat", "Ruffled Petticoat"
            sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\SkirtSideseamsWithPlacket.png"
          Case Else
            sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\" & sStyle & "Sideseams.png"
        End Select
        ' Placed once for both nested branches; the caption argument is empty for every image in
        ' this sub.
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Select

  End Sub

  ''' <summary>
  ''' Appends a fixed two-layer skirt step in three labelled sections (overskirt, underskirt,
  ''' finishing), each with its own list row opened and closed in turn, followed by one
  ''' illustration; the style is not consulted.
  ''' </summary>
  Friend Sub HistoricSewTriangleSkirt(ByRef sBodyText As String)

    'get the step counter
    giStepCounter += 1

    sStepTitle = "Sew Skirt"

    'check if we need an image divider(assumes there are always steps)
    InsertImageDivider()

    'add the title
    InsertStepTitleHTML(sStepTitle, sBodyText)

    ' The section label is appended before its row is opened, so it sits outside the numbered
    ' list.
    InsertStepLabelHTML("Prepare the Overskirt", sBodyText)
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Trim the OVERSKIRT sections along the marked line.", sBodyText)
    AppendNumberedListItemHTML("Clean finish the center front seams as shown.", sBodyText)
    Call EndNumberedListRowHTML(sBodyText)

    InsertStepLabelHTML("Prepare the Underskirt", sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the UNDERSKIRT center front seam if the underskirt was not cut on " &
                               "the fold just to the seamline at the waist and backstitch.", sBodyText)
    ' Covers the cut-on-fold alternative to the previous item; the two measurement texts go
    ' through SetUnitTextPositions as in the other steps.
    AppendNumberedListItemHTML("If the underskirt was cut on the fold, stitch a row of reinforcement stitches for " & SetUnitTextPositions("2", "5") &
                               " on either side of center front and then clip to but not through the stitching at the center front.",
                               sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' The last section combines the two prepared layers, so it must follow both earlier rows.
    InsertStepLabelHTML("Finish the Skirt", sBodyText)
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Turn both the underskirt and the overskirt right side out.", sBodyText)
    AppendNumberedListItemHTML("With the RIGHT side of the UNDERSKIRT against the WRONG side of the OVERSKIRT, insert the underskirt down " &
                               "inside the overskirt matching the center seams and waistline raw edges and pin together.",
                               sBodyText)
    AppendNumberedListItemHTML("Stitch two rows of basting stitches along the waistline seam though both underskirt and overskirt.",
                               sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' The image path is fixed; PlaceImageWithCaptionAboveHTML receives no sBodyText, so the
    ' picture is not appended to the step text through this call.
    sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\TriangleSkirt.png"
    PlaceImageWithCaptionAboveHTML(sImageName, "")

  End Sub

  ''' <summary>
  ''' Appends a single-list step for a lined skirt that ends with ease stitching, followed by one
  ''' fixed illustration.
  ''' </summary>
  Friend Sub HistoricSewCircleOverSkirt(ByRef sBodyText As String)

    'get the step counter
    giStepCounter += 1

    sStepTitle = "Sew Skirt"

    'check if we need an image divider(assumes there are always steps)
    InsertImageDivider()

    'add the title
    InsertStepTitleHTML(sStepTitle, sBodyText)

    ' All six items go into one row; the ease-stitch item reuses the same measurement pair as the
    ' other subs.
    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt lining to the skirt matching the raw edges and marking symbols.", sBodyText)
    AppendNumberedListItemHTML("Stitch along the lining to the skirt along the center front seam, hemline, and center back seam to the " &
                               "marking rectangle.", sBodyText)
    AppendNumberedListItemHTML("Clip the seam allowance diagonally at the rectangle marking to but not through the stitching.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam allowances and turn the skirt right side out and press.", sBodyText)
    ' Placed after the trim item as a limit on it, keeping the section between the waistline and
    ' the rectangle marking untrimmed.
    AppendNumberedListItemHTML("DO NOT trim the seam allowance between the waistline and rectangle marking", sBodyText)
    AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  " &
                               "The first row should be just inside the seam line and the second row should be about " &
                               SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\17thEarlyGown1Skirt.png"
    PlaceImageWithCaptionAboveHTML(sImageName, "")

  End Sub

  ''' <summary>
  ''' Appends the longest fixed step: gathering, side seams, and a tie waistband built and attached,
  ''' all as one numbered row of fifteen items, followed by one illustration.
  ''' </summary>
  Friend Sub HistoricSewCircleSkirtWithTieWaist(ByRef sBodyText As String)

    'get the step counter
    giStepCounter += 1

    sStepTitle = "Sew Skirt"

    'check if we need an image divider(assumes there are always steps)
    InsertImageDivider()

    'add the title
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Baste two rows of ease stitches between the markings along the waistline seams on both skirt sections.  " &
                               "The first row should be just inside the seam line and the second row should be about " &
                               SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK along the sideseams.", sBodyText)
    AppendNumberedListItemHTML("Stitch along the seamlines from the hem to the markings and backstitch.", sBodyText)
    AppendNumberedListItemHTML("Clip the seam allowance at the marking to but not through the stitching.", sBodyText)
    AppendNumberedListItemHTML("Apply desired seam finish from the hem to the markings and press the seams.", sBodyText)
    AppendNumberedListItemHTML("Clean finish the seam allowances separately from the rectangle markings to the waistline.", sBodyText)
    ' No new label or row separates the waistband items, so they continue the same list as the
    ' skirt items.
    AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half lengthwise and stitch from the fold to each " &
                               "circle marking as shown.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam allowances and clip the corners.", sBodyText)
    AppendNumberedListItemHTML("Clip through the seam allowances at both circle markings.", sBodyText)
    AppendNumberedListItemHTML("Turn the waistband right side out and press.", sBodyText)
    AppendNumberedListItemHTML("Turn one raw edge between the circles to the inside of the waistband and press.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, pin the waistband to the one side of the skirt waistline matching the " &
                               "raw edges and the circle markings at the clean finished opening on each side.", sBodyText)
    AppendNumberedListItemHTML("Pull up the basting stitches to gather the skirt waistline to the waistband, pin, and stitch being " &
                               "careful not to catch the folded edge of the waistband.", sBodyText)
    AppendNumberedListItemHTML("Trim the seams and press the seam allowances up inside the waistband.", sBodyText)
    AppendNumberedListItemHTML("Stitch the folded edge over the stitching line to close the waistband.", sBodyText)
    ' A single End closes the fifteen-item row opened above.
    EndNumberedListRowHTML(sBodyText)

    ' Fixed image; like the other fixed subs, this one ignores the current style.
    sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\17thEarlyGown1Underskirt.png"
    PlaceImageWithCaptionAboveHTML(sImageName, "")

  End Sub

  ''' <summary>
  ''' Appends an underskirt-plus-overskirt step with two labelled rows, then four captioned
  ''' illustrations; it is the only step here that places more than one image or gives captions.
  ''' </summary>
  Friend Sub HistoricSewOverSkirt(ByRef sBodyText As String)

    'get the step counter
    giStepCounter += 1

    sStepTitle = "Sew Skirt"

    'check if we need an image divider(assumes there are always steps)
    InsertImageDivider()

    'add the title
    InsertStepTitleHTML(sStepTitle, sBodyText)

    InsertStepLabelHTML("Make Under Skirt", sBodyText)

    ' Call here has no effect beyond the plain call used for the other rows.
    Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sections together along the sideseams.", sBodyText)
    AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt together along the center back seam from the hem to the marking.",
                               sBodyText)
    AppendNumberedListItemHTML("Baste from the circle marking to the waistline", sBodyText)
    AppendNumberedListItemHTML("Press the seam open and finish the seam allowances separately.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' Second label and row; the overskirt items depend on the underskirt already being finished in
    ' the first row.
    InsertStepLabelHTML("Make Overskirt", sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the overskirt back along the center back seam from the hem to the circle marking.",
                               sBodyText)
    AppendNumberedListItemHTML("Clean finish the opening above the circle marking on both sides of the seam.", sBodyText)
    AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
    AppendNumberedListItemHTML("Make two rows of basting stitches along the sideseam of the overskirt back as shown.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the overskirt front to the overskirt back along the sideseams pulling up " &
                               "the basting stitches to gather the back to fit and distributing the fullness evenly.", sBodyText)
    AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
    ' Layering comes only after both skirts are finished; the final item then bastes through both
    ' thicknesses.
    AppendNumberedListItemHTML("With the WRONG side of the overskirt against the RIGHT side of the under skirt, lay the overskirt on top " &
                               "of the underskirt matching seams and centers.", sBodyText)
    AppendNumberedListItemHTML("Make two rows of basting stitches along the waistline seam on the front and back through both thicknesses.",
                               sBodyText)
    EndNumberedListRowHTML(sBodyText)

    ' Each caption names the part of the work its image illustrates; the next three images each
    ' get their own caption.
    sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\19thLateGownSkirt1.png"
    PlaceImageWithCaptionAboveHTML(sImageName, "Make Under Skirt")

    ' A divider precedes each of the last three images; the first image follows only the divider
    ' inserted at the start of the step, before the title.
    InsertImageDivider()
    sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\19thLateGownSkirt2.png"
    PlaceImageWithCaptionAboveHTML(sImageName, "Make Over Skirt Back and Sides")

    InsertImageDivider()
    sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\19thLateGownSkirt3.png"
    PlaceImageWithCaptionAboveHTML(sImageName, "Make Overskirt")

    InsertImageDivider()
    sImageName = udtImagePath.GuideSheets & "HISTORIC\SKIRTS\19thLateGownSkirt4.png"
    PlaceImageWithCaptionAboveHTML(sImageName, "Finish Skirt")

  End Sub

End Module
