''' <summary>
''' Each Friend Sub writes one guide-sheet step. It bumps modGuideSheets.giStepCounter once, inserts
''' an image divider, appends the title, labels, notes and numbered lists to sBodyText, then places
''' the step's pictures. sBodyText is ByRef and handed ByRef to every HTML helper, so all appended
''' text reaches the caller's variable.
''' </summary>
Module modGSSheaths
	''' <summary>
	''' These fields are shared by every routine in the module and are assigned before each use, so
	''' no value is meant to carry over between calls. Only SewCrossover sets sWaistFit.
	''' </summary>
	Private sImageName, sStepTitle, sWaistFit As String
	''' <summary>
	''' This column span is passed to every CreateNumberedListRowHTML call in the module. Changing
	''' it changes every list row these steps produce.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"
	'
	Friend Sub SewAsianSheath(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Asian Sheath"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modGSHTML.InsertStepLabelHTML(String.Empty, sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the left front to the right front matching seam lines as shown and stitch along the seam line.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seams and press up.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\Asian.png"
		' The picture call is not given sBodyText, so modGuideSheets decides where the picture
		' lands relative to the list text. Here it is made only after the list row has been
		' closed.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
	End Sub
	'
	Friend Sub SewBeltedSheath(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Belted Sheath"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the back belts at the sides.  Repeat for the belt facing.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam allowances and press the seams open.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the belt facing to the belt leaving an opening for turning.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Reinforce the inward corner of the belt by stitching over the previous stitching " & modUtilties.SetUnitTextPositions("1", "2.5") & " on each side of the corner.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clip to the stitching.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Grade the seam allowances and cut the corners diagonally.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Turn the belt right side out pulling out the corners to square them and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Slipstitch the opening edges.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Position the belt at center front at the point of the vee neck.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Topstitch the belt in place creating a diamond shape on the front belt.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\BeltedSheath.png"
		' This follows the same pattern: one picture with an empty caption, placed after the
		' closed list.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
	End Sub
	'
	Friend Sub SewBiasCutSlip(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Bias Cut Slip"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together stitch the bodice upper fronts to the bodice front matching the seam lines and marking symbols.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together stitch the bodice upper backs to the bodice back matching the seam lines and marking symbols.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam allowances and finish the raw edges as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideseams.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam allowances and finish the raw edges as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clean finish the raw edges of the upper bodices.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Make and attach the straps or attach purchased straps or ribbon.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\BiasCutSlip1.png"
		' This is the first of two pictures. The divider inserted at the start of the step already
		' separates it from earlier content.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\BiasCutSlip2.png"
		' Each further picture in a step gets its own InsertImageDivider call, matching the one
		' made at the start of the step.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
	End Sub
	'
	Friend Sub SewChemiseReine(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Chemise Reine"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Finish the Back Neck Edge", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Fold the back binding to the inside along one long seam line and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch two rows of basting stitches along the top back of the chemise between the circle markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the remaining raw edge of the back binding along the seam line between the FILLED circle markings and pull up the basting stitches to gather the back to fit the binding.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch along the seamline to secure.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clip the seam allowances at the FILLED circle markings to but not through the stitching line.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam allowances between the FILLED circle markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Fold the back binding to the inside along the seam and press.  Stitch in place.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Attach the Shoulder Straps", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the shoulder strap facings to the shoulder straps matching the raw edges.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch along the straight seamline from raw edge to raw edge.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seams and turn right side out and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder straps for each armhole to the chemise matching the marking symbols.  The finished side is the neck edge.  The remaining raw edge completes the armhole.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Complete the Chemise", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Cut three strips of bias binding to fit the neckline edge and two marked casing lines.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Turn the all short raw edges to the inside along the seam line and press.  Stitch to secure.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, attach bias binding along the remaining raw edges of the neckline stopping 1/2 inch in from the center front seam line.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Turn the bias tape to the inside along the seam line, press, and stitch to secure.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Attach bias tape along both marked casing lines stopping 1/2 inch in from the center front seam line.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the chemise along the center front seam from the hemline to the rectangle marking.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seam as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clean finish the center front above the rectangle marking making certain not to catch the drawstring casings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Insert drawstring into all three casings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clean finish the hemline.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Attach the Sleeves", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Baste two rows of ease stitches along the straight top sleeve seamline.  The first row should be just inside the seam line and the second row should be about " & modUtilties.SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Attach a strip of bias tape along the marked casing.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, attach bias binding along the bottom curved edge of the sleeve.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Turn the bias tape to the inside along the seam line, press, and stitch to create a casing.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Insert elastic into each casing and pull up as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve underarm seams catching the ends of the elastic in the stitching.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armholem matching the markings on the shoulder straps.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Pull up the basting stitches to fit making certain to distribute the gathers on the shoulder strap only.  The sleeve should be flat along the curved armhole of the chemise.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch around the sleeve.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine1.png"
		' The chemise pictures come from HISTORIC\COLLECTION2 rather than SHEATHS. All eight are
		' placed after every list. Each file number travels with its caption, and files 1 to 8 run
		' from binding and straps through to attaching the sleeves. Renumbering a file means
		' moving its caption with it.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Make Binding and Straps")
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine2.png"
		' The second chemise picture carries the literal caption "Baste Back", which lines up with
		' the second item of the "Finish the Back Neck Edge" list: two rows of basting across the
		' top back. sImageName is overwritten on the line above before every picture call, so the
		' path for file 1 does not carry into this call. Dropping that assignment would pair file
		' 1 with this caption. The InsertImageDivider call just before keeps this picture apart
		' from file 1.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Baste Back")
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine3.png"
		' File 3, "Attach Binding", goes with the list items that pin the raw edge of the back
		' binding between the FILLED circle markings, pull up the basting to gather, and stitch
		' along the seam line. Each picture in this run follows the same three lines: a divider,
		' then the path assignment, then the call with its caption. The order matters because the
		' call reads sImageName at the moment it runs. A divider moved after the call would put
		' the break on the wrong side of the picture.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Attach Binding")
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine4.png"
		' File 4, "Finish Binding", pairs with the closing back-binding items: clip at the FILLED
		' circles, trim between them, then fold the binding inside, press and stitch. Files 2 to 4
		' follow the first labelled list in order. File 1, "Make Binding and Straps", shows
		' preparation for both the binding and the straps that the later list uses. The captions
		' are literals, so rewording one here does not change the step label text that
		' InsertStepLabelHTML already wrote into sBodyText.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Finish Binding")
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine5.png"
		' File 5, "Attach Straps", matches the second labelled list, "Attach the Shoulder Straps".
		' That list pins the facings, stitches, trims, turns, and then stitches a strap to each
		' armhole. The whole list gets this one picture, while the back binding gets three. All
		' four numbered list rows were closed by EndNumberedListRowHTML before the first picture
		' call, and nothing in this run of picture calls opens another row.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Attach Straps")
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine6.png"
		' The caption here says Gown while the step title says Chemise Reine. Both strings are
		' shown to the reader as written.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Complete the Gown")
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine7.png"
		' File 7, "Make Sleeves", covers the first part of the "Attach the Sleeves" list: ease
		' stitches along the top, the casing strip, the bias-bound lower edge, the elastic and the
		' underarm seam. File 8 then shows the sleeve set into the armhole. The fourth list is
		' therefore split over two pictures, while the third list, "Complete the Chemise", has
		' only file 6. A new picture inserted here needs its own InsertImageDivider call ahead of
		' it, following the pattern of the calls around it.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Make Sleeves")
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\18THChemiseReine8.png"
		' The last picture has no trailing divider. The next step starts with its own
		' InsertImageDivider call.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, "Attach Sleeves")
		'
	End Sub
	'
	Friend Sub SewCrossover(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Crossover"
		'
		modGuideSheets.giStepCounter += 1
		'
		sWaistFit = modGSFunctions.GetGSWaistFit()
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clean finish the front and back necklines.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, lap the right FRONT over the left FRONT and baste along the sideseam.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, lap the right BACK over the left BACK and baste along the sideseam.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "SHIRTS\Crossover" & sWaistFit & ".png"
		' The file name is built from the SHIRTS folder, not SHEATHS, plus the GetGSWaistFit
		' result read at the top of this routine. Every value that call can return needs a
		' matching Crossover file with the png extension there. The call must stay ahead of this
		' line, or the name is built from whatever sWaistFit held before.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
	End Sub
	'
	Friend Sub SewInsetYoke(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Inset Yoke"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch reinforcement stitches " & modUtilties.SetUnitTextPositions("1", "2.5") & " on each side of the inside points on the sheath front.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clip just to the stitching at the point.", sBodyText)
		'
		If udtSetting.YokeGathers > 0 Then
			' The ease rows, the pull-up item and the gathered picture all test the same
			' YokeGathers > 0 condition, so the list and the illustration agree. A value of zero
			' or below yields the plain yoke text and picture. SetUnitTextPositions receives the
			' distance in two forms, one for each measurement setting.
			modHTML.AppendNumberedListItemHTML("Baste two rows of ease stitches along the bodice yoke line.  The first row should be just inside the seam line and the second row should be about " & modUtilties.SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
		End If
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the inset yoke to the front matching the marking symbols and center fronts.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Spread the clipped sections apart and pivot the yoke as shown.", sBodyText)
		'
		If udtSetting.YokeGathers > 0 Then
			' This item relies on the ease rows added under the same test above. If one condition
			' is changed without the other, the list asks to pull up stitches that were never
			' basted, or leaves basted rows unused.
			modHTML.AppendNumberedListItemHTML("Pull up the basting stitches to gather the bodice front to match the yoke and distribute the fullness evenly.", sBodyText)
		End If
		'
		modHTML.AppendNumberedListItemHTML("Stitch the inset yoke to the bodice front pivoting at the corners.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam allowances and apply desired seam finish.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Press the seam allowances toward the yoke.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		If udtSetting.YokeGathers > 0 Then
			' The gathered yoke picture goes with the two extra gathering items in the list.
			sImageName = udtImagePath.GuideSheets & "SHEATHS\InsetYokeSheathGathered.png"
			' The list and the picture follow from one threshold. With YokeGathers = 2, both the
			' ease-stitch item and the pull-up item are appended, so the numbered list holds nine
			' items and this gathered file is placed. With YokeGathers = 0, both items are
			' skipped, the list holds seven items, and the Else branch picks the plain file.
			' Exactly one of the two picture calls runs for any setting, so the step ends with a
			' single picture either way.
			modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		Else
			' The plain yoke picture is used when YokeGathers is zero or less.
			sImageName = udtImagePath.GuideSheets & "SHEATHS\InsetYokeSheath.png"
			' The test is strictly greater than zero, so a negative YokeGathers such as -1 reaches
			' this branch just as zero does. It gets the plain picture and the seven-item list.
			' Both branches assign sImageName right before their own call, and the file name is
			' the only difference between them. Any new branch added here must also set sImageName
			' first. Otherwise the shared module field still holds the path left by whichever step
			' ran earlier.
			modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		End If
	End Sub
	'
	Friend Sub SewKimonoRobe(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Kimono Robe"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Sew Shoulders, Sleeves, and Sideseams", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the sleeves to the front and back matching the shoulder seams and marking symbols.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front to the back along the shoulder and sleeve seams.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Open out the sleeves.  Stitch reinforcement stitches between the notches on the sleeve hem. Clip the seam allowances at the notches on the front and back sleeve hem.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clean finish the sleeve hem between the notches.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front to the back along the sideseams and sleeve underarm seams leaving the front and back open at the sideseams between the notches.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seam allowances as desired.  Clean finish the openings at the sideseams between the notches.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\KimonoRobe1.png"
		' The three pictures for the shoulder, sleeve and sideseam stage are placed before the
		' collar label, between the two lists.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\KimonoRobe2.png"
		' File 2 is the middle of the three pictures placed between the shoulder, sleeve and
		' sideseam list and the collar list. Each of the three has a divider ahead of it, and for
		' the first one that divider is the one at the top of the step. Files 1 to 3 belong to the
		' first stage and files 4 and 5 to the collar stage. Moving a picture from one stage to
		' the other means moving its call across the "Attach the Collar" label and its list, not
		' just renaming the file.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\KimonoRobe3.png"
		' This divider is written ahead of the "Attach the Collar" label. In the other steps, a
		' divider appears only at the start or between pictures.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepLabelHTML("Attach the Collar", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Interface two collar sections, if desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, stitch two collar sections along the center back seam.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Press the seam open.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the collar facing and stitch around the long outside edge and the two short edges.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Cut the corners diagonally and trim the seams and turn right side out and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the garment along the front and back necklines matching the circle markings and center back.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch the collar to the garment leaving an opening between the two circle markings on the front neckline.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at each circle marking on the front neckline.  Clean finish the seam allowances of the opening between the two circle markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Press the collar out and the seam allowances toward the front.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Cover the raw edges with bias tape or finish as desired.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clean finish the lower center front below the collar and the hemline or apply decorative trim as desired.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\KimonoRobe4.png"
		' The collar pictures follow the collar list, so they sit after the second list rather
		' than with the first three pictures.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
		modGuideSheets.InsertImageDivider()
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\KimonoRobe5.png"
		' This is the final picture of the robe step, with no divider after it.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
	End Sub
	'
	Friend Sub SewPinaforeApron(ByRef sBodyText As String)
		'
		sStepTitle = "Sew " & udtStyleText.UStyle
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modGSHTML.InsertStepLabelHTML(String.Empty, sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the bib fronts and bib backs at the shoulder seams matching the filled rectangle markings and stitch to form two separate bibs.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With WRONG sides together, fold the bib ruffles in half lengthwise and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch a row of basting stitches along the raw edge of each bib ruffle.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the ruffles to left and right sideseams of the one bib matching the filled circle and filled rectangle markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Pull the basting stitches to evenly gather the ruffles.  Pin and stitch.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, lay the one bib on top of the other bib matching the raw edges and markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch sideseams, necklines and center backs together leaving the waistline open and being careful not to catch the ruffles.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seams and clip the corners and turn the bib right side out.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the two pocket ruffles in half lengthwise and stitch both short ends on each ruffle.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seams and turn the pocket ruffles right side out and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch a row of basting stitches along the raw edge of each pocket ruffle.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the pocket ruffles to the bottom on two pocket pieces matching the raw edges.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Pull the basting stitches to evenly gather the ruffles to match the pocket.  Pin and stitch.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the other pocket pieces on top of each ruffled pocket matching the raw edges and markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch three sides of each pocket leaving the side open between the rectangle markings and being certain not to catch the ruffles.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seams, clip the corners, and turn the pockets right side out and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Clean finish and hem the center back seams of the each skirt side.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Run a row of basting stitches between the X markings on the top of each skirt side.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin each pocket to the skirt front matching the raw edges and rectangle markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt side fronts to the left and right sides of the skirt front sandwiching the pockets and matching the raw edges and rectangle markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch the seams, clean finish the seams and press the seams toward the front of the apron.  Press the ruffles of the pockets toward the bottom of the skirt.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Lay the apron flat and match the rectangle markings on the skirt sides with the rectangle markings on the pockets and pin.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Top stitch the pockets to each skirt side front around the side and bottom of the pocket.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With the WRONG sides together, pin the bottom raw edges of the bib front to the top raw edges of the skirt front matching the centers and filled circle markings and baste in place.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With the WRONG sides together, pin the bottom raw edges of the each bib back to the top raw edges of the skirt sides matching the centers and  circle markings and baste in place.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half lengthwise and stitch around the waistband from each short end to the circle marking leaving the seam open between the two circle markings", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim and clip the seams at the circle markings and turn the waistband right side out.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Fold one raw edge of the waistband inside along the seamline between the two circle markings and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband to the waistline of the apron skirt matching the raw edges and the circle and filled circle markings markings and stitch.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Pull the basting stitches up and evenly gather the skirt sides to fit the waistband between the filled circle markings.  Pin and stitch.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seam and press inside the waistband.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Place the folded edge of the waistband seamline along the skirt seamline and slip stitch in place.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Press the bib front and back up.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Sew a button and buttonhole at the top of the bib back to close it.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin one short end of each skirt ruffle together and stitch.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Press the seam open.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, fold the skirt ruffle in half lengthwise and stitch both short ends.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim the seams and turn the ruffle right side out and press.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Run a row of gathering stitches along the entire raw edge of the ruffle.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the skirt ruffle to the skirt hemline matching the raw edges and and center backs.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Pull the basting stitches to evenly gather the ruffle to fit the skirt hem.  Pin and stitch.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Trim and finish the seam and press up toward the skirt.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
	End Sub
	'
	Friend Sub SewPleatedSheath(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Pleated Sheath"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch along the pleat marking closest to the center front from the neckline to the empty circle marking.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Apply desired seam finish and press the seam open.  The center front seam will be the center of one pleat.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("To complete the remaining four pleats, one by one, fold each pleat along the red center line matching the outer lines and the empty circle markings.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Stitch the pleat from the neckline to the empty circle marking.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("After stitching all the pleats, open out the front and press the center front seam such that the center front stitching line is matched with the stitching of the pleat closest to it.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Press the remaining pleats toward center front.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Baste across the neckline to hold the pleats in place.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		sImageName = udtImagePath.GuideSheets & "SHEATHS\PleatedSheath.png"
		' This single picture covers every pleat item. The list counts five pleats: the one
		' centred on the center front seam plus four more.
		modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		'
	End Sub
	'
	Friend Sub SewStraplessSheathLining(ByRef sBodyText As String)
		'
		sStepTitle = "Sew Strapless Sheath"
		'
		modGuideSheets.giStepCounter += 1
		'
		modGuideSheets.InsertImageDivider()
		'
		modGSHTML.InsertStepTitleHTML(sStepTitle, sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Make Lining", sBodyText)
		'
		modGSHTML.InsertGSNoteHTML("If applying boning, choose a seam finish that allows the seams to be pressed open.", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Baste or iron on interlining to the WRONG side of each front, side front, back, and side back lining. If using iron-on interlining, trim the seam allowances of the interlining before applying to the lining.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Complete the lining in the same manner as the front and back for the dress.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Finish the seam allowances, if desired, and press.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Apply Boning - Optional", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Press all lining seam allowances open.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("For each bodice lining seam, cut boning the length of the seams between upper and lower seamlines.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Cut boning for center front or center back when there is no seam and no closure.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Slip the casing back and trim " & modUtilties.SetUnitTextPositions("1/4", "0.6") & " from each end of the boning.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Position each boning over the center of the seam and stitch close to both edges of the boning using a zipper foot.", sBodyText)
		'
		modHTML.AppendNumberedListItemHTML("Also position and stitch boning over the center front or center back when there is no seam and no closure.", sBodyText)
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		modGSHTML.InsertStepLabelHTML("Attach Lining", sBodyText)
		'
		modHTML.CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		'
		Select Case udtStyle.UClosure
			' The first block keys on udtStyle.UClosure. The four back closure values give items
			' that also pin and stitch the center front seam down to the hem. PulloverStyle and
			' None give the upper-seam items only. Any other ClosureType value adds nothing from
			' this block.
			Case ClosureType.FullBack, ClosureType.LeftBack,
			ClosureType.CenterBack, ClosureType.RightBack
				' Both Select Case blocks append into the same numbered list row. That row is
				' opened before the first block and closed after the second, so the numbering runs
				' on across both blocks. For example, UClosure = CenterBack with BClosure =
				' LeftBack gives these five center front items as numbers 1 to 5. The second
				' block's five center back items then follow as 6 to 10. The trim, press and turn
				' items are worded the same in both blocks, so in that case they appear twice in
				' the list.
				modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the strapless dress around the upper seam as shown.  Pin the lining along the center front seam as well.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Stitch the linings to the garment around the upper seam and down the center front seams to the hem.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the lining seam.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Press both seam allowances toward the lining and understitch close to the seam line though the lining and both seam allowances.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Turn the linings/lining to the inside of the garment and tack in place.", sBodyText)
			' These are the same finishing items as the case above, without the center front seam.
			Case ClosureType.PulloverStyle, ClosureType.None
				' This case covers PulloverStyle and None for UClosure. With UClosure =
				' PulloverStyle and BClosure = FullBack, these five items make up the whole list,
				' because FullBack matches no case in the second block. With UClosure = None and
				' BClosure = None, these five items are followed by the five identically worded
				' items from the second block's None case. That gives ten numbered items, with 6
				' to 10 repeating the text of 1 to 5.
				modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the strapless dress around the upper seam as shown.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Stitch the linings to the garment as shown.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the lining seam.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Press both seam allowances toward the lining and understitch close to the seam line though the lining and both seam allowances.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Turn the linings/lining to the inside of the garment and tack in place.", sBodyText)
		End Select
		'
		Select Case udtStyle.BClosure
			' This second block keys on udtStyle.BClosure and runs independently of the UClosure
			' block above. The list can therefore hold items from both blocks, from one, or from
			' neither. Only LeftBack and RightBack add the center back seam items. Any other back
			' closure except None adds nothing here.
			Case ClosureType.LeftBack, ClosureType.RightBack
				' LeftBack and RightBack are the only BClosure values that add the center back
				' seam items. For example, UClosure = PulloverStyle with BClosure = RightBack
				' yields the five upper-seam items from the first block and then these five, for
				' ten items. If UClosure falls outside both of its cases and BClosure is
				' CenterBack, neither block appends anything. The row opened before the blocks is
				' still closed after them, with no items appended under the "Attach Lining" label.
				modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the strapless dress around the upper seam as shown.  Pin the lining along the center back seam as well.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Stitch the linings to the garment around the upper seam and down the center back seams to the hem.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the lining seam.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Press both seam allowances toward the lining and understitch close to the seam line though the lining and both seam allowances.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Turn the linings/lining to the inside of the garment and tack in place.", sBodyText)
			' With BClosure None the upper-seam-only items are appended, whatever the first block
			' already wrote.
			Case ClosureType.None
				' Only BClosure can match this None case, and it shares its five texts with the
				' first block's PulloverStyle and None case. After both blocks,
				' EndNumberedListRowHTML closes the list. StraplessFacingPics is then called with
				' no arguments, so it gets neither sBodyText nor either closure value from this
				' routine, and the same call runs whichever cases matched. This step places no
				' picture through sImageName, so that field keeps whatever value an earlier step
				' left in it.
				modHTML.AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the strapless dress around the upper seam as shown.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Stitch the linings to the garment as shown.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the lining seam.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Press both seam allowances toward the lining and understitch close to the seam line though the lining and both seam allowances.", sBodyText)
				'
				modHTML.AppendNumberedListItemHTML("Turn the linings/lining to the inside of the garment and tack in place.", sBodyText)
		End Select
		'
		modHTML.EndNumberedListRowHTML(sBodyText)
		'
		modGSNecklineImages.StraplessFacingPics()
		'
	End Sub
	'
End Module
