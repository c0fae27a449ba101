''' <summary>
''' Builds the hem step of a garment guide sheet by appending HTML to a string the caller passes by
''' reference and owns. Every routine runs the same sequence: it bumps the shared step counter,
''' inserts a divider, appends a step title, writes a bullet or numbered list of instructions into a
''' three-column row, and then places one or two hem pictures from the guide sheet image folder.
''' Callers decide which routine fits the garment. Inside the module, only CleanFinishHem and
''' HybridHem branch, reading the style text and hem shape from module-level structures. The divider
''' and picture calls take no body-text argument. Every call overwrites the module-level image name
''' and title fields, so these fields hold no meaning from one call to the next.
''' </summary>
Module modGSHemlines

  ''' <summary>
  ''' Full path of the picture for the current step. Each routine assigns it just before placing the
  ''' picture, so any earlier value is never reused.
  ''' </summary>
  Private sImageName As String
  ''' <summary>
  ''' Heading shared by most routines. FoldedHem declares a local variable with this same name, so
  ''' that routine never touches this field.
  ''' </summary>
  Private sStepTitle As String
  ''' <summary>
  ''' Column span passed to every list row as the string "3", so each instruction list in this
  ''' module spans three columns.
  ''' </summary>
  Private ReadOnly sColSpan As String = "3"

  ''' <summary>
  ''' Writes the fold-twice hem instructions, then picks the picture in a fixed order of checks. A
  ''' "Briefs" lower style wins first, then a shirttail hem shape, then the clean-finish picture as
  ''' the default. Example: LStyle "Briefs" with a Shirttail hem shape still shows
  ''' HemlineBriefs.png, because the LStyle test is made before the hem shape is looked at.
  ''' </summary>
  Friend Sub CleanFinishHem(ByRef sBodyText As String)

    sStepTitle = "Hem Garment"
    ' The counter rises once per call, before the title is written. Every routine here does the
    ' same, so each hem routine counts as exactly one step.
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateBulletListRowHTML(sColSpan, sBodyText)
    ' The first two bullets take their arrow colour from GetArrowColor, while the final stitching
    ' bullet is fixed to green.
    AppendBulletItemHTMLArrow(GetArrowColor, "If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.", sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor, "Fold up 1/2 the hem allowance and press.", sBodyText)
    AppendBulletItemHTMLArrow("green", "Fold up again, press and stitch close to the folded edge.", sBodyText)
    EndBulletListRowHTML(sBodyText)

    If udtStyleText.LStyle = "Briefs" Then
      sImageName = udtImagePath.GuideSheets & "HEMLINES\HemlineBriefs.png"
    Else
      If udtStyle.HemShape = eIrregHemShape.Shirttail Then
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemShirtTail.png"
      Else
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemCleanFinish.png"
      End If
    End If

    ' The caption is left empty, so only the picture itself is placed for this step.
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Repeats the three bullets of CleanFinishHem word for word but always shows the shirttail
  ''' picture. It does no style or hem-shape check, so callers must choose it only for shirttail
  ''' hems.
  ''' </summary>
  Friend Sub ShirtTailHem(ByRef sBodyText As String)

    sStepTitle = "Hem Garment"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateBulletListRowHTML(sColSpan, sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor, "If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw edges can also be done to eliminate bulk.", sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor, "Fold up 1/2 the hem allowance and press.", sBodyText)
    AppendBulletItemHTMLArrow("green", "Fold up again, press and stitch close to the folded edge.", sBodyText)
    EndBulletListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemShirtTail.png"

    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Gives hem-marking advice rather than stitching steps: six bullets, with three fixed arrow
  ''' colours mixed among GetArrowColor ones. It then shows the folded-hem picture.
  ''' </summary>
  Friend Sub FoldedHem(ByRef sBodyText As String)

    ' This local hides the module field, so the title used here never leaks into sStepTitle.
    Dim sStepTitle As String = "Hem Garment"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateBulletListRowHTML(sColSpan, sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor, "Try on the garment after the hem is marked to be certain the location of the hem is flattering.", sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor, "Consider the type of fabric and the shape of the hem before deciding on the width of the hemline.", sBodyText)
    AppendBulletItemHTMLArrow("green", "The hemline of garments worn on the upper torso may be marked with the garment laying flat on a table.", sBodyText)
    AppendBulletItemHTMLArrow("gold", "For lower torso garments, mark the hem on the body.  Nuances of abdomen and derriere shapes may cause the hem to be marked in a much different manner than they would be marked on a flat surface.", sBodyText)
    AppendBulletItemHTMLArrow("gray", "Be certain to wear the undergarments and shoes you will wear with the garment during the marking process.", sBodyText)
    AppendBulletItemHTMLArrow(GetArrowColor, "For flared, bias cut, and circular skirts, allow the garment to hang for 24 hours before marking and hemming.", sBodyText)
    EndBulletListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemFolded.png"

    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Branches on the upper-garment style text. "Tie Front" gets only the two back-hem steps and the
  ''' HemHybrid2 picture. Every other value gets the front double-fold steps followed by the same
  ''' back steps, and both pictures in front-then-back order. The number of pictures therefore
  ''' depends on the style: one or two.
  ''' </summary>
  Friend Sub HybridHem(ByRef sBodyText As String)

    sStepTitle = "Hem Garment"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    Select Case udtStyleText.UStyle
      Case "Tie Front"
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
        AppendNumberedListItemHTML("Fold the back up along the marked hemline and stitch into place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemHybrid2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      Case Else
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("On the garment FRONT, fold up 1/2 the hem allowance and press.", sBodyText)
        AppendNumberedListItemHTML("Fold up again along the seam line, press, and stitch close to the folded edge.", sBodyText)
        AppendNumberedListItemHTML("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
        AppendNumberedListItemHTML("Fold the back up along the marked hemline and stitch into place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The front picture is placed before the back one, matching the order of the numbered
        ' steps above.
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemHybrid1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        sImageName = udtImagePath.GuideSheets & "HEMLINES\HemHybrid2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Select

  End Sub

  ''' <summary>
  ''' Four numbered steps joining the facing at the side seams and hemming the back. The text
  ''' matches SewWeskitHem line for line; only the picture differs.
  ''' </summary>
  Friend Sub SewRoundFrontHem(ByRef sBodyText As String)

    sStepTitle = "Hem Garment"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the garment and facing sideseams.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
    AppendNumberedListItemHTML("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
    AppendNumberedListItemHTML("Fold the back up along the marked hemline and stitch into place.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemRoundFront.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Five numbered steps for a faced hem: the facing side seams are sewn only to the marking and
  ''' clipped there, then the facing is turned inside and secured. It ends with the round-side
  ''' picture.
  ''' </summary>
  Friend Sub SewRoundSideHem(ByRef sBodyText As String)

    sStepTitle = "Hem Garment"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing sideseams to the marking.", sBodyText)
    AppendNumberedListItemHTML("Clip the seam allowance to the marking and press the seams open.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing to the garment along the hemline.", sBodyText)
    AppendNumberedListItemHTML("Trim the seams and clip the curves.", sBodyText)
    AppendNumberedListItemHTML("Turn the facing to the inside, press, and stitch to secure.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemRoundSide.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' The only routine titled "Hem Pant Legs". Its two steps fold the allowance and secure the raw
  ''' edge with a stretch-capable stitch instead of folding twice.
  ''' </summary>
  Friend Sub SewTightsHem(ByRef sBodyText As String)

    sStepTitle = "Hem Pant Legs"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, fold the hem allowances to the inside of the garment and press.", sBodyText)
    AppendNumberedListItemHTML("Using a stretch stitch, narrow zigzag stitch, or overlock stitch, stitch along the raw edge to secure.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemTights.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Writes the same four steps as SewRoundFrontHem but shows the weskit picture, so changing the
  ''' text in one routine does not update the other.
  ''' </summary>
  Friend Sub SewWeskitHem(ByRef sBodyText As String)

    sStepTitle = "Hem Garment"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the garment and facing sideseams.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
    AppendNumberedListItemHTML("On the garment BACK, finish the raw edge at the bottom of garment.", sBodyText)
    AppendNumberedListItemHTML("Fold the back up along the marked hemline and stitch into place.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemWeskit.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Six numbered steps for a separate hemline facing, starting with optional interfacing. The
  ''' trim-and-finish step appears twice, once after the side seams and once after the hemline seam.
  ''' </summary>
  Friend Sub SewVFrontVBackHem(ByRef sBodyText As String)

    sStepTitle = "Hem Garment"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("Apply interfacing to the hemline facing, if desired.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing sideseams.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the hemline facing to the garment along the hemline seam.", sBodyText)
    AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
    AppendNumberedListItemHTML("Turn the facing to the inside and stitch along the top of the facing to secure.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemVFrontVBack.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

  ''' <summary>
  ''' Uses its own title, "Sew Fishtail Hem", rather than "Hem Garment". Its six steps build the
  ''' fishtail from separate front and back pieces before joining it to the skirt, and they end by
  ''' pressing the seams toward the fishtail.
  ''' </summary>
  Friend Sub SewFishtailHem(ByRef sBodyText As String)

    sStepTitle = "Sew Fishtail Hem"
    giStepCounter += 1
    InsertImageDivider()
    InsertStepTitleHTML(sStepTitle, sBodyText)

    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the fish tail center front seam.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the fish tail center back seam.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the fish tail front to the skirt front.", sBodyText)
    AppendNumberedListItemHTML("With RIGHT sides together, stitch the fish tail back to the skirt back.", sBodyText)
    AppendNumberedListItemHTML("Trim and clip seam allowances and apply any desired seam finish.", sBodyText)
    AppendNumberedListItemHTML("Press seams down toward the fishtail.", sBodyText)
    EndNumberedListRowHTML(sBodyText)

    sImageName = udtImagePath.GuideSheets & "HEMLINES\HemFishtail.png"
    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

  End Sub

End Module
