Option Explicit On
Imports DorriVan.modGSFunctions
Imports DorriVan.modStructures
Imports DorriVan.modGuideSheets
Imports DorriVan.modHTML
Module modGSHistoricGeneral
    ''' <summary>
    ''' These working values are shared by every routine in this module. The routines here assign
    ''' each one before reading it, so no value carries over from one step to the next.
    ''' </summary>
    Dim sStepTitle As String
    Dim sImageName As String
    Dim sImageName1 As String
    Dim sImageName2 As String
    Dim sStyle As String
    Dim sSideseamStyle As String
    Dim sFClosure As String
    Dim sBClosure As String
    ''' <summary>
    ''' Every list row in this module is created with this column span, so all steps lay out at the
    ''' same width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    Friend Sub HistoricSewCombination(ByRef sBodyText As String)
        '-----------------------------------------------------------------------------------------------------------------------
        'Purpose: Sew the combination panel at the slash opening on the back of the garment.
        '-----------------------------------------------------------------------------------------------------------------------
        'Get the style without spaces
        Call GetGSHistoricStyles(sStyle)
        'Set the step title text
        sStepTitle = "Sew Combination"
        'Increment the step counter
        giStepCounter = giStepCounter + 1
        'Insert the step divider and page divider image only
        Call InsertImageDivider()
        'Insert the tile text
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        'Create the row
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        'Append the row content
        Call AppendNumberedListItemHTML("Slash along the marked opening on the back.", sBodyText)
        ' Items are appended in sewing order, so reordering these calls reorders the printed
        ' steps. Edges are finished after slashing and before the panel is folded.
        Call AppendNumberedListItemHTML("Zig zag, serge, or finish raw edges as desired.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, fold the back panel in half lengthwise.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch the two short ends.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seams and turn the panel right side out.", sBodyText)
        ' This refers to the panel made in the steps above, so those steps must stay ahead of this
        ' one.
        Call AppendNumberedListItemHTML("Lay the panel along the bottom of the slash opening with the raw edges facing up.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch along the seam line.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowance close to the stitching line.", sBodyText)
        Call AppendNumberedListItemHTML("Press the panel up.", sBodyText)
        Call AppendNumberedListItemHTML("Topstitch along the bottom of the panel making certain to enclose the raw edges.", sBodyText)
        Call AppendNumberedListItemHTML("Attach buttons, snaps, or Velcro to close the panel.", sBodyText)
        'End the row
        Call EndNumberedListRowHTML(sBodyText)
        'Place the images with caption if desired
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION3\" & "Combination.png"
        ' The combination image is the same for every style and closure, so it has a single fixed
        ' name in COLLECTION3.
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    Friend Sub HistoricSewRomanDalmatic(ByRef sBodyText As String)
        '------------------------------------------------------------------------------------------------------------------------------------------------
        'Purpose: Apply trim pieces or other trim to the Roman dalmatic.
        '------------------------------------------------------------------------------------------------------------------------------------------------
        If udtStyle.HemlineSweep = 2 Then
            ' Only a sweep value of 2 counts as flared; every other value gives the straight
            ' image. For example, a flared hem loads "RomanDalmaticFlared.png".
            sSideseamStyle = "Flared"
        Else
            sSideseamStyle = "Straight"
        End If
        'Set the step title text
        sStepTitle = "Trim Roman Dalmatic"
        'Increment the step counter
        giStepCounter = giStepCounter + 1
        'Insert the step divider and page divider image only
        Call InsertImageDivider()
        'Insert the step title text
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        'Create the row
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        'Append the row content
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Apply fabric strips, ribbon, or other trim to front and back as desired.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If using fabric strips, clean finish or serge the outside edges and press under before applying.", sBodyText)
        'End the row
        Call EndBulletListRowHTML(sBodyText)
        'Place the images with caption if desired
        sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\" & "RomanDalmatic" & sSideseamStyle & ".png"
        ' The image name depends on sSideseamStyle, so the If above must run before this line.
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    Friend Sub HistoricSewGodets(ByRef sBodyText As String)
        '-------------------------------------------------------------------------------------------------------------------------
        'Purpose: Attach the godet or insert gores.
        '-------------------------------------------------------------------------------------------------------------------------
        'Set the step title text
        sStepTitle = "Insert Gores"
        'Increment the step counter
        giStepCounter = giStepCounter + 1
        'Insert the step divider and page divider image only
        Call InsertImageDivider()
        'Insert the step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        'Create the row
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        'Append the row content
        Call AppendNumberedListItemHTML("Clip the seam allowances diagonally to the backstitching at the gore markings.", sBodyText)
        ' Each seam allowance is stitched separately, which relies on the clip to the
        ' backstitching in the item above.
        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the gore to each seam allowance separately and stitch.", sBodyText)
        Call AppendNumberedListItemHTML("Finish the seam allowances as desired and press the seams out toward the garment.", sBodyText)
        'End the row
        Call EndNumberedListRowHTML(sBodyText)
        'Place the images with caption if desired
        sImageName = udtImagePath.GuideSheets & "HEMLINES\" & "HemGores.png"
        ' The gore image comes from the shared HEMLINES folder rather than a historic collection
        ' folder.
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    Friend Sub HistoricSewFitchetsFacing(ByRef sBodyText As String)
        '------------------------------------------------------------------------------------------------------------------------------------------
        'Purpose: Attach the fitchets facing to the garment.
        '------------------------------------------------------------------------------------------------------------------------------------------
        'Set the step title text
        sStepTitle = "Sew Fitchets Facing"
        'Increment the step counter
        giStepCounter = giStepCounter + 1
        'Insert the step divider and page divider image only
        Call InsertImageDivider()
        'Insert the tile text
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        'Create the row
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        'Append the row content
        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of both fitchet facing sections.", sBodyText)
        Call AppendNumberedListItemHTML("Clean finish the four outside edges.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the facings to the garment front matching the center of the facing marked rectangle with the line marked on the garment front.", sBodyText)
        Call AppendNumberedListItemHTML("Stitch around the marked rectangle with reinforcement stitches.", sBodyText)
        ' Slashing follows the reinforced stitching so the corner clips stop at stitches that
        ' hold.
        Call AppendNumberedListItemHTML("Slash through all layers down the center of the rectangle and diagonally into each corner.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the facings to the inside of the garment and press to create the window opening.", sBodyText)
        Call AppendNumberedListItemHTML("Topstitch around the opening or otherwise tack the facings in place.", sBodyText)
        'End the row
        Call EndNumberedListRowHTML(sBodyText)
        'Place the images with caption if desired
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\" & "FitchetsFacing.png"
        ' This image name is fixed and does not depend on style or closure.
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    Friend Sub HistoricSewPlastron(ByRef sBodyText As String)
        '--------------------------------------------------------------------------------------------------------------------------------------
        'Purpose: Create a plastron and insert it into the bodice front.
        '-------------------------------------------------------------------------------------------------------------------------------------
        'Set the step title text
        sStepTitle = "Sew Plastron"
        'Increment the step counter
        giStepCounter = giStepCounter + 1
        'Insert the step divider and page divider image only
        Call InsertImageDivider()
        'Insert the tile text
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        'Create the row
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        'Append the row content
        Call AppendNumberedListItemHTML("Apply heavy stiff interfacing to the WRONG side of one half of the plastron as shown.", sBodyText)
        Call AppendNumberedListItemHTML("Fold the plaston in half along the marked line with RIGHT sides together", sBodyText)
        Call AppendNumberedListItemHTML("Stitch around the plastron as shown leaving the bottom open for turning.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seam allowances and clip the corners diagonally.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the plastron right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the bottom raw edges to the inside and stitch the opening closed.", sBodyText)
        Call AppendNumberedListItemHTML("Sew buttonholes or attach snaps in each of the four corners.", sBodyText)
        ' The plastron is fitted only after the gown is finished, so button positions are marked
        ' from a try on and not from the pattern.
        Call AppendNumberedListItemHTML("After the gown is complete, try it on and insert the plastron.", sBodyText)
        Call AppendNumberedListItemHTML("Mark the location of the buttons or snaps on the bodice and attach buttons or snaps.", sBodyText)
        'End the row
        Call EndNumberedListRowHTML(sBodyText)
        'Place the images with caption if desired
        sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\" & "Plastron.png"
        ' This image name is fixed and does not depend on style or closure.
        Call PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    Friend Sub HistoricAttachLining(ByRef sBodyText As String)
        '-----------------------------------------------------------------------------------------------------------------------------
        'Purpose: Sew the lining to the garment based on the construction and style.
        '-----------------------------------------------------------------------------------------------------------------------------
        sStyle = Replace(udtStyleText.UStyle, " ", "")
        ' These abbreviations are compared against the literal codes "ZIP", "LAC" and "HKS" below.
        ' They must be read before the Select Case runs, because both the text and the image
        ' choice depend on them.
        sFClosure = GetGSHistoricCenterFrontClosureAbbr()
        sBClosure = GetGSHistoricCenterBackClosureAbbr()
        ' Here the counter is incremented before the title text is set, unlike the other routines.
        ' Only the increment coming before the divider and title insert matters.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Classic Lining"
        'Insert the step title and page divider image only
        Call InsertImageDivider()
        'Insert the step title
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        'Create the row
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        'Append the row content based on what the base style is
        Select Case udtStyleText.UStyle
            ' Styles are matched on their full display text, such as "15th Kirtle". A renamed
            ' style drops to the generic steps and the generic image name.
            Case "15th Kirtle"
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the garment front and back along the neckline seams and stitch.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seam allowances and clip the neckline at the corners.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the lining to the inside and understitch and press.", sBodyText)
                ' This uses the same condition as the zipper image further down, so the slip
                ' stitch step and the zipper finishing image always appear together.
                If sFClosure = "ZIP" Or sBClosure = "ZIP" Then
                    Call AppendNumberedListItemHTML("Slip stitch the lining to the garment along the zipper.", sBodyText)
                End If
                If sFClosure = "LAC" Or sFClosure = "HKS" Or sBClosure = "LAC" Or sBClosure = "HKS" Then
                End If
            Case "16th Empire Gown"
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the garment front and back along the neckline seams and stitch.", sBodyText)
                ' This style gets no trim, turn or understitch steps because the armholes are
                ' bound later. Its image still comes from the generic name,
                ' "16thEmpireGownLining.png".
                Call AppendNumberedListItemHTML("DO NOT stitch the lining to the fashion fabric around the armholes.  Armholes will be finished with bias binding.", sBodyText)
            Case "16th Mid Gown"
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the garment front and back along the neckline and waistline seams and stitch.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seam allowances and clip the neckline and waistline at the corners and curves.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the lining to the inside and understitch and press.", sBodyText)
            Case "17th Early Gown 1", "17th Mid Gown"
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the garment front and back along the neckline seams and stitch.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seam allowances and clip the neckline at the corners.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the lining to the inside and understitch and press.", sBodyText)
            ' These styles have no case in the image selection below, so their image name is built
            ' from the style text. For example, "14th Sideless Gown 2" gives
            ' "14thSidelessGown2Lining.png".
            Case "14th Sideless Gown 1", "14th Sideless Gown 2"
                Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the garment front and back along the neckline seams and stitch.", sBodyText)
                Call AppendNumberedListItemHTML("After turning the garment right side out, turn the lining seam allowances to the inside around the armholes and stitch in place.", sBodyText)
            Case Else
                ' Surcote 3 and 4 get their own steps here. Any other style, including one not
                ' listed anywhere, falls through to the generic neckline lining steps.
                Select Case udtStyleText.UStyle
                    Case "Surcote 4"
                        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment along the front and back facings and hemline and stitch as shown leaving an opening for turning.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn in the remaining raw edges and slip stitch the opening closed.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn in the raw edges of the lining armhole along the seam line and slip stitch the lining to the garment around the armhole seam.", sBodyText)
                    Case "Surcote 3"
                        Call AppendNumberedListItemHTML("Insert the sleeve into the lining armholes in the same manner as the sleeves for the main garment.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment along the front and back facings and hemline and stitch as shown leaving an opening for turning.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn in the remaining raw edges and slip stitch the opening closed.", sBodyText)
                    Case Else
                        Call AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the front and back neckline and stitch.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn garment right side out and match any remaining raw edges.", sBodyText)
                End Select
        End Select
        'End the row
        Call EndNumberedListRowHTML(sBodyText)
        'Get the image file path
        Select Case udtStyleText.UStyle
            Case "15th Kirtle"
                ' The back closure abbreviation is the file name prefix. A zipper back gives
                ' "ZIP15thKirtleLining.png", so each back closure used with this style needs its
                ' own image. The front closure does not affect this image.
                sImageName1 = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\" & sBClosure & "15thKirtleLining.png"
                ' The understitch image is shared with the neckline guide pages and placed beside
                ' the kirtle lining image.
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "UnderstitchFacing.png"
                'Place the two images with captions
                Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                'Insert the divider
                Call InsertImageDivider()
                'If the closure is a zipper then insert the zipper finishing image
                If sFClosure = "ZIP" Or sBClosure = "ZIP" Then
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\ZIP\" & "ZipLiningFinish.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, "")
                End If
            ' Both surcote styles share one image, even though their written steps differ.
            Case "Surcote 3", "Surcote 4"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\" & "SurcoteLining.png"
                'Place the image with caption if desired
                Call PlaceImageWithCaptionAboveHTML(sImageName, "")
            Case Else
                ' Any style not matched above builds its file name from the style with spaces
                ' removed. For example, "16th Mid Gown" becomes "16thMidGownLining.png", so every
                ' such style needs an image with exactly that name in COLLECTION2.
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\" & sStyle & "Lining.png"
                'Place the image with caption if desired
                Call PlaceImageWithCaptionAboveHTML(sImageName, "")
        End Select

    End Sub

End Module
