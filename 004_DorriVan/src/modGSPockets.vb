''' <summary>
''' Builds the HTML for the pocket and pocket-flap steps of a sewing guide sheet, with one Friend
''' Sub per pocket style. Each Sub follows the same sequence. It advances the shared giStepCounter,
''' writes a divider, a step title and usually a label and notes, opens a numbered-list row, appends
''' fixed instruction items, closes the row, and places one or two illustrations whose paths start
''' at udtImagePath.GuideSheets. The module-level string fields are scratch values that every call
''' overwrites before reading, so no method relies on what another left behind. Measurements are
''' spliced into the text through SetUnitTextPositions, and the control pocket, front hip pocket and
''' one flap overload vary their output by giGarmentType or a flap name. Each method catches its own
''' exceptions and reports them through GeneralError under its own name rather than passing them to
''' the caller.
''' </summary>
Module modGSPockets

  ''' <summary>
  ''' Full path of the illustration about to be placed. It is rebuilt immediately before every
  ''' PlaceImageWithCaptionAboveHTML call, so an old value never reaches a later image.
  ''' </summary>
  Private sImageName As String
  ''' <summary>
  ''' Heading passed to InsertStepTitleHTML: "Pockets" in every pocket method and "Pocket Flaps" in
  ''' both flap overloads. It is reassigned at the start of each call, so a module-level field is
  ''' not needed to carry it between calls.
  ''' </summary>
  Private sStepTitle As String
  ''' <summary>
  ''' Pocket style name that most methods set before building the label "&lt;style&gt; Pocket".
  ''' SewPatchPocket has a parameter with the same name that hides this field. SewLinedPocket and
  ''' both SewPocketFlap overloads neither set nor read it.
  ''' </summary>
  Private sPocket As String
  ''' <summary>
  ''' Column span for every CreateNumberedListRowHTML call in the module, passed as text rather than
  ''' a number. Because it is ReadOnly and shared, changing it changes the list layout of every
  ''' pocket and flap step at once.
  ''' </summary>
  Private ReadOnly sColSpan As String = "3"

  ''' <summary>
  ''' Appends the accordion pocket step: counter, divider, title, label, a 13-item list and one
  ''' image. sBodyText is ByRef because strings are immutable, so helpers that add to it must hand a
  ''' new string back through the same reference for the caller to see the text.
  ''' </summary>
  Friend Sub SewAccordionPocket(ByRef sBodyText As String)
    Try

      sPocket = "Accordion"
      ' Incremented before any output, so the count rises once per call even when a later helper
      ' throws and the Catch swallows the error. For example, 4 before the call always becomes 5
      ' after it.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      ' The divider call takes no sBodyText, so whatever it produces does not travel through this
      ' parameter. It comes before the title so the step opens with a divider, matching every
      ' other step in the module.
      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      ' The label reads "Accordion Pocket", built from the field set just above. It must follow
      ' the title call to keep the title-then-label order.
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      ' Opens the list row that the AppendNumberedListItemHTML calls fill. Every call in the
      ' module passes True and sColSpan unchanged, and each one is closed by
      ' EndNumberedListRowHTML after the last item. Items appended before the open or after the
      ' close would fall outside the row.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Serge, overcast, or clean finish the top raw edge as desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the top edge down along foldline.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch the top hem on both sides of the pocket.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances for the top hem only and cut the upper corners diagonally.", sBodyText)
      ' SetUnitTextPositions is given the measurement as a fraction and as a decimal, and whatever
      ' string it returns is concatenated into the sentence. The wording around it therefore has
      ' to read correctly whichever form comes back.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the top hem to the outside and press pulling the corners out.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, fold left zigzag section at the circle marking matching the triangle markings.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch along the zigzag seam.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, fold the right zigzag section at the circle marking matching the rectangle markings.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch along the zigzag seam.", sBodyText)
      Call AppendNumberedListItemHTML("To hold their shape, edgestitch the fold of each pleat.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the row opened above. It must come after the 13th item and before the image call so
      ' the illustration is not placed inside the list.
      Call EndNumberedListRowHTML(sBodyText)

      ' Plain concatenation, so GuideSheets must already end in a path separator. Otherwise
      ' "POCKETS\AccordionPocket.png" would be glued onto the last folder name.
      sImageName = udtImagePath.GuideSheets & "POCKETS\AccordionPocket.png"
      ' The caption is String.Empty, so only the picture is requested. Like the divider, this call
      ' receives no sBodyText.
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' GetCurrentMethod().Name yields "SewAccordionPocket", so the error report names the failing
      ' step without a hard-coded string. The exception is not rethrown. The caller gets back
      ' sBodyText holding whatever was appended before the failure, which can include an opened
      ' list row with no closing call.
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Banded pocket step: ten list items, then two illustrations separated by a divider. The control
  ''' flow and the error handling are the same as in SewAccordionPocket, and only the label, the
  ''' items and the image names differ.
  ''' </summary>
  Friend Sub SewBandedPocket(ByRef sBodyText As String)
    Try

      sPocket = "Banded"
      ' Advanced before any output, so a failure later in the method still consumes a step number.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Apply interfacing to the band, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With WRONG sides together, fold one long edge of pocket band along the seam line and press.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket and stitch.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and press them toward the pocket band.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the pocket band in half down over the seam allowances. Stitch the two short sides of the pocket band and around the pocket, as shown. Cut the upper corners diagonally.", sBodyText)
      ' The returned measurement text is embedded mid-sentence, so the item reads "Trim remaining
      ' seam allowances to <measurement>, if wider."
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket band to the outside pulling the corners out and press.  Slip stitch or top stitch in place.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside, mitering square corners, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closing the row here keeps both illustrations outside the numbered list.
      Call EndNumberedListRowHTML(sBodyText)

      ' First of two images. Each path is rebuilt from GuideSheets rather than derived from the
      ' previous value.
      sImageName = udtImagePath.GuideSheets & "POCKETS\BandedPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' A divider between the two images keeps them as separate illustrations. Removing it would
      ' place them back to back.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\BandedPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports under the name "SewBandedPocket". The counter has already advanced and partial
      ' text stays in sBodyText.
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Baseball pocket step with 14 items, the longest list among the banded and gathered variants.
  ''' Two images follow the list, separated by a divider.
  ''' </summary>
  Friend Sub SewBaseballPocket(ByRef sBodyText As String)
    Try

      sPocket = "Baseball"
      ' Same per-call increment as every other step, before anything can fail.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Apply interfacing to pocket band, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch two rows of basting stitches along the top seam line of the pocket.", sBodyText)
      Call AppendNumberedListItemHTML("With WRONG sides together, fold one long edge of pocket band along the seam line and press.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket.", sBodyText)
      ' The gathering item relies on the basting item two entries earlier. Items are appended in
      ' call order, so reordering these calls reorders the printed instructions.
      Call AppendNumberedListItemHTML("Pull up the basting stitches gathering the pocket to fit the pocket band and stitch in place.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and press them toward the pocket band.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the pocket band in half down over the seam allowances. Stitch the two short sides of the pocket band as shown. Cut the upper corners diagonally.", sBodyText)
      ' Same fraction/decimal pair as the other seam-trim items, so every pocket quotes one
      ' trimming width.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, fold lower the left corner of the pocket to match the marking circles and press along the fold to create a pleat.", sBodyText)
      Call AppendNumberedListItemHTML("Fold the resulting pleat to one side or press to create an inverted pleat and baste the pleat in place.", sBodyText)
      Call AppendNumberedListItemHTML("Repeat for the right corner of the pocket.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Ends the 14-item row before the images are placed.
      Call EndNumberedListRowHTML(sBodyText)

      ' Image names are literal strings. Renaming a file under POCKETS requires changing the
      ' matching string here.
      sImageName = udtImagePath.GuideSheets & "POCKETS\BaseballPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\BaseballPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Resolves to "SewBaseballPocket" for the error report.
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Bellows pocket step: ten items and two images. The pleat-folding items are also reused,
  ''' reworded for a flap, when SewPocketFlap is called with "Bellows".
  ''' </summary>
  Friend Sub SewBellowsPocket(ByRef sBodyText As String)
    Try

      sPocket = "Bellows"
      ' Incremented once per call, so calling this twice for one garment produces two step
      ' numbers.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      ' The item mentions red and black lines, which refer to markings on the illustrations placed
      ' after the list.
      Call AppendNumberedListItemHTML("Fold the pocket along the red center line of the pleat, RIGHT sides together, bringing the two black lines together and press the pleat such that the center line is matched to the two black lines.  The pleat can be stitched as a box pleat or inverted pleat, as desired", sBodyText)
      Call AppendNumberedListItemHTML("Baste along the top and bottom of the pocket to hold the pleat in place.", sBodyText)
      Call AppendNumberedListItemHTML("Serge, overcast, or clean finish the top raw edge as desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the top edge down along foldline. Stitch around the pocket as shown.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances for the top hem only and cut the upper corners diagonally.", sBodyText)
      ' Measurement text comes from SetUnitTextPositions and is not fixed here.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the top hem to the outside pulling the corners out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside, mitering square corners, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the row opened for these ten items.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\BellowsPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between BellowsPocket1 and BellowsPocket2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\BellowsPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewBellowsPocket" and does not rethrow.
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Box pocket step: 13 items and a single image, so no divider follows the first picture.
  ''' </summary>
  Friend Sub SewBoxPocket(ByRef sBodyText As String)
    Try

      sPocket = "Box"
      ' Runs before output, like every step.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Serge, overcast, or clean finish the top raw edge as desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the top edge down along foldline. Stitch the two short ends and around the pocket pivoting at the darts.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances for the top hem only and cut the upper corners diagonally.", sBodyText)
      ' The returned measurement string is concatenated between fixed text pieces.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Clip the corners as shown.", sBodyText)
      ' The circle and rectangle markings named here and two items later match the shapes in the
      ' BoxPocket illustration. The left and right items must stay in this order to follow it.
      Call AppendNumberedListItemHTML("With RIGHT sides together, fold left corner section matching the circle markings.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch along the corner seam.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, fold the right section matching the rectangle markings.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch along the corner seam.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the top hem to the outside pulling the corners out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Row closed before the one image.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\BoxPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewBoxPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Control pocket step. A note comes before the 11-item list, and the pair of images depends on
  ''' giGarmentType. The instruction text is identical for every garment type and only the
  ''' illustrations change.
  ''' </summary>
  Friend Sub SewControlPocket(ByRef sBodyText As String)
    Try

      sPocket = "Control"
      ' Advanced before the note and the list.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' The note is written after the label and before the list row opens, so it appears above the
      ' numbered items rather than inside them.
      Call InsertGSNoteHTML("Stitch all waistline darts prior to constructing the control pocket.", sBodyText)

      ' List row for the 11 construction items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish to the long seam opposite the circle markings on the pocket BAG (smaller pattern).", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket FACING (larger pattern) to the front sideseam matching the waistline seams and marking symbols. Stitch between the circle markings on the sideseam using reinforcement stitches.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket BAG (smaller pattern) to the back sideseam matching the waistline seams and marking symbols. Stitch between the circles using reinforcement stitches.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish to the front and back sideseams above the bottom circles separately.", sBodyText)
      Call AppendNumberedListItemHTML("Open each pocket section out and press along the seamline pressing the seams toward the pocket sections.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back sideseams and pocket sections matching the pocket BAG to the markings on the pocket FACING.", sBodyText)
      Call AppendNumberedListItemHTML("Start at the waistline and stitch along the sideseam to the top circle being careful not to catch the pocket in the stitching backstitching at the top circle to reinforce.", sBodyText)
      Call AppendNumberedListItemHTML("Starting at the hemline, stitch along the sideseam to the bottom circle.  Pivot at the bottom circle to stitch around the pocket FACING to the waistline of the facing.", sBodyText)
      Call AppendNumberedListItemHTML("Clip diagonally through all layers to the bottom circle where it joins the sideseams.", sBodyText)
      Call AppendNumberedListItemHTML("Press the sideseams open below the bottom circle and the pocket sections toward the front of the garment matching the pocket FACING center front with the garment center front. Baste the waistline seams together.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish to the pocket bag.", sBodyText)
      ' The row must be closed before the Select so both image branches start outside the list.
      Call EndNumberedListRowHTML(sBodyText)

      ' Chooses the illustration pair. For example, giGarmentType 5 or 6 leads to
      ' ControlPocketPants1 and ControlPocketPants2, and 3 falls to ControlPocket1 and
      ' ControlPocket2. Each branch places two images with a divider between them.
      Select Case giGarmentType
        Case 5, 6
          'PANTS or SHORTS 
          sImageName = udtImagePath.GuideSheets & "POCKETS\ControlPocketPants1.png"
          Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
          Call InsertImageDivider()
          sImageName = udtImagePath.GuideSheets & "POCKETS\ControlPocketPants2.png"
          Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' Case Else catches every value other than 5 and 6, so an unexpected garment type still
        ' gets the general illustrations and no error is raised.
        Case Else
          sImageName = udtImagePath.GuideSheets & "POCKETS\ControlPocket1.png"
          Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
          Call InsertImageDivider()
          sImageName = udtImagePath.GuideSheets & "POCKETS\ControlPocket2.png"
          Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      End Select

    Catch ex As Exception
      ' Reports as "SewControlPocket". An error inside either branch leaves the list complete but
      ' the images partly placed.
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Front hip pocket step with only four items. It places a single image chosen by garment type
  ''' and uses no measurements.
  ''' </summary>
  Friend Sub SewFrontHipPocket(ByRef sBodyText As String)
    Try

      sPocket = "Front Hip"
      ' Same per-call counter advance.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      ' Opens the row for the four items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Clean finish the pocket opening and two outside seams.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket on the garment and top stitch in place.", sBodyText)
      Call AppendNumberedListItemHTML("Baste along the waistline and sideseams.", sBodyText)
      Call EndNumberedListRowHTML(sBodyText)

      ' Same split as the control pocket, but with one image per branch, so no divider is needed.
      Select Case giGarmentType
        Case 5, 6  'PANTS or SHORTS

          sImageName = udtImagePath.GuideSheets & "POCKETS\FrontHipPocketPants.png"
          Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' Any other garment type gets FrontHipPocket.png.
        Case Else

          sImageName = udtImagePath.GuideSheets & "POCKETS\FrontHipPocket.png"
          Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

      End Select

    Catch ex As Exception
      ' Reports as "SewFrontHipPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Gathered pocket step: 12 items and two images. The gathering items match the baseball pocket,
  ''' but there are no corner pleats and the band is stitched around the pocket.
  ''' </summary>
  Friend Sub SewGatheredPocket(ByRef sBodyText As String)
    Try

      sPocket = "Gathered"
      ' Advanced before any output.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Apply interfacing to pocket band, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch two rows of basting stitches along the top seam line of the pocket.", sBodyText)
      Call AppendNumberedListItemHTML("With WRONG sides together, fold one long edge of pocket band along the seam line and press.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket.", sBodyText)
      Call AppendNumberedListItemHTML("Pull up the basting stitches gathering the pocket to fit the pocket band and stitch in place.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and press them toward the pocket band.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the pocket band in half down over the seam allowances. Stitch the two short sides of the pocket band and around the pocket, as shown. Cut the upper corners diagonally.", sBodyText)
      ' Measurement inserted from SetUnitTextPositions.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket band to the outside pulling the corners out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside, mitering square corners, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the 12-item row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\GatheredPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Separates the two gathered-pocket illustrations.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\GatheredPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewGatheredPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Gusset pocket step: 11 items and two images. It quotes two different measurements, one for the
  ''' reinforcement distance and one for trimming.
  ''' </summary>
  Friend Sub SewGussetPocket(ByRef sBodyText As String)
    Try

      sPocket = "Gusset"
      ' One increment per call.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      ' A second measurement pair, a whole number and a decimal, for the reinforcement distance.
      ' It goes through the same helper as the trim width.
      Call AppendNumberedListItemHTML("Stitch reinforcement stitches along the seam line " & SetUnitTextPositions("1", "2.5") & " on each side of the bottom right and left corners.  Clip both corners diagonally to the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the gusset to the pocket around the left, bottom, and right sides.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch the gusset to the pocket pivoting at the left and right bottom corners.", sBodyText)
      Call AppendNumberedListItemHTML("Serge, overcast, or clean finish the top raw edge as desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the top edge down along foldline.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the gusset as shown. Trim the seam allowances for the top hem only and cut the upper corners diagonally.", sBodyText)
      ' The usual trim measurement, separate from the reinforcement one above.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the top hem to the outside pulling the corners out and press. Top stitch in place, if desired", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances on the gusset to the inside, mitering square corners, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the row for the 11 items.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\GussetPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between GussetPocket1 and GussetPocket2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\GussetPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewGussetPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Hoodie pocket step. Its seven items match SewLinedPocket word for word, but it takes its label
  ''' from the field and writes no notes. One image follows.
  ''' </summary>
  Friend Sub SewHoodiePocket(ByRef sBodyText As String)
    Try

      sPocket = "Hoodie"
      ' Advanced before output.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      ' Opens the row for the seven lined-pocket items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket to the pocket facing.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the pocket along the seam line leaving a small opening for turning.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances.  Clip any curves and cut any corners diagonally.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket right side out through the opening and press.", sBodyText)
      Call AppendNumberedListItemHTML("Slipstitch the opening closed.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket on the garment and top stitch in place.", sBodyText)
      ' Closed before the single image.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\HoodiePocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewHoodiePocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Inseam pocket step: nine items and one image, with no measurement text and no notes.
  ''' </summary>
  Friend Sub SewInseamPocket(ByRef sBodyText As String)
    Try

      sPocket = "Inseam"
      ' Same counter advance as the other steps.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      ' Row for the nine sideseam items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Mark the desired position of the pocket the on front and back garment sideseams equal distances down from the waistline of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin one pocket section to the front sideseam at the desired location matching the long straight edge of the pocket with the sideseam of the garment.  Stitch along the pocket seam line as shown.  Repeat for the back sideseam.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish to the front and back sideseams between the circles separately.", sBodyText)
      Call AppendNumberedListItemHTML("Open each pocket section out and press along the seamline.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together and the front and back pocket sections extended, match and pin the garment front and back sideseams together above and below the pocket opening.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch the sideseams and around the pocket backstitching at each corner to reinforce the pocket opening.", sBodyText)
      Call AppendNumberedListItemHTML("Clip diagonally through all layers above and below the pocket where it joins the sideseams.", sBodyText)
      Call AppendNumberedListItemHTML("Press the sideseams open and the pocket sections toward the front of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish to the pocket.", sBodyText)
      ' Closes that row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\InseamPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewInseamPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Inset pocket step: 11 items, including a waistline item that asks for darts and seams to be
  ''' stitched first. It places one image.
  ''' </summary>
  Friend Sub SewInsetPocket(ByRef sBodyText As String)
    Try
      sPocket = "Inset"
      ' Advanced before output.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      ' Here the darts instruction is the first list item, while other methods give it as a
      ' separate note.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Stitch any waistline darts or princess seams prior to attaching the inset pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together and matching the stitching lines, pin one pocket bag to the garment front along the waistline where desired.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch the pocket bag to the front between the marking circles reinforcing the stitches at each circle.", sBodyText)
      Call AppendNumberedListItemHTML("Clip the seam allowances to the circles and trim the seams between the circles.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket bag to the WRONG side of the front and press flat between the circles.", sBodyText)
      Call AppendNumberedListItemHTML("Top stitch along opening, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Pin the remaining pocket bag to the pocket bag attached to the front with the RIGHT side facing the attached pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the two sides and the bottom of the pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish and press the pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("Attach the waistband to the garment as instructed being certain not to catch the pocket opening.", sBodyText)
      Call AppendNumberedListItemHTML("The seam allowance for the back pocket bag section will be caught in the seamline for the waistband.", sBodyText)
      ' Closes the row before the image.
      Call EndNumberedListRowHTML(sBodyText)

      ' The file name is used exactly as written here.
      sImageName = udtImagePath.GuideSheets & "POCKETS\insetPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewInsetPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Jeans pocket step: a darts note, six items and two images. The items are word for word those
  ''' of SewScoopPocket and SewWesternPocket, so a wording change may need to be copied to all
  ''' three.
  ''' </summary>
  Friend Sub SewJeansPocket(ByRef sBodyText As String)
    Try

      sPocket = "Jeans"
      ' One increment per call.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' The note sits between the label and the list row, above the items.
      Call InsertGSNoteHTML("Stitch all waistline darts or pleats prior to constructing the pocket.", sBodyText)

      ' Row for the six pocket-bag items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the pocket bag to the garment front matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the pocket to the inside and press. Topstitch the pocket, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket facing to the pocket bag matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the pocket bag making certain not to catch the garment in the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finishes to the pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("Baste the waistline and sideseams together.", sBodyText)
      ' Closes the row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\JeansPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between JeansPocket1 and JeansPocket2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\JeansPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewJeansPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Lined pocket or flap step. It never assigns sPocket and uses the literal label "Lined Pockets
  ''' or Flaps", so the value left in the field by an earlier call is neither used nor changed. Two
  ''' notes precede a seven-item list and one image.
  ''' </summary>
  Friend Sub SewLinedPocket(ByRef sBodyText As String)
    Try

      ' The counter is still advanced even though no style name is set.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      ' Fixed label, independent of the module field.
      Call InsertStepLabelHTML("Lined Pockets or Flaps", sBodyText)

      ' Both notes are written before the row opens, so they appear above the numbered items in
      ' this order.
      Call InsertGSNoteHTML("The patch pocket is shown in the illustrations.  Instructions for completing all other pockets are the same except where noted.", sBodyText)
      Call InsertGSNoteHTML("Pockets may be drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.", sBodyText)
      ' Opens the row for the seven items shared with SewHoodiePocket.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket to the pocket facing.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the pocket along the seam line leaving a small opening for turning.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances.  Clip any curves and cut any corners diagonally.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket right side out through the opening and press.", sBodyText)
      Call AppendNumberedListItemHTML("Slipstitch the opening closed.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket on the garment and top stitch in place.", sBodyText)
      ' Closed before the image.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\LinedPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewLinedPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Patch pocket step for a caller-chosen style. The sPocket parameter hides the module field, so
  ''' the label comes from the argument and the field keeps its earlier value. For example, "Square"
  ''' gives "Square Pocket". An empty string or Nothing gives " Pocket", because VB's &amp; treats
  ''' Nothing as empty. The list has eight items and one image follows.
  ''' </summary>
  Friend Sub SewPatchPocket(ByVal sPocket As String, ByRef sBodyText As String)
    Try

      ' Advanced before output, as in the other steps.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      ' Uses the parameter, not the module field, because the parameter takes precedence inside
      ' this method.
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' The corner-choice note precedes the list, as in SewPleatedPocket.
      Call InsertGSNoteHTML("Pockets may be drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.", sBodyText)

      ' Row for the eight items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Serge, overcast, or clean finish the top raw edge as desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the top edge down along foldline. Stitch around the pocket as shown.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances for the top hem only and cut the upper corners diagonally.", sBodyText)
      ' Measurement text from the shared helper.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the top hem to the outside pulling the corners out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside, mitering square corners, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\PatchPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewPatchPocket", whatever style was passed.
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Pleated pocket step: the corner-choice note, nine items and one image. The first item adds
  ''' pleat folding to the patch-pocket sequence.
  ''' </summary>
  Friend Sub SewPleatedPocket(ByRef sBodyText As String)
    Try

      sPocket = "Pleated"
      ' One increment per call.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' Written before the row opens, so it appears above the list.
      Call InsertGSNoteHTML("Pockets may be drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      ' Mentions the red center lines, which refer to the PleatedPocket illustration placed after
      ' the list.
      Call AppendNumberedListItemHTML("Fold and press pleats as desired.  The red line is the center of each pleat.  Pleats can be folded and pressed as knife, box, or inverted pleats.", sBodyText)
      Call AppendNumberedListItemHTML("Serge, overcast, or clean finish the top raw edge as desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the top edge down along foldline. Stitch around the pocket as shown.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances for the top hem only and cut the upper corners diagonally.", sBodyText)
      ' Trim width from SetUnitTextPositions.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the top hem to the outside pulling the corners out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside, mitering square corners, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the nine-item row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\PleatedPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewPleatedPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Scoop pocket step: a darts note, six items and two images. The items match SewJeansPocket and
  ''' SewWesternPocket.
  ''' </summary>
  Friend Sub SewScoopPocket(ByRef sBodyText As String)
    Try

      sPocket = "Scoop"
      ' Advanced before any output.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' The note text starts with a space, which is passed to InsertGSNoteHTML unchanged.
      Call InsertGSNoteHTML(" Stitch all waistline darts or pleats prior to constructing the pocket.", sBodyText)

      ' Row for the six items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the pocket bag to the garment front matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the pocket to the inside and press. Topstitch the pocket, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket facing to the pocket bag matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the pocket bag making certain not to catch the garment in the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finishes to the pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("Baste the waistline and sideseams together.", sBodyText)
      ' Closes the row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\ScoopPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between ScoopPocket1 and ScoopPocket2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\ScoopPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewScoopPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Slash pocket step: a darts note, 17 items and two images. The list quotes two different
  ''' measurements, one for the slash distance and a smaller one for trimming.
  ''' </summary>
  Friend Sub SewSlashPocket(ByRef sBodyText As String)
    Try

      sPocket = "Slash"
      ' One increment per call.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' Note placed above the list.
      Call InsertGSNoteHTML("Stitch all front waistline darts prior to constructing the slash pocket.", sBodyText)

      ' Opens the row for the 17 items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, fold the welt in half lengthwise and stitch both short ends.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the welt right side out and press.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket bag to the garment matching the raw edges of the sideseam and waistline and the hip marking symbol.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the marked rectangle with small reinforcement stitches.", sBodyText)
      ' First measurement pair, for how close the slash stops to each end.
      Call AppendNumberedListItemHTML("Slash through all layers along the center of the rectangle to within " & SetUnitTextPositions("1/2", "1.25") & " of each end and then diagonally into each corner.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket through the opening to the WRONG side of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("Press the pocket flat around the window opening pulling out the triangular ends to create square corners.  Press the seam allowances away from the opening.", sBodyText)
      Call AppendNumberedListItemHTML("Edge stitch around the pocket opening.", sBodyText)
      Call AppendNumberedListItemHTML("Pin the welt next to the opening matching the raw edge of the welt with the seam line of the opening.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch the welt to the pocket.", sBodyText)
      ' A smaller fraction/decimal pair for the welt seam trim. It goes through the same helper,
      ' so both figures follow whatever form it returns.
      Call AppendNumberedListItemHTML("Trim the seam allowance to " & SetUnitTextPositions("1/4", "0.6") & ".", sBodyText)
      Call AppendNumberedListItemHTML("On the RIGHT side of the garment, fold the welt up over the window opening and press.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the welt on three sides to hold it in place encasing the raw edges in the seam.", sBodyText)
      Call AppendNumberedListItemHTML("Lay the garment with the WRONG side up.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket facing to the pocket bag matching the raw edges.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the entire pocket making certain not to catch the garment in the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish and press the pocket bag.", sBodyText)
      ' Closes the 17-item row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\SlashPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between SlashPocket1 and SlashPocket2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\SlashPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      ' Reports as "SewSlashPocket".
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Trouser pocket step: a darts note, six items and two images. It differs from SewJeansPocket
  ''' only in the label, the image names and the wording of the last item.
  ''' </summary>
  Friend Sub SewTrouserPocket(ByRef sBodyText As String)
    Try

      sPocket = "Trouser"
      ' Advanced before output.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' Written before the row, above the items.
      Call InsertGSNoteHTML("Stitch all waistline darts or pleats prior to constructing the pocket.", sBodyText)

      ' Row for the six items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the pocket bag to the garment front matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the pocket to the inside and press. Topstitch the pocket, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket facing to the pocket bag matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the pocket bag making certain not to catch the garment in the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finishes to the pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("Baste along the waistline and sideseams.", sBodyText)
      ' Closes the row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\TrouserPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between the two trouser illustrations.
      Call InsertImageDivider()
      ' The file name is taken exactly as written, including its letter case.
      sImageName = udtImagePath.GuideSheets & "POCKETS\Trouserpocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      ' Reports as "SewTrouserPocket".
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Tucked pocket step: 11 items and two images. A tuck item comes first, followed by a pocket
  ''' band attached before the top-hem steps.
  ''' </summary>
  Friend Sub SewTuckedPocket(ByRef sBodyText As String)
    Try

      sPocket = "Tucked"
      ' One increment per call.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      ' Mentions the red center line drawn in the TuckedPocket illustrations.
      Call AppendNumberedListItemHTML("Fold and press pleat to form a tuck.  The red line is the center of the pleat.  Pleat can be folded and pressed as box or inverted pleat.", sBodyText)
      Call AppendNumberedListItemHTML("With WRONG sides together, fold one long edge of pocket band along the seam line and press.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the pocket band to the top of the pocket.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and press them toward the pocket band.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together fold the pocket band in half down over the seam allowances.  Stitch around the pocket, as shown.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances for the top hem only and cut the upper corners diagonally.", sBodyText)
      ' Trim width from the shared helper.
      Call AppendNumberedListItemHTML("Trim remaining seam allowances to " & SetUnitTextPositions("1/2", "1.25") & ", if wider.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the top hem to the outside pulling the corners out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Press the remaining seam allowances to the inside, mitering square corners, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the 11-item row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\TuckedPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between TuckedPocket1 and TuckedPocket2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\TuckedPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      ' Reports as "SewTuckedPocket".
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Western pocket step: a darts note, six items and two images. The items match SewJeansPocket
  ''' and SewScoopPocket.
  ''' </summary>
  Friend Sub SewWesternPocket(ByRef sBodyText As String)
    Try

      sPocket = "Western"
      ' Advanced before output.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      ' The note starts with a space, passed through as is, and precedes the list row.
      Call InsertGSNoteHTML(" Stitch all waistline darts or pleats prior to constructing the pocket.", sBodyText)
      ' Row for the six items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, stitch the pocket bag to the garment front matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the pocket to the inside and press. Topstitch the pocket, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket facing to the pocket bag matching the waistline, sideseams, and marking symbols.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the pocket bag making certain not to catch the garment in the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finishes to the pocket bag.", sBodyText)
      Call AppendNumberedListItemHTML("Baste the waistline and sideseams together.", sBodyText)
      ' Closes the row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\WesternPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between the two western illustrations.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\Westernpocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      ' Reports as "SewWesternPocket".
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Welt pocket step: 17 items and two images, with the same slash measurement as SewSlashPocket.
  ''' It has no note, and its pocket bag is folded at a foldline rather than faced.
  ''' </summary>
  Friend Sub SewWeltPocket(ByRef sBodyText As String)
    Try

      sPocket = "Welt"
      ' One increment per call.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)

      ' Opens the row for the 17 items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Apply interfacing to welt, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, fold the welt in half lengthwise and stitch both short ends.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the welt right side out and press.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket bag to the garment in the desired location with the longer side on top.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the marked rectangle with small reinforcement stitches.", sBodyText)
      ' Same slash-distance measurement as the slash and zip pockets.
      Call AppendNumberedListItemHTML("Slash through all layers along the center of the rectangle to within " & SetUnitTextPositions("1/2", "1.25") & " of each end and then diagonally into each corner.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket bag through the opening to the WRONG side of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("Press the pocket flat around the window opening pulling out the triangular ends to create square corners.  Press the seam allowances away from the opening.", sBodyText)
      Call AppendNumberedListItemHTML("With the raw edge facing UP, pin the welt to the opening matching the raw edge of the welt with the bottom seam line of the opening.", sBodyText)
      Call AppendNumberedListItemHTML("Pin the welt along the bottom of the pocket opening matching the welt raw edge to the bottom of the opening.  Stitch welt to the pocket .", sBodyText)
      Call AppendNumberedListItemHTML("On the RIGHT side of the garment, fold the welt up over the window opening and press.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the welt on three sides to hold it in place encasing the bottom seam allowance.", sBodyText)
      Call AppendNumberedListItemHTML("Lay the garment with the WRONG side up.", sBodyText)
      Call AppendNumberedListItemHTML("Fold the longer side of the pocket bag down over the pocket opening at the foldline matching the raw edges of the shorter side and pin.", sBodyText)
      Call AppendNumberedListItemHTML("Lay the garment on the machine with the RIGHT side up.  Fold the garment back so that the pocket bag is visible.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the pocket bag along the seam line catching the triangular ends and encasing the raw edges of the welt.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finish and press the pocket bag.", sBodyText)
      ' Closes the 17-item row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\WeltPocket1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between WeltPocket1 and WeltPocket2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\WeltPocket2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      ' Reports as "SewWeltPocket".
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Zip patch pocket step: one note that carries a measurement, nine items and one image. The
  ''' window width named in the note and the slash distance in the list are built from the same
  ''' fraction/decimal pair.
  ''' </summary>
  Friend Sub SewZipPatchPocket(ByRef sBodyText As String)
    Try

      sPocket = "Zip Patch"
      ' Advanced before output.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' The note embeds the helper's return value in the middle of a sentence, and its text starts
      ' with two spaces, which are passed through.
      Call InsertGSNoteHTML("  The marked rectangle creates a " & SetUnitTextPositions("1/2", "1.25") & " window opening for the zipper.  If a wider window opening is desired for a larger zipper, remark the rectangle accordingly.", sBodyText)

      ' Row for the nine items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Finish the raw edges of the pocket and pocket facing.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the facing to the pocket over the marked rectangle.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the marked rectangle with small reinforcement stitches.", sBodyText)
      ' Same measurement pair as the note above, so both figures follow the same form.
      Call AppendNumberedListItemHTML("Slash through all layers along the center of the rectangle to within " & SetUnitTextPositions("1/2", "1.25") & " of each end and then diagonally into each corner.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the facing through the opening to the WRONG side of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("Press the pocket flat around the window opening pulling out the triangular ends to create square corners and pin the pocket section to hold it in place.", sBodyText)
      Call AppendNumberedListItemHTML("With the RIGHT side of the zipper against the WRONG side of the fabric, center the zipper inside the window opening and stitch around it as desired.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired embellishments.", sBodyText)
      Call AppendNumberedListItemHTML("Position pocket onto garment and top stitch in place.", sBodyText)
      ' Closes the row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\ZipPatchPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewZipPatchPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Zip pouch pocket step: two notes, nine items and one image. The second note uses the same
  ''' measurement as the slash item in the list.
  ''' </summary>
  Friend Sub SewZipPouchPocket(ByRef sBodyText As String)
    Try

      sPocket = "Zip Pouch"
      ' One increment per call.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pockets"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      Call InsertStepLabelHTML(sPocket & " Pocket", sBodyText)
      ' The first note is written before the second, and both come before the row opens.
      Call InsertGSNoteHTML("  The zip pouch pocket can also be constructed with a welt covering the pocket opening with or without a zipper.", sBodyText)
      Call InsertGSNoteHTML("  The marked rectangle creates a " & SetUnitTextPositions("1/2", "1.25") & " window opening for the zipper.  If a wider window opening is desired for a larger zipper, remark the rectangle accordingly.", sBodyText)

      ' Row for the nine items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket facing to the garment in the desired location.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the marked rectangle with small reinforcement stitches.", sBodyText)
      ' Measurement from the shared helper, the same pair as in the note.
      Call AppendNumberedListItemHTML("Slash through all layers along the center of the rectangle to within " & SetUnitTextPositions("1/2", "1.25") & " of each end and then diagonally into each corner.", sBodyText)
      Call AppendNumberedListItemHTML("Turn the pocket facing through the opening to the WRONG side of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("Press the pocket facing flat around the window opening pulling out the triangular ends to create square corners and pin the pocket section to hold it in place.", sBodyText)
      Call AppendNumberedListItemHTML("With the RIGHT side of the zipper against the WRONG side of the fabric, center the zipper inside the window opening and stitch around it as desired.", sBodyText)
      Call AppendNumberedListItemHTML("Lay the garment with the WRONG side up and position the pocket bag over the pocket facing matching the raw edges.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the entire pocket bag making certain not to catch the garment in the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Apply desired seam finishes.", sBodyText)
      ' Closes the row.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\ZipPouchPocket.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewZipPouchPocket".
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Flap step with no flap style. It writes the title "Pocket Flaps", no label and two notes. The
  ''' ten-item list starts by pointing to the diagrams, and a single PocketFlaps.png image follows.
  ''' The overload below takes a style name and places two different images instead.
  ''' </summary>
  Friend Sub SewPocketFlap(ByRef sBodyText As String)
    Try

      ' The counter advances here just as for pockets, so a flap uses its own step number.
      giStepCounter = giStepCounter + 1
      ' Overwrites the shared title field with the flap heading, and the next pocket call sets it
      ' back to "Pockets".
      sStepTitle = "Pocket Flaps"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      ' Both notes are written before the list row, the first with a leading space passed as is.
      Call InsertGSNoteHTML(" The rectangle flap is shown in the illustrations.  Instructions for completing all other pockets are the same except where noted.", sBodyText)
      Call InsertGSNoteHTML("Flaps may be drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.", sBodyText)

      ' Row for the ten items.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      Call AppendNumberedListItemHTML("Follow Flap Construction diagrams below.", sBodyText)
      Call AppendNumberedListItemHTML("Apply interfacing to pocket facing, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket flap to the pocket facing.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the flap leaving the top edge open.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the flap right side out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Top stitch the flap, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Position the flap in the desired location with the open edge facing down or toward the center of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch across the opening along the seam line.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam close to the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Fold the flap down over the seam allowance and top stitch along the top of the flap encasing the raw edge.", sBodyText)
      ' Closes the row before the image.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\PocketFlaps.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      ' Reports as "SewPocketFlap", the same name the other overload reports, so the log does not
      ' say which overload failed.
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(ProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Flap step for a given style. sFlap adds pleat items ahead of the shared ones. For example,
  ''' "Bellows" gives 11 items, "Pleated" or "Tucked" gives 10, and any other value, including an
  ''' empty string, gives the nine shared items. Two images follow, separated by a divider.
  ''' </summary>
  Friend Sub SewPocketFlap(ByVal sFlap As String, ByRef sBodyText As String)
    Try

      ' Advanced before output, as in the other steps.
      giStepCounter = giStepCounter + 1
      sStepTitle = "Pocket Flaps"

      Call InsertImageDivider()
      Call InsertStepTitleHTML(sStepTitle, sBodyText)
      ' Same two notes as the parameterless overload, in the same order.
      Call InsertGSNoteHTML(" The rectangle flap is shown in the illustrations.  Instructions for completing all other pockets are the same except where noted.", sBodyText)
      Call InsertGSNoteHTML("Flaps may be drafted with both rounded and square corners.  Choose to sew the rounded or square corners, as desired.", sBodyText)

      ' The row is opened before the Select, so the style-specific items become the first numbered
      ' entries.
      Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
      ' Matching is by exact string, subject to the module's Option Compare setting, so a value
      ' such as "bellows" may fall through and add nothing.
      Select Case sFlap
        Case "Bellows"
          Call AppendNumberedListItemHTML("Fold the pocket flap along the red center line of the pleat, RIGHT sides together, bringing the two black lines together and press the pleat such that the center line is matched to the two black lines.  The pleat can be stitched as a box pleat or inverted pleat, as desired", sBodyText)
          Call AppendNumberedListItemHTML("Baste along the top and bottom of the pocket flap to hold the pleat in place.", sBodyText)
        ' Pleated and tucked flaps share one item. A new style with pleats must be added to a Case
        ' here to get it.
        Case "Pleated", "Tucked"
          Call AppendNumberedListItemHTML("Fold and press pleats as desired.  The red line is the center of each pleat.  The pleats can be folded and pressed as a box or inverted pleat.", sBodyText)
      End Select
      ' Appended for every sFlap value, after any style-specific items.
      Call AppendNumberedListItemHTML("Apply interfacing to pocket facing, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket flap to the pocket facing.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch around the flap leaving the top edge open.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam allowances and turn the flap right side out and press.", sBodyText)
      Call AppendNumberedListItemHTML("Top stitch the flap, if desired.", sBodyText)
      Call AppendNumberedListItemHTML("Position the flap in the desired location with the open edge facing down or toward the center of the garment.", sBodyText)
      Call AppendNumberedListItemHTML("Stitch across the opening along the seam line.", sBodyText)
      Call AppendNumberedListItemHTML("Trim the seam close to the stitching.", sBodyText)
      Call AppendNumberedListItemHTML("Fold the flap down over the seam allowance and top stitch along the top of the flap encasing the raw edge.", sBodyText)
      ' Closes the row for all items.
      Call EndNumberedListRowHTML(sBodyText)

      sImageName = udtImagePath.GuideSheets & "POCKETS\PocketFlap1.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
      ' Divider between PocketFlap1 and PocketFlap2.
      Call InsertImageDivider()
      sImageName = udtImagePath.GuideSheets & "POCKETS\PocketFlap2.png"
      Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    Catch ex As Exception
      Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      ' Reports as "SewPocketFlap", the same name as the other overload.
      GeneralError(ProcName, ex)
    End Try

  End Sub

End Module
