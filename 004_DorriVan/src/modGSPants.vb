''' <summary>
''' Builds the pants construction steps of a sewing guide sheet. Each Friend Sub writes one numbered
''' step into the caller's HTML string, sBodyText, and places that step's illustrations. Most subs
''' follow the same order: increment the shared giStepCounter, place an image divider, write the
''' step title, then open, fill and close one or more numbered list rows, and finally place images
''' whose paths start with udtImagePath.GuideSheets. Text passes through the ByRef sBodyText
''' parameter. The image helpers receive only a path and a caption, so images never pass through
''' that parameter. A few subs branch on the chosen closure, the wrap shape or global flags, and the
''' module-level name fields are scratch values that each sub sets before it reads them.
''' </summary>
Friend Module modGSPants
	''' <summary>
	''' Holds the heading only from its assignment to the InsertStepTitleHTML call in the same sub.
	''' No sub reads a title left behind by another.
	''' </summary>
	Private sStepTitle As String
	''' <summary>
	''' Scratch path for single-image placements. Each sub assigns it just before every
	''' PlaceImageWithCaptionAboveHTML call, so reusing it for successive images in one sub never
	''' shows a stale path.
	''' </summary>
	Private sImageName As String
	''' <summary>
	''' These three hold the paths for the side-by-side placements in SewBriefs and SewSkortPanel.
	''' Every branch sets each name it passes before the call, so values left over from an earlier
	''' call are never shown.
	''' </summary>
	Private sImageName1 As String
	Private sImageName2 As String
	Private sImageName3 As String
	''' <summary>
	''' Passed as a string to every CreateNumberedListRowHTML call in the module, so all list rows
	''' here share the span "3". Changing it here alters every pants step at once.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"
	''' <summary>
	''' Writes the belt-loop step as three labelled lists: making the loops, attaching them to the
	''' waistband, and attaching them to the garment. Each list is opened with
	''' CreateNumberedListRowHTML and closed with EndNumberedListRowHTML before the next label is
	''' inserted. One general belt-loop image follows.
	''' </summary>
	Friend Sub SewBeltLoops(ByRef sBodyText As String)
		' Incremented before the divider and the title, so any helper that reads the global
		' counter while writing this step sees the new step's number. No sub here returns early,
		' so each call uses exactly one number.
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Belt Loops"
		' Placed before the title, so a divider comes before this step's images. Later dividers
		' inside a step are placed only between the step's own images.
		InsertImageDivider()
		' The title is appended to sBodyText before any label or list, so it heads the step text.
		InsertStepTitleHTML(sStepTitle, sBodyText)
		' Labels are appended to sBodyText outside any list row, between the close of one row and
		' the open of the next.
		InsertStepLabelHTML("Make the Belt Loops", sBodyText)
		' True and sColSpan are forwarded unchanged. The row stays open until
		' EndNumberedListRowHTML, and each AppendNumberedListItemHTML in between adds to it, so
		' the order of the calls is the printed numbering order.
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, fold the belt loops in half lengthwise and stitch along the seamline.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and turn right side out and press.", sBodyText)
		AppendNumberedListItemHTML("Stitch close to the edge on each side.", sBodyText)
		AppendNumberedListItemHTML("Cut the belt loops into 7 equal pieces at the markings.", sBodyText)
		AppendNumberedListItemHTML("Serge or overcast the raw edges on both short ends.", sBodyText)
		' Closed before the next InsertStepLabelHTML, so each label is appended only after the
		' previous row has ended.
		EndNumberedListRowHTML(sBodyText)

		' The second and third lists keep the same pattern: label, open row, items, close row.
		InsertStepLabelHTML("Attach Belt Loops to Waistband", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("On each belt loop, fold the seam allowance under on each short end and press.", sBodyText)
		AppendNumberedListItemHTML("On the RIGHT side of the waistband, position the belt loop with the folded edge at the foldline of the waistband at each diamond marking.", sBodyText)
		AppendNumberedListItemHTML("Stitch with a zig zag stitch or bar tack across the folded edge to secure each belt loop.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Attach Belt Loops to Garment", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("After completing the waistband, pin the remaining folded edge of each belt loop to the garment and stitch with a zig zag stitch or bar tack across the end.", sBodyText)
		' SetUnitTextPositions receives a fractional and a decimal form of the offset. Its
		' returned text is concatenated into the middle of the sentence, so it has to come back as
		' plain text.
		AppendNumberedListItemHTML("The folded edge of the belt loop should be about " & SetUnitTextPositions("1/2", "1.25") & " below the waistline seam.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' GuideSheets is joined by plain concatenation with a relative part that starts without a
		' separator, so the base path has to end with one. This image comes from GENERAL rather
		' than PANTS.
		sImageName = udtImagePath.GuideSheets & "GENERAL\BeltLoops.png"
		' Only a path and an empty caption are passed. sBodyText is not passed, so the image does
		' not reach the step text through this parameter.
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes a single unlabelled list for joining the padding and lining and fixing them at the
	''' crotch, followed by one image. No InsertStepLabelHTML is used, so the items sit directly
	''' under the title.
	''' </summary>
	Friend Sub SewBikePantPadding(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Bike Pants Padding"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Butt the edges of the front crotch of the fleece padding together.", sBodyText)
		AppendNumberedListItemHTML("With widest zig zag stich, sew the two crotch padding pieces together making sure they do not overlap.", sBodyText)
		AppendNumberedListItemHTML("Repeat for the crotch lining.", sBodyText)
		AppendNumberedListItemHTML("Place the lining over the padding and stitch around to secure.", sBodyText)
		AppendNumberedListItemHTML("With fleece padding against the WRONG side of the fabric, pin the crotch padding into place matching the crotch seams.", sBodyText)
		AppendNumberedListItemHTML("Stitch with widest zigzag stitch or machine stretch stitch to secure.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' The image comes from the PANTS folder under the same GuideSheets base.
		sImageName = udtImagePath.GuideSheets & "PANTS\BikePadding.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes one seam list whose items depend on udtStyle.LClosure and, for opening closures, on
	''' udtSetting.ZipperType and gbGSWaistSeam. It then places a matching two- or three-image row,
	''' a divider and a hemline image. The title is built from udtStyleText.LStyle rather than a
	''' fixed string.
	''' </summary>
	Friend Sub SewBriefs(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew " & udtStyleText.LStyle
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' Closures not named in this Select add no seam items, so their list holds only the
		' clip item from Case Else and the hem item after End Select.
		Select Case udtStyle.LClosure
			' NoClosure and Drawstring share the same three seam items, so with the hem item their
			' list has four entries.
			Case eLClosures.NoClosure, eLClosures.Drawstring
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam.", sBodyText)
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams and inseam.", sBodyText)
				AppendNumberedListItemHTML("Clip curves and finish the seam allowances as desired.", sBodyText)
			Case eLClosures.Zipper
				' The opening items appear only when ZipperType is not 2 and gbGSWaistSeam is off.
				' For example, ZipperType 1 with no waist seam gives 3 + 3 + hem = 7 items, while
				' ZipperType 2 gives 3 + hem = 4.
				If udtSetting.ZipperType <> 2 And Not gbGSWaistSeam Then
					AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the hemline to the zipper marking and back stitch.", sBodyText)
					AppendNumberedListItemHTML("Baste the center front seam from the zipper marking to the waistline.", sBodyText)
					AppendNumberedListItemHTML("Clip the curves, press the seam open and finish the raw edges on each side separately.", sBodyText)
				End If
				' These three items follow on every Zipper path, so the center back is always
				' closed after the optional front-opening items.
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam.", sBodyText)
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams and inseam.", sBodyText)
				AppendNumberedListItemHTML("Clip curves and finish the seam allowances as desired.", sBodyText)
			' Mirrors the Zipper case: the opening is on the center back and the center front is
			' sewn closed, under the same ZipperType and gbGSWaistSeam test.
			Case eLClosures.FrontClosure
				If udtSetting.ZipperType <> 2 And Not gbGSWaistSeam Then
					AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and back stitch.", sBodyText)
					AppendNumberedListItemHTML("Baste the center back seam from the zipper marking to the waistline.", sBodyText)
					AppendNumberedListItemHTML("Clip the curves, press the seam open and finish the raw edges on each side separately.", sBodyText)
				End If
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam.", sBodyText)
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams and inseam.", sBodyText)
				AppendNumberedListItemHTML("Clip curves and finish the seam allowances as desired.", sBodyText)
			' Both center seams are sewn first on either path. Only the side seams depend on
			' whether there is an opening.
			Case eLClosures.SideClosure
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam.", sBodyText)
				AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam.", sBodyText)
				' This test uses Or, the exact negation of the tests in the Zipper and
				' FrontClosure cases, so here the first branch is the path without an opening. It
				' gives CF, CB, right side, clip and hem, which is 5 items, against 8 on the Else
				' path.
				If udtSetting.ZipperType = 2 Or gbGSWaistSeam Then
					AppendNumberedListItemHTML("With RIGHT sides together, stitch the RIGHT sideseam and the inseam.", sBodyText)
					AppendNumberedListItemHTML("Clip curves and finish the seam allowances as desired.", sBodyText)
				Else
					AppendNumberedListItemHTML("With RIGHT sides together stitch the RIGHT sideseam and inseam.", sBodyText)
					AppendNumberedListItemHTML("Clip curves and finish the seam allowances as desired.", sBodyText)
					' On the opening path the left sideseam is stitched only from the hem to the
					' marking and basted above it. This pairs with the ZIPBriefs side image chosen
					' under the same condition below.
					AppendNumberedListItemHTML("With RIGHT sides together, stitch the LEFT sideseam from the hemline to zipper marking and back stitch.", sBodyText)
					AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking to the waistline   .", sBodyText)
					AppendNumberedListItemHTML("Press the seam open and finish the raw edges on each side separately.", sBodyText)
				End If
			Case Else
				AppendNumberedListItemHTML("Clip curves and finish the seam allowances as desired.", sBodyText)
		End Select
		' Added after every closure branch, including unlisted closures, so every briefs list ends
		' with this item.
		AppendNumberedListItemHTML("Clean finish the pant hem.", sBodyText)
		' One row holds every closure's items, so the list is closed once after the Select rather
		' than inside each case.
		EndNumberedListRowHTML(sBodyText)

		' Second Select on the same LClosure. Its cases have to stay aligned with the text Select
		' above; a closure added to one and not the other would print steps and images that
		' disagree.
		Select Case udtStyle.LClosure
			' Only two images here: the center back and the side. No center-front image is placed
			' for these closures.
			Case eLClosures.NoClosure, eLClosures.Drawstring
				sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCBriefsCB.png"
				sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NCBriefs.png"
				PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
			Case eLClosures.Zipper
				sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\ZIPBriefsCF.png"
				sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCBriefsCB.png"
				sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NCBriefs.png"
				' Two images when ZipperType is 2 or gbGSWaistSeam is on. This test is the exact
				' negation of the one that chose the text steps above, so check both when changing
				' either.
				If udtSetting.ZipperType = 2 Or gbGSWaistSeam Then
					' Without the opening, the zipper front image is left out and only the
					' no-closure center back and side images are placed.
					PlaceImagesTwoWithCaptionHTML(sImageName2, sImageName3, String.Empty, String.Empty)
				Else
					PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, String.Empty, String.Empty, String.Empty)
				End If
			' Uses the same layout rule as the Zipper case, but here the zipper image is the
			' center back one. So the two-image path keeps sImageName1 and sImageName3 and leaves
			' out sImageName2.
			Case eLClosures.FrontClosure
				sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCBriefsCF.png"
				sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\ZIPBriefsCB.png"
				sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NCBriefs.png"
				If udtSetting.ZipperType = 2 Or gbGSWaistSeam Then
					PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName3, String.Empty, String.Empty)
				Else
					PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, String.Empty, String.Empty, String.Empty)
				End If
			' Always places three images; only the side image changes. It is INVBRIEFS when
			' ZipperType is 2 or gbGSWaistSeam is on, and ZIPBriefs otherwise, under the same
			' condition that chose the side-seam text.
			Case eLClosures.SideClosure
				sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCBriefsCF.png"
				sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCBriefsCB.png"
				If udtSetting.ZipperType = 2 Or gbGSWaistSeam Then
					sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\INVBRIEFS.png"
				Else
					sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\ZIPBriefs.png"
				End If
				PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, String.Empty, String.Empty, String.Empty)
			' Unlisted closures still get the full set of three no-closure images, although their
			' text holds only the clip and hem items.
			Case Else
				sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCBriefsCF.png"
				sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCBriefsCB.png"
				sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NCBriefs.png"
				PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, String.Empty, String.Empty, String.Empty)
		End Select
		' Separates the seam images from the hemline image that ends this step.
		InsertImageDivider()

		' Placed for every closure as the step's last image, after whichever seam images were
		' chosen above.
		sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\BriefsHemline.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes a fixed four-item seam list with no closure branching, unlike SewBriefs, followed by
	''' one image.
	''' </summary>
	Friend Sub SewBootyShorts(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Booty Shorts"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams and the inseam.", sBodyText)
		AppendNumberedListItemHTML("Clip curves and finish the seam allowances as desired.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' A single image closes the step, with no divider after it; the next step's opening
		' divider provides one.
		sImageName = udtImagePath.GuideSheets & "PANTS\BootyShorts.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes the chevron joins: reinforce and clip the point, pin and stitch the lower leg to the
	''' front, repeat for the back, then finish, press and optionally topstitch. The list is fixed
	''' and one image follows.
	''' </summary>
	Friend Sub SewChevronPants(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Chevron Pants"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' Uses the same pair ("1", "2.5") that the hiking-pants stitch line and the tights elastic
		' reduction pass to SetUnitTextPositions. A change to that measurement has to be made at
		' each call.
		AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the top chevron point.", sBodyText)
		AppendNumberedListItemHTML("Clip just to the stitching at the point.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the upper seam of the lower pant leg to the bottom edge of the pants front matching centers and sideseams.", sBodyText)
		AppendNumberedListItemHTML("Stitch the chevron along the seam line pivoting at the point.", sBodyText)
		AppendNumberedListItemHTML("Repeat to stitch the back chevrons.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish to each seam.", sBodyText)
		AppendNumberedListItemHTML("Press all chevron seams down.", sBodyText)
		AppendNumberedListItemHTML("Topstitch, if desired.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\ChevronPants.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes the pleat, hem, reinforcement, clipping and center-front join of the two fronts as
	''' one fixed list, in printed order, with a single illustration.
	''' </summary>
	Friend Sub SewWrapOverPants(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Wrap Over Pants"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Make the center pleat on the RIGHT front, as desired.  Pleat can be sewn as an inverted or box pleat.  Baste the top of the pleat along the waistline seam.", sBodyText)
		AppendNumberedListItemHTML("On the LEFT front, hem the short section of the center front, as shown.", sBodyText)
		AppendNumberedListItemHTML("Stitch reinforcement stitches along the RIGHT and LEFT center front seams from the waistline to the crotch point.", sBodyText)
		AppendNumberedListItemHTML("Clip the RIGHT and LEFT center front seams at the rectangle marking.", sBodyText)
		' Items may hold more than one sentence; the whole string becomes one numbered entry.
		AppendNumberedListItemHTML("With RIGHT sides together, pin the RIGHT and LEFT center front seams together and stitch from the waistline to the crotch point.  Note that the finished edge on the left pant is below the raw edge with the pleat.", sBodyText)
		AppendNumberedListItemHTML("Stitch reinforcement stitches and clip the crotch curves, as shown.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\WrapOverPants.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes seven labelled lists in construction order: gusset and loops, side plackets, center
	''' seams, casing with loops, inseam with gusset, sideseams, and drawstring. All rows are closed
	''' before the first of five images is placed.
	''' </summary>
	Friend Sub SewDojoPants(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Dojo Pants"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		' The first list both shapes the gusset and makes the two belt loops used later in the
		' casing and drawstring lists.
		InsertStepLabelHTML("Stitch Crotch Gusset and Belt Loops", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the pointed end of the hexagon gusset section and clip to the stitching as shown.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the two triangle gusset sections to the hexagon section.", sBodyText)
		AppendNumberedListItemHTML("Trim the seams, apply desired seam finish, and press seams.", sBodyText)
		AppendNumberedListItemHTML("Clip the seam allowances to the markings.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, fold the belt loop in half lengthwise and stitch along the long side.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam, turn right side out and press.", sBodyText)
		AppendNumberedListItemHTML("Cut the belt loop in half to create two loops.", sBodyText)
		AppendNumberedListItemHTML("Serge or apply other seam finish to the short ends of the belt loops.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Sideseam Plackets", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Stitch reinforcement stitches along the front and back sideseams on each side of the markings at the hip.", sBodyText)
		AppendNumberedListItemHTML("Clip to but not through the stitches at the rectangle marking.", sBodyText)
		AppendNumberedListItemHTML("Clean finish the front and back sideseams from the marking to the waistline folding half of the the seam allowance to the inside and then folding along the seam line.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Center Seams", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front and center back seams.", sBodyText)
		AppendNumberedListItemHTML("Clip the seam allowances, apply desired seam finish, trim the seams and press.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Waistline Casing and Belt Loops", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("To create the casing, turn the top of the waistline to the inside along the seamline on the front and back and press.", sBodyText)
		AppendNumberedListItemHTML("Turn the top of the waistline to the inside along the foldline and pres.", sBodyText)
		AppendNumberedListItemHTML("Stitch along the folded edge on the front and the back to form a casing.", sBodyText)
		' The loops made in the first list are attached here, and the drawstring list at the end
		' threads through them, so these lists have to stay in this order.
		AppendNumberedListItemHTML("Stitch one belt loop on each side of the FRONT just below the waist casing.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Inseam and Crotch Gusset", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the crotch gusset to the pant inseam as shown.", sBodyText)
		AppendNumberedListItemHTML("Stitch along the inseam and and crotch gusset.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Sideseams", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the sideseams from the hemline to the markings at the hip.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' The drawstring length is given as a multiple of waist circumference rather than through
		' SetUnitTextPositions, so no unit text is inserted here.
		InsertStepLabelHTML("Insert Drawstring", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Cut a length of drawstring cord three times your waist circumference.", sBodyText)
		AppendNumberedListItemHTML("Insert the drawstring through the front waist casing pulling an equal length on both sides.", sBodyText)
		AppendNumberedListItemHTML("Insert the drawstring through the back waist casing pulling the ends out on the opposite sides.", sBodyText)
		AppendNumberedListItemHTML("Insert the drawstring ends through the front belt loops and tie to secure.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' DojoPants1 to DojoPants5 are placed in numeric order with a divider between each pair,
		' four dividers in all. Adding an image means adding its divider too.
		sImageName = udtImagePath.GuideSheets & "PANTS\DojoPants1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\DojoPants2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\DojoPants3.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\DojoPants4.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\DojoPants5.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes a two-list step around a separating zipper, upper legs and then lower legs, followed
	''' by three images. The heading written is "Convertible".
	''' </summary>
	Friend Sub SewHikingPants(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Convertible"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		' The upper-leg list must come first, because the lower-leg list positions its zipper half
		' to match the one sewn here.
		InsertStepLabelHTML("Sew Upper Legs", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the inseams and sideseams for the upper legs.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish, trim the seams and press.", sBodyText)
		' The hem fold, the zipper fold and the stitch distance each call SetUnitTextPositions
		' with their own pair, so each can be changed on its own.
		AppendNumberedListItemHTML("With WRONG sides together, fold up the bottom edge of the upper pant leg " & SetUnitTextPositions("3/4", "2") & ", press and stitch close to the folded edge.", sBodyText)
		' The upper legs take the zipper half without the slider, and the lower-leg list below
		' takes the half with it, so both lists refer to one separated zipper.
		AppendNumberedListItemHTML("Separate the zipper and use the half without the zipper slider for the upper legs.", sBodyText)
		AppendNumberedListItemHTML("With the zipper face down, align the zipper tape with the bottom folded edge of the pant leg.", sBodyText)
		AppendNumberedListItemHTML("The bottom edge of the zipper should be placed at the sideseam and pinned going around the pant back to the pant front.", sBodyText)
		AppendNumberedListItemHTML("If the zipper is too long and cannot be shortened, overlap the top of the zipper below the bottom edge of the zipper, as shown.", sBodyText)
		AppendNumberedListItemHTML("If the zipper is the correct length, butt top and bottom edges of the zipper together.", sBodyText)
		AppendNumberedListItemHTML("Stitch around the zipper tape along the center of the zipper tape.", sBodyText)
		AppendNumberedListItemHTML("Fold the zipper tape to the inside of the upper pant leg " & SetUnitTextPositions("1 1/4", "3") & ".", sBodyText)
		AppendNumberedListItemHTML("Stitch " & SetUnitTextPositions("1", "2.5") & " from the folded edge.", sBodyText)
		AppendNumberedListItemHTML("Repeat for the other upper pant leg.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Sew Lower Legs", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the inseams and sideseams for the lower legs.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish, trim the seams and press.", sBodyText)
		AppendNumberedListItemHTML("Serge or overcast the upper raw edges on the lower legs.", sBodyText)
		AppendNumberedListItemHTML("Place the zipper half with the zipper slider along the upper raw edge of the lower leg positioned to match the zipper on the upper legs.  The top of the zipper should be on the front leg at the outseam.", sBodyText)
		' The overlap direction is the reverse of the matching upper-leg item: above the bottom
		' edge here, below it there.
		AppendNumberedListItemHTML("If the zipper is too long and cannot be shortened, overlap the top of the zipper above the bottom edge of the zipper, as shown.", sBodyText)
		AppendNumberedListItemHTML("If the zipper is the correct length, butt top and bottom edges of the zipper together.", sBodyText)
		AppendNumberedListItemHTML("Stitch around the zipper tape along the center of the zipper tape.", sBodyText)
		AppendNumberedListItemHTML("Fold the zipper tape to the inside of the lower pant leg along the seam line.", sBodyText)
		AppendNumberedListItemHTML("Stitch close to the zipper teeth with a zipper foot.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' The three images follow both lists and are separated by two dividers.
		sImageName = udtImagePath.GuideSheets & "PANTS\HikingPants1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\HikingPants2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\HikingPants3.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes straps, bib finishing and fastenings as three labelled lists, then two images with
	''' one divider between them.
	''' </summary>
	Friend Sub SewOveralls(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Overalls"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		InsertStepLabelHTML("Make the Straps", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch around the straps leaving the shaped end open.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and turn the straps right side out and press.", sBodyText)
		AppendNumberedListItemHTML("Toptstitch, if desired.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Finish the Bibs", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back button plackets. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the plackets.", sBodyText)
		AppendNumberedListItemHTML("Sew reinforcement stitches in the corner of each front and back button placket at the circle and rectangle markings.  Clip just to the stitching at each rectangle and circle marking.", sBodyText)
		AppendNumberedListItemHTML("Clean finish the front and back bibs and front and back button plackets.", sBodyText)
		AppendNumberedListItemHTML("Fold the left and right front button plackets to the inside of the overalls and top stitch in place.", sBodyText)
		AppendNumberedListItemHTML("Pin the RIGHT side of the strap against the WRONG side of the overalls with the strap raw edge pointing up and aligned just under the neckline hem.", sBodyText)
		AppendNumberedListItemHTML("Stitch the straps to the overalls.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and press the straps up.", sBodyText)
		AppendNumberedListItemHTML("From the RIGHT side, topstitch across the straps a few times to secure.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' Fastenings come last because they go on the plackets finished in the previous list.
		InsertStepLabelHTML("Finish the Overalls", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Make worked buttonholes on each front button placket or attach snaps to the front and back plackets, as desired.", sBodyText)
		AppendNumberedListItemHTML("Attach bar fasteners to the loose ends of the straps or attach hook and loop tape, as desired.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\Overalls1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\Overalls2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes one list covering the center seams, the inseam, edge finishing and the lapped side
	''' seams, basted at the waistline, then two images with one divider.
	''' </summary>
	Friend Sub SewRunningShorts(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Running Shorts"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front and center back seams.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back from one hemline to the other hemline along the inseams matching the crotch seams.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
		AppendNumberedListItemHTML("Clean finish, serge, or apply decorative stitching to the front and back sideseams and the hemline.", sBodyText)
		AppendNumberedListItemHTML("With WRONG side to RIGHT side, lap the back sideseam over the front sideseam matching the circle and rectangle markings.", sBodyText)
		AppendNumberedListItemHTML("Baste along the waistline to secure.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\RunningShorts1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\RunningShorts2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes four labelled lists: facings, pants front, attaching the facing, and closures. The
	''' facing is assembled first because the third list pins the finished facing to the prepared
	''' front. Three images follow, separated by two dividers.
	''' </summary>
	Friend Sub SewSailorPantsWaistFacing(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Sailor Pants"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		InsertStepLabelHTML("Prepare Facings", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Apply interfacing to the WRONG side of each facing pattern. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facings.", sBodyText)
		AppendNumberedListItemHTML("Sew reinforcement stitches in the corner of each pant front and side front and front and side front facing on each side of the circle markngs.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the front facing to the side front facing below the circle marking.", sBodyText)
		AppendNumberedListItemHTML("Stitch from the bottom of the facing to the circle marking.", sBodyText)
		AppendNumberedListItemHTML("Clip diagonally through both layers just to the stitching at the circle marking.", sBodyText)
		AppendNumberedListItemHTML("Apply any desired seam finish and press the seams.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the front facing along the center front.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the back facing along the center back.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the side front facing to the back facing at the sideseams.", sBodyText)
		AppendNumberedListItemHTML("Apply any desired seam finish and press the seams.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' This list repeats the facing's seam-and-clip sequence on the pants pieces, so the two
		' can be joined edge to edge in the next list.
		InsertStepLabelHTML("Prepare the Pants Front", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front below the circle marking.", sBodyText)
		AppendNumberedListItemHTML("Stitch from the hem to the circle marking.", sBodyText)
		AppendNumberedListItemHTML("Clip diagonally through both layers just to the stitching at the circle marking.", sBodyText)
		AppendNumberedListItemHTML("Apply any desired seam finish and press the seams.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Attach the Facing", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the facing to the waistline and opening edges of the pants.", sBodyText)
		AppendNumberedListItemHTML("Stitch around the seam line breaking the stitching at the circle markings.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and understitch where possible.", sBodyText)
		AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Finish the Sailor Pants", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Make buttonholes on each front overlap or attach snaps, as desired.", sBodyText)
		AppendNumberedListItemHTML("Sew buttons to the side front underlap or attach snaps.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\SailorPants1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\SailorPants2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\SailorPants3.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Chooses one of four item sets by two keys: udtStyle.LClosure (Zipper or anything else) and
	''' udtStyleText.SkirtWrapShape ("Straight" or anything else). It places each set's images
	''' inside the same branch. A single numbered row is opened before the Select and closed after
	''' it, so every branch writes its items into that one row.
	''' </summary>
	Friend Sub SewSkortPanel(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Skort Panel"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Select Case udtStyle.LClosure
			Case eLClosures.Zipper
				' The shape is matched as text, so only a value equal to "Straight" takes the
				' first branch. Any other shape, including an unset one, falls to Case Else.
				Select Case udtStyleText.SkirtWrapShape
					Case "Straight"
						AppendNumberedListItemHTML("Apply interfacing to the skort panel facing section, if desired.", sBodyText)
						AppendNumberedListItemHTML("With WRONG sides together, press under the long straight seam allowance on the skort panel.", sBodyText)
						AppendNumberedListItemHTML("With RIGHT sides together, fold the skort panel facing back along the foldline.", sBodyText)
						AppendNumberedListItemHTML("Stitch along the waistline seam at the top and the hemline at the bottom.", sBodyText)
						AppendNumberedListItemHTML("Trim the waistline seam allowance.", sBodyText)
						AppendNumberedListItemHTML("Trim the hem allowance as shown.", sBodyText)
						AppendNumberedListItemHTML("Turn the facing to the inside pulling the corners out square and press.", sBodyText)
						AppendNumberedListItemHTML("Clean finish the remaining waistline seam.", sBodyText)
						AppendNumberedListItemHTML("Hem the bottom of the skort panel.", sBodyText)
						AppendNumberedListItemHTML("With WRONG sides together, pin the skort panel sideseam to the RIGHT pants front sideseam matching the marking symbols and baste in place along the sideseam only.", sBodyText)
						' Unlike the other three paths, this one bastes only along the sideseam
						' and leaves the fasteners until after the waistline is finished.
						AppendNumberedListItemHTML("Apply button, snap, or hook fasteners as desired along the left side of the skort panel after the waistline is finished.", sBodyText)

						' Images are placed here while the row opened above is still open.
						' EndNumberedListRowHTML is reached only after the outer End Select.
						sImageName = udtImagePath.GuideSheets & "PANTS\SkortStraightZipper1.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

						InsertImageDivider()

						sImageName = udtImagePath.GuideSheets & "PANTS\SkortStraightZipper2.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

						InsertImageDivider()

						' SkortZipper.png is the last image on both zipper paths.
						sImageName = udtImagePath.GuideSheets & "PANTS\SkortZipper.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

					Case Else
						AppendNumberedListItemHTML("Apply interfacing to the skort panel facing section, if desired.", sBodyText)
						AppendNumberedListItemHTML("Finish the outside raw edges.", sBodyText)
						AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing to the skort front along the top, side, and bottom seams.", sBodyText)
						AppendNumberedListItemHTML("Trim the seams and clip any curves.", sBodyText)
						AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
						AppendNumberedListItemHTML("Understitch or top stitch, as desired.", sBodyText)
						AppendNumberedListItemHTML("With WRONG sides together, pin the skort panel sideseam to the RIGHT pants front sideseam and waistline matching the marking symbols and baste in place along the sideseam and waistline.", sBodyText)

						' The file name is built from the shape text: a shape value S gives
						' PANTS\SkortSZipper.png. Each non-straight shape therefore needs an image
						' file under that name.
						sImageName = udtImagePath.GuideSheets & "PANTS\Skort" & udtStyleText.SkirtWrapShape & "Zipper.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

						InsertImageDivider()

						sImageName = udtImagePath.GuideSheets & "PANTS\SkortZipper.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
				End Select
			' Every closure other than Zipper, NoClosure included, shares these two shape
			' branches.
			Case Else
				Select Case udtStyleText.SkirtWrapShape
					Case "Straight"
						' The straight non-zipper path has no interfacing or edge-finishing items.
						' It starts directly at the facing hemline.
						AppendNumberedListItemHTML("Stitch along the hemline at the bottom of the skort panel facing.", sBodyText)
						AppendNumberedListItemHTML("Trim out the hem allowance as shown.", sBodyText)
						AppendNumberedListItemHTML("Turn the facing to the inside pulling the corner out square and press.", sBodyText)
						AppendNumberedListItemHTML("Hem the bottom of the skort panel.", sBodyText)
						AppendNumberedListItemHTML("With WRONG sides together, pin the skort panel sideseam to the RIGHT pants front sideseam and waistline matching the rectangle marking symbols and baste in place along the sideseam and waistline.", sBodyText)

						sImageName = udtImagePath.GuideSheets & "PANTS\SkortStraight1.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

						InsertImageDivider()

						sImageName = udtImagePath.GuideSheets & "PANTS\SkortStraight2.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

						InsertImageDivider()

						' Skort.png is the shared last image of both non-zipper paths, as
						' SkortZipper.png is for the zipper paths.
						sImageName = udtImagePath.GuideSheets & "PANTS\Skort.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

					Case Else
						AppendNumberedListItemHTML("Apply interfacing to the skort panel facing section, if desired.", sBodyText)
						AppendNumberedListItemHTML("Finish the outside raw edges.", sBodyText)
						AppendNumberedListItemHTML("With RIGHT sides together, stitch the facing to the skort front.", sBodyText)
						AppendNumberedListItemHTML("Trim the seams and clip any curves.", sBodyText)
						AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
						AppendNumberedListItemHTML("Understitch or top stitch, as desired.", sBodyText)
						AppendNumberedListItemHTML("With WRONG sides together, pin the skort panel sideseam to the RIGHT pants front sideseam and waistline matching the marking symbols and baste in place along the sideseam and waistline.", sBodyText)

						' The name follows the same shape pattern without the Zipper suffix: shape
						' S gives PANTS\SkortS.png.
						sImageName1 = udtImagePath.GuideSheets & "PANTS\Skort" & udtStyleText.SkirtWrapShape & ".png"
						sImageName2 = udtImagePath.GuideSheets & "PANTS\Skort.png"
						' Only this path tests gbPrintImages. It places both images side by side
						' in one call instead of two separate placements with a divider.
						If gbPrintImages Then PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
				End Select
		End Select
		' Closes the single row for all four paths, so no branch may close it itself or exit
		' before this line.
		EndNumberedListRowHTML(sBodyText)
	End Sub
	''' <summary>
	''' Writes a fixed list that joins sections 1 to 3 in sequence below the front leg and repeats
	''' them for the back, then places one image.
	''' </summary>
	Friend Sub SewPuzzlePants(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Puzzle Pants"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch section 1 to the bottom of the front pant leg.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch section 2 to the bottom of section 1.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch section 3 to the bottom of section 2.", sBodyText)
		AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
		AppendNumberedListItemHTML("Repeat to complete the back pant leg.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\PuzzlePants.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes three nearly identical tier lists, each seaming a tier into a ring and easing its
	''' top, then a fourth list that gathers tier 1 onto the pants and each later tier onto the one
	''' above. Only the tier 3 list adds the bottom-edge finish, since tier 3 is attached last and
	''' lowest.
	''' </summary>
	Friend Sub SewTieredPants(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Tiered Pants"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		InsertStepLabelHTML("Stitch Tier One Seams", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the two Tier 1 pant sections together along the short seams on both ends.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
		AppendNumberedListItemHTML("Press the seam flat.", sBodyText)
		' The ease-stitch spacing appears in all three tier lists with the same ("1/8", "0.25")
		' pair, so a change has to be made in each list.
		AppendNumberedListItemHTML("Baste two rows of ease stitches along the top seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Tier Two Seams", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the two Tier 2 pant sections together along the short seams on both ends.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
		AppendNumberedListItemHTML("Press the seam flat.", sBodyText)
		AppendNumberedListItemHTML("Baste two rows of ease stitches along the top seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Tier Three Seams", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the two Tier 3 pant sections together along the short seams on both ends.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
		AppendNumberedListItemHTML("Press the seam flat.", sBodyText)
		AppendNumberedListItemHTML("Baste two rows of ease stitches along the top seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
		AppendNumberedListItemHTML("Clean finish the bottom edge of Tier 3.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Stitch Tiers to Pants", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' Each tier is gathered onto the edge of the piece above it, so tier 1 has to be attached
		' before tier 2 and tier 2 before tier 3.
		AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 1 to the bottom edge of the pant front and back matching centers and sideseams.", sBodyText)
		AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 2 to the bottom edge of Tier 1 and back matching centers and sideseams.", sBodyText)
		AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin Tier 3 to the bottom edge of Tier 2 and back matching centers and sideseams.", sBodyText)
		AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\TieredPants.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Builds the title from udtStyleText.LStyle. For small patterns, doll notes are written
	''' between the title and the seam list; otherwise the list follows the title directly.
	''' </summary>
	Friend Sub SewTights(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew " & udtStyleText.LStyle
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		' DollsConstructionNotes receives the same sBodyText and the "Tights" key, so whatever it
		' appends lands before the list row is opened.
		If gbSmallPatterns Then DollsConstructionNotes("Tights", sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the front/back patterns together.", sBodyText)
		AppendNumberedListItemHTML("Stitch the center front and center back seams.", sBodyText)
		AppendNumberedListItemHTML("Stitch the inseams.", sBodyText)
		AppendNumberedListItemHTML("Trim seams close to stitching, if necessary.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "PANTS\Tights.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes one elastic list with two sized items and places one image from the WAISTLINES folder
	''' rather than PANTS.
	''' </summary>
	Friend Sub SewTightsWaistband(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Attach Waistline Elastic"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' The elastic length is the waist measurement minus the ("1", "2.5") amount, and the
		' overlap below uses ("3/8", "1"). Both go through SetUnitTextPositions and are spliced
		' into the text.
		AppendNumberedListItemHTML("Cut one piece of elastic to your waist circumference minus " & SetUnitTextPositions("1", "2.5") & ".", sBodyText)
		AppendNumberedListItemHTML("Overlap the ends of the elastic for the waistline " & SetUnitTextPositions("3/8", "1") & " and stitch together with a zig zag stitch.", sBodyText)
		AppendNumberedListItemHTML("Pin the elastic to the WRONG side of the waistline.", sBodyText)
		AppendNumberedListItemHTML("Stitch through the elastic and fabric to secure the elastic along the top edge of the waistline.", sBodyText)
		AppendNumberedListItemHTML("Fold the elastic to the WRONG side of the tights and sew over the inner edge of the elastic.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\TightsWaistband.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes one long list covering the crotch and inseam seams, edge finishing, and two ties that
	''' are built and sewn onto the front and then the back waistline. Three images follow,
	''' separated by two dividers.
	''' </summary>
	Friend Sub SewWrapPants(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Wrap Pants"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, sttich the front and back crotch seams.", sBodyText)
		AppendNumberedListItemHTML("Clip the curves.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back from one hemine to the other hemline along the inseams matching the crotch seams.", sBodyText)
		AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
		AppendNumberedListItemHTML("Clean finish, serge, or apply decorative stitching to the front and back sideseams and the hemlines.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch two tie sections together.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and press the seam open.", sBodyText)
		AppendNumberedListItemHTML("Repeat to join the other two tie sections.", sBodyText)
		AppendNumberedListItemHTML("On each tie section, fold under one long edge and press.", sBodyText)
		' The tie items refer back to the two joined tie sections from the preceding items, so the
		' joining items have to stay before these.
		AppendNumberedListItemHTML("With the RIGHT side of the tie against the WRONG side of the pants, pin the raw edge of one tie section to the front waistline matching the seam of the tie to center front.", sBodyText)
		AppendNumberedListItemHTML("Stitch the tie to the front waistline.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and press them up toward the tie.", sBodyText)
		AppendNumberedListItemHTML("Fold and press the remaining raw edges of the tie up toward the tie.  Fold in and press the two short ends of the tie.", sBodyText)
		AppendNumberedListItemHTML("Fold the tie over the waistline seam with the folded edge along the stitching line matching the short ends.", sBodyText)
		AppendNumberedListItemHTML("Stitch around the entire tie close to the edges.", sBodyText)
		AppendNumberedListItemHTML("Repeat with the other tie to finish the back waistline.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		' WrapPants1 to WrapPants3 are placed in numeric order, each after the previous one and a
		' divider.
		sImageName = udtImagePath.GuideSheets & "PANTS\WrapPants1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\WrapPants2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

		InsertImageDivider()

		sImageName = udtImagePath.GuideSheets & "PANTS\WrapPants3.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
End Module
