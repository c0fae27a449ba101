''' <summary>
''' Appends the sewing steps for knit and activewear tops to a guide sheet, one numbered step per
''' public method, with the HTML text passed by reference. Every method follows the same order:
''' raise the shared giStepCounter, insert an image divider, write the step title into sBodyText,
''' open a numbered list row spanning sColSpan columns, append the task items, close that row, then
''' place one or two images whose paths start from udtImagePath.GuideSheets. The image helpers are
''' not given sBodyText. The module fields hold the title, image name and style pieces only as
''' scratch values, because each method assigns them again before using them.
''' </summary>
Friend Module modGSKnitTops

    ''' <summary>
    ''' Scratch values shared by all methods in the module; each method assigns the ones it uses
    ''' before reading them, so no value set by one call is relied on by the next.
    ''' </summary>
    Private sImageName As String
    Private sStepTitle As String
    Private sFStyle As String
    Private sFNeck As String
    Private sWaistFit As String
    ''' <summary>
    ''' Column span handed to every CreateNumberedListRowHTML call, kept as text so all steps in
    ''' this module use the same list layout.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits the closing step for bodice styles whose neckline and armholes are finished, with the
    ''' wording picked by the bodice style text and a neckline image chosen by front style and neck
    ''' abbreviation.
    ''' </summary>
    Friend Sub SewActivewearTop(ByRef sBodyText As String)

        ' Both values are read before any HTML is written because they only feed the image file
        ' name built after the list.
        sFStyle = GetGSFrontStyle()
        sFNeck = GetGSFNeckAbbr()
        ' The counter is raised before the title is inserted here and in every other method, so
        ' each call adds exactly one to the shared step count.
        giStepCounter += 1
        sStepTitle = "Finish " & udtStyleText.BodiceStyle

        'insert step number and title into the left cell of a table
        InsertImageDivider()
        ' sBodyText is ByRef, so the title and list HTML appended by the helpers are visible to
        ' the caller that assembles the whole guide.
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The three bodice checks are separate If blocks on exact string equality; only "Halter",
        ' "Bandeau" and "Spaghetti Strap" add an item, so any other bodice style leaves an empty
        ' list row between the open and close calls.
        If udtStyleText.BodiceStyle = "Halter" Then
            AppendNumberedListItemHTML("Finish the front and back neckline and armholes.", sBodyText)
        End If

        If udtStyleText.BodiceStyle = "Bandeau" Then
            AppendNumberedListItemHTML("Clean finish the front and back neckline.", sBodyText)
        End If

        If udtStyleText.BodiceStyle = "Spaghetti Strap" Then
            AppendNumberedListItemHTML("Clean finish the front and back neckline and armholes.", sBodyText)
        End If

        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "NECKLINES\KNITS\" & sFStyle & sFNeck & "Neckline.png"
        ' The file name is the two values joined with no separator before "Neckline.png", e.g.
        ' front style A and neck abbreviation B give GuideSheets &
        ' "NECKLINES\KNITS\ABNeckline.png"; an empty caption is passed.
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' The two Boolean flags are not used for the list text, which always describes both the front
    ''' and back princess seams; they are only forwarded to ActivewearPrincessPics.
    ''' </summary>
    Friend Sub SewActivewearPrincessSeams(ByRef sBodyText As String, ByVal bMakePrincess As Boolean, ByVal bBMakePrincess As Boolean)

        giStepCounter += 1
        sStepTitle = "Sew Princess Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together and the SIDE front on top, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together and the SIDE back on top, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' ActivewearPrincessPics receives the front and back flags in that order and places the
        ' images for this step after the list row has been closed.
        ActivewearPrincessPics(bMakePrincess, bBMakePrincess)

    End Sub

    ''' <summary>
    ''' Builds the ballerina step whose title combines the style and bodice style texts and whose
    ''' image depends on the waist fit.
    ''' </summary>
    Friend Sub SewBallerina(ByRef sBodyText As String)

        giStepCounter += 1
        ' Title is UStyle, a space and BodiceStyle, so both text fields appear in the heading.
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle
        ' The waist fit text is appended straight after "Ballerina" in the image name, e.g. a fit
        ' value W gives SHIRTS\BallerinaW.png, so it must match an existing file suffix.
        sWaistFit = GetGSWaistFit()
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the front and back necklines.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, lap the right FRONT over the left FRONT and baste along the sideseam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, lap the right BACK over the left BACK and baste along the sideseam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame 
        sImageName = udtImagePath.GuideSheets & "SHIRTS\Ballerina" & sWaistFit & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Fixed ten-item step for the bike shirt with back pockets, ending with one fixed image.
    ''' </summary>
    Friend Sub SewBikeShirt(ByRef sBodyText As String)

        ' The title is set before the counter here, unlike SewActivewearTop; the two statements
        ' are independent, so the order has no effect on the output.
        sStepTitle = "Sew Bike Shirt"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the lower edge of the shirt back.", sBodyText)
        AppendNumberedListItemHTML("Reinforce the pocket markngs.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold up the lower back edge along the marked foldline matching the sideseams and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along each sideseam from the folded edge to the marking.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip to the marking.", sBodyText)
        AppendNumberedListItemHTML("Turn the pocket right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch vertical seams to create pockets, as desired.", sBodyText)
        AppendNumberedListItemHTML("Attach velcro, zippers or snaps to close the pockets, as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the shoulder seams and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and finish as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame 
        sImageName = udtImagePath.GuideSheets & "SHIRTS\BikeShirt.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Fixed four-item crossed panel step; the front overlap is basted before the side fronts are
    ''' joined, and the list keeps that order.
    ''' </summary>
    Friend Sub SewCrossedPanel(ByRef sBodyText As String)

        sStepTitle = "Sew Crossed Panel"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the front neck edges on the left and right front sections.", sBodyText)
        AppendNumberedListItemHTML("Pin the RIGHT front over the LEFT front matching the seams and marking symbols and baste to hold in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the side fronts.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and finish as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\CrossedPanel.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Fixed seven-item step for the deco top, followed by one fixed image.
    ''' </summary>
    Friend Sub SewDecoTop(ByRef sBodyText As String)

        sStepTitle = "Sew Deco Top"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Complete the top front by stitching the sections with RIGHT sides together.", sBodyText)
        AppendNumberedListItemHTML("Stitch the yoke front to the upper front.", sBodyText)
        AppendNumberedListItemHTML("Stitch the front to the side front.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lower sections to the upper sections.", sBodyText)
        AppendNumberedListItemHTML("A diamond opening will be formed at center front.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams, as desired.", sBodyText)
        AppendNumberedListItemHTML("Finish the diamond opening, as desired.  The opening can be turned and stitched or faced with a rectangle of fabric.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\DecoTop.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Fixed five-item puzzle top step; the items run in assembly order from the middle sections to
    ''' the lower ones.
    ''' </summary>
    Friend Sub SewPuzzleTop(ByRef sBodyText As String)

        sStepTitle = "Sew Puzzle Top"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Complete the puzzle top front by stitching pinning the sections with RIGHT sides together.", sBodyText)
        AppendNumberedListItemHTML("Stitch the middle left section to the middle right section.", sBodyText)
        AppendNumberedListItemHTML("Stitch the top section to the top of the section just completed.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lower left and lower right secttion to the bottom of the middle section.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams, as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\PuzzleTop.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Ribbing inset step whose first two items depend on the closure setting and whose last four
    ''' are shared.
    ''' </summary>
    Friend Sub SewRibbingInset(ByRef sBodyText As String)

        sStepTitle = "Sew Ribbing Inset"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only closure value 0 produces the instruction for a single ribbing loop joined at a
        ' center back seam; every other value, including unexpected ones, falls to Case Else.
        Select Case udtStyle.UClosure
            Case 0
                AppendNumberedListItemHTML("With RIGHT sides together, fold ribbing inset in half widthwise and stitch the center back seam.", sBodyText)
                AppendNumberedListItemHTML("Finish seam as desired and press.", sBodyText)

            Case Else 'all other closures do not include a center back seam
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front ribbing to the back ribbing along one short seam and stitch.", sBodyText)
                AppendNumberedListItemHTML("Finish seam as desired and press.", sBodyText)

        End Select

        ' These four items follow either branch, so the list always holds six items whatever the
        ' closure value.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the top of ribbing inset to the bottom seam of the front and back stretch the ribbing to fit.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bottom ribbing inset to the top seam of the lower front and lower back stretch the ribbing to fit.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Press the top seam down toward the ribbing and the bottom seam up toward the ribbing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\RibbingInset.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Shoulder cut-out step with twelve fixed items and two images, the title ending with the
    ''' garment type text.
    ''' </summary>
    Friend Sub SewShoulderCutOut(ByRef sBodyText As String)

        ' GetGarmentType is called with the global garment type so the heading names the current
        ' garment.
        sStepTitle = "Sew Shoulder Cut Out " & GetGarmentType(giGarmentType)
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the front and back neckline seams at the strap markings.", sBodyText)
        AppendNumberedListItemHTML("Clip to the stitching at the strap marking symbols as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front strap to the back strap at the shoulder seam.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the neckline edge of the strap.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the right shoulder seam.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the neckline edge of the front and back bodice.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back strap to the bodice front and back matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams down toward the bodice and top stitch to match the neckline seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\ShoulderCutOut1.png"
        ' First of two images for this step, placed right after the list row is closed.
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'add image frame
        InsertImageDivider()
        ' A second divider precedes this image, so the step shows two separate image frames.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\ShoulderCutOut2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Three-item shoulder drape step; the heading adds the garment type text the same way as
    ''' SewShoulderCutOut.
    ''' </summary>
    Friend Sub SewShoulderDrapeTop(ByRef sBodyText As String)

        sStepTitle = "Sew Shoulder Drape " & GetGarmentType(giGarmentType)
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams and sideeams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and apply any desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Finish the front and back necklines and sleeve hem, as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\ShoulderDrapeTop.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    Friend Sub SewSportBra(ByRef sBodyText As String)

        sStepTitle = "Sew Sport Bra"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Yoga top step; the title uses only UStyle, without the bodice style text.
    ''' </summary>
    Friend Sub SewYogaTop(ByRef sBodyText As String)

        sStepTitle = "Sew " & udtStyleText.UStyle
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert numbered list - number generated automatically
        'start tasks for this step
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Finish the front and back necklines and hemlines.", sBodyText)
        ' The overlap is basted before the shoulder and side seams are stitched, so the lapped
        ' fronts are held in place when front and back are joined.
        AppendNumberedListItemHTML("Pin the RIGHT front over the LEFT front matching the sideseams and baste along the short sideseams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the shoulder seams and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams, as desired.", sBodyText)
        AppendNumberedListItemHTML("Finish the armholes.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'add image frame
        sImageName = udtImagePath.GuideSheets & "SHIRTS\YogaTop.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

End Module
