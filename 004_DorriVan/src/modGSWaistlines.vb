' Builds the waistline, waistband, facing, casing, ribbing and yoke steps of a sewing guide sheet
' as HTML, one step per routine. Each routine chooses its wording and illustrations from the
' current style held in shared records. It bumps the shared step counter, writes a divider and
' title, and adds doll notes only when gbSmallPatterns is set. It then opens a numbered list,
' appends instructions through the caller's sBodyText, closes the list and places one or more
' images from udtImagePath.GuideSheets. Branches read both the enumerated fields of udtStyle and
' the text fields of udtStyleText, so the two records must describe the same style. Module-level
' scratch fields hold titles and image paths, and every routine sets them before use.
Option Strict Off
Option Explicit On

Imports DorriVan.modGlobals
Imports DorriVan.modStructures
Imports DorriVan.modUtilties

Module modGSWaistlines

	''' <summary>
	''' Full path of the single illustration about to be placed. Every routine overwrites it before
	''' each placement, so its value carries no meaning from one call to the next.
	''' </summary>
	Private sImageName As String
	''' <summary>
	''' First image of a side-by-side pair placed with PlaceImagesTwoWithCaptionHTML. It is set only
	''' by SewButtonFrontWaistband and SewButtonWaistFacing.
	''' </summary>
	Private sImageName1 As String
	''' <summary>
	''' Second image of the pair. In every pair built here it is the CLOSURES\ButtonFrontCF.png
	''' illustration.
	''' </summary>
	Private sImageName2 As String
	''' <summary>
	''' Step heading handed to InsertStepTitleHTML, rewritten at the start of each routine.
	''' </summary>
	Private sStepTitle As String
	''' <summary>
	''' Column span passed to every CreateNumberedListRowHTML call in this module, so all
	''' instruction lists are built with the same value. ReadOnly stops one routine from changing it
	''' for the others.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"

	''' <summary>
	''' Writes the standard waistband step. Elastic waistlines are handed off entirely to
	''' SewWaistbandDartsElastic. For the rest, the steps branch on three things: whether the
	''' closure enum is Zipper (join the ends first, or fold and finish them later), whether the
	''' waist is Contoured (add a facing seam), and the lower style text (gathering or wrap-over
	''' wording). Two illustrations follow: one chosen by waist type, and one chosen by style and
	''' closure text with an optional Gathered suffix.
	''' </summary>
	Friend Sub SewWaistband(ByRef sBodyText As String)

		' File-name suffix for the second illustration: either empty or "Gathered". Example: lower
		' style "Pegged" with closure text "Back Zipper" gives
		' WAISTLINES\ZipperWaistbandGathered.png, while an ungathered style with the same closure
		' gives WAISTLINES\ZipperWaistband.png.
		Dim sContouredWaistline As String = ""

		' The delegate increments the counter and writes its own title and list, so leaving before
		' anything is written here keeps the step from being counted or titled twice. The
		' petticoat closure override below is also skipped for elastic waists.
		If udtStyle.LWaist = WaistlineType.Elastic Then
			SewWaistbandDartsElastic(sBodyText)
			Exit Sub
		End If

		' Petticoat styles have their closure text forced to "Side Zipper" before any branching.
		' This writes to the shared udtStyleText record, so the change stays visible to later
		' routines. Only the text field changes: udtStyle.LClosure, which the zipper-dependent
		' steps below test, keeps its value. The text drives the second image, so a petticoat
		' lands in the zipper-waistband drawing unless its lower style is "Wrap Over".
		If udtStyleText.UStyle = "Petticoat Bustle" Then
			udtStyleText.LClosure = "Side Zipper"
		End If


		' Same override for the plain petticoat upper style. UStyle can match at most one of these
		' two checks.
		If udtStyleText.UStyle = "Petticoat" Then
			udtStyleText.LClosure = "Side Zipper"
		End If

		' Only these four lower styles get the Gathered suffix; any other style keeps the empty
		' suffix, since Case Else does nothing.
		Select Case udtStyleText.LStyle
			Case "Gathered", "Gathered Circle", "Pegged", "Petticoat"
				sContouredWaistline = "Gathered"

			Case Else

		End Select

		' Each routine increments the shared counter exactly once, before its title is written.
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		' Doll-size notes go between the title and the list only in small-pattern mode. The same
		' "Waistband" key is passed by the buckle, suspenders and elastic-ready waistband
		' routines.
		If gbSmallPatterns Then
			DollsConstructionNotes("Waistband", sBodyText)
		End If

		' Opens the numbered list. Every item appended below belongs to it until
		' EndNumberedListRowHTML closes it; only after that are the images placed.
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one half of the " & "waistband.", sBodyText)

		' The closure enum decides how the band ends are finished. A zipper band is sewn into a
		' loop here. Any other closure gets its ends folded, stitched and turned after grading.
		' Exactly one of the two blocks runs, because the later test is the negation of this one.
		If udtStyle.LClosure = Closures.Zipper Then
			AppendNumberedListItemHTML("With RIGHT sides together, stitch the two short ends of " & "the waistband together.", sBodyText)
			AppendNumberedListItemHTML("Trim the seam allowance and press the seam open.", sBodyText)
		End If

		AppendNumberedListItemHTML("Press one long side under along the seam line.", sBodyText)

		' Contoured waistbands have a separate facing piece, so its top seam is sewn and pressed
		' before the band meets the garment.
		If udtStyle.LWaist = WaistlineType.Contoured Then
			AppendNumberedListItemHTML("With RIGHT sides together, pin the waistband facing to " & "the waistband and stitch along the top seamline.", sBodyText)
			AppendNumberedListItemHTML("Trim the seam allowances and press the seam open.", sBodyText)
		End If

		AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband " & "to the garment matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)

		' Gathering wording applies to three gathered lower styles and to an upper style of
		' "Petticoat". Wrap-over styles get a gather-or-pleat step, and every other style gets a
		' plain stitching step. The suffix select above tests LStyle, while this test reads UStyle
		' for petticoats, so for petticoats the text and the image suffix come from different
		' fields.
		If udtStyleText.LStyle = "Gathered" Or udtStyleText.LStyle = "Gathered Circle" Or udtStyleText.LStyle = "Pegged" Or udtStyleText.UStyle = "Petticoat" Then
			AppendNumberedListItemHTML("Pull up the machine basting threads to gather the " & "waistline seam to match the waistband, pinning as you go.", sBodyText)

			AppendNumberedListItemHTML("Stitch the waistband along the seam line evenly " & "distributing the fullness.", sBodyText)

		ElseIf udtStyleText.LStyle = "Wrap Over" Then
			AppendNumberedListItemHTML("Gather or pleat the front waistline fullness to the " & "waistband.", sBodyText)
			AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)
		Else
			AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)
		End If

		AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)

		If udtStyle.LClosure <> Closures.Zipper Then
			AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half " & "lengthwise matching the fold along the loose edge to the stitched " & "seam line and sew each short end along the seam line.", sBodyText)
			AppendNumberedListItemHTML("Trim the two ends close to the stitching line and cut " & "the corners diagonally.", sBodyText)
			AppendNumberedListItemHTML("Turn the waistband right side out and pull the corners " & "out so they are square.", sBodyText)
		End If

		AppendNumberedListItemHTML("Stitch the folded edge of the waistband along the seam line.", sBodyText)

		' Wrap-over styles get a fastener step for the band, with the note that fasteners go on
		' the seamline.
		If udtStyleText.LStyle = "Wrap Over" Then
			AppendNumberedListItemHTML("Attach buttons or snaps for the waistband where desired.  " & "NOTE that buttons or snaps should be sewn on the waistband seamline.", sBodyText)
		End If

		EndNumberedListRowHTML(sBodyText)

		' The first illustration depends only on waist type: contoured bands get their own
		' drawing, and every other type shares the plain one.
		Select Case udtStyle.LWaist
			Case WaistlineType.Contoured
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\MakeContouredWaistband.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
			Case Else
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\MakeWaistband.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		End Select
		InsertImageDivider()

		' Second illustration. Wrap-over styles always use the wrap drawing. Otherwise the closure
		' text picks the drawing family and the suffix picks the gathered variant. A closure text
		' outside the listed values places no second image, but the divider above is still
		' written.
		Select Case udtStyleText.LStyle
			Case "Wrap Over"
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\WrapWaistband" & sContouredWaistline & ".png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
			Case Else
				Select Case udtStyleText.LClosure
					Case "No Closure"
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\WaistbandNoClosure.png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
					' Seam and center placements share the zipper drawing with the three zipper
					' texts.
					Case "Front Zipper", "Back Zipper", "Side Zipper", "Side Gusset", "Center Back", "Center Front", "Side Seam"
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\ZipperWaistband" & sContouredWaistline & ".png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
					Case "Wrap Front"
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\WrapWaistband" & sContouredWaistline & ".png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
					Case "Zipper Fly", "Button Fly", "Fly Front"
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\FlyWaistband" & sContouredWaistline & ".png"
						PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
				End Select
		End Select

	End Sub

	''' <summary>
	''' Writes the buckle waistband step. The band and its facing are sewn together, turned and
	''' pressed before being attached, so there is no closure branch. Gathering wording uses the
	''' same style test as SewWaistband, and the final buttonhole side depends on
	''' udtGlobal.ProgramFlag. Two fixed illustrations are placed with a divider between them.
	''' </summary>
	Friend Sub SewBuckleWaistband(ByRef sBodyText As String)

		Dim sContouredWaistline As String = ""

		Select Case udtStyleText.LStyle
			Case "Gathered", "Gathered Circle", "Pegged", "Petticoat"
				sContouredWaistline = "Gathered"

			Case Else

		End Select

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Buckle Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		If gbSmallPatterns Then
			DollsConstructionNotes("Waistband", sBodyText)
		End If
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one waistband.", sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, pin the waistband facing to " & "the waistband and stitch around the waistband, as shown.  Leave the " & "lower edge open for turning.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and clip the corners.", sBodyText)
		AppendNumberedListItemHTML("Turn the waistband right side out and press.", sBodyText)

		AppendNumberedListItemHTML("Press one side along the bottom to the inside of " & "the waistband.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband " & "to the garment matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)

		' Same gathered test as the plain waistband: three lower styles or a "Petticoat" upper
		' style.
		If udtStyleText.LStyle = "Gathered" Or udtStyleText.LStyle = "Gathered Circle" Or udtStyleText.LStyle = "Pegged" Or udtStyleText.UStyle = "Petticoat" Then
			AppendNumberedListItemHTML("Pull up the machine basting threads to gather the " & "waistline seam to match the waistband, pinning as you go.", sBodyText)

			AppendNumberedListItemHTML("Stitch the waistband along the seam line evenly " & "distributing the fullness.", sBodyText)
		Else
			AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)
		End If

		AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)

		AppendNumberedListItemHTML("Turn waistband to the inside, pin the folded edge along " & "the seamline, and stitch the " & "folded edge of the waistband along the seam line.", sBodyText)

		AppendNumberedListItemHTML("Attach buckles and eyelets.", sBodyText)


		' A ProgramFlag of 3 puts the buttonhole on the left of center front. Any other value,
		' zero included, puts it on the right.
		Select Case udtGlobal.ProgramFlag
			Case 3
				AppendNumberedListItemHTML("Sew a buttonhole on the left side of center front large enough for the waistband end to pass through.", sBodyText)
			Case Else
				AppendNumberedListItemHTML("Sew a buttonhole on the right side of center front large enough for the waistband end to pass through.", sBodyText)
		End Select

		EndNumberedListRowHTML(sBodyText)

		' Both illustrations are fixed file names under WAISTLINES, placed after the list is
		' closed.
		sImageName = udtImagePath.GuideSheets & "WAISTLINES\BuckleWaist1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		InsertImageDivider()
		sImageName = udtImagePath.GuideSheets & "WAISTLINES\BuckleWaist2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub


	''' <summary>
	''' Writes the suspenders waistband step. It follows the buckle waistband sequence, with one
	''' long edge pressed up before the facing is stitched. It ends with buttons or snaps for
	''' suspenders instead of buckles, and its gathering text uses the same style test.
	''' </summary>
	Friend Sub SewSuspendersWaistband(ByRef sBodyText As String)

		Dim sContouredWaistline As String = ""

		Select Case udtStyleText.LStyle
			Case "Gathered", "Gathered Circle", "Pegged", "Petticoat"
				sContouredWaistline = "Gathered"

			Case Else

		End Select

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Suspenders Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		If gbSmallPatterns Then
			DollsConstructionNotes("Waistband", sBodyText)
		End If
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one waistband.", sBodyText)


		' The long edge is pressed here, before the facing seam. The buckle routine instead
		' presses the bottom edge after turning.
		AppendNumberedListItemHTML("Press up one long side along the seamline.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the waistband facing to " & "the waistband and stitch around the waistband, as shown.  Leave the " & "lower edge open for turning.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and clip the corners.", sBodyText)
		AppendNumberedListItemHTML("Turn the waistband right side out and press.", sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband " & "to the garment matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)

		If udtStyleText.LStyle = "Gathered" Or udtStyleText.LStyle = "Gathered Circle" Or udtStyleText.LStyle = "Pegged" Or udtStyleText.UStyle = "Petticoat" Then
			AppendNumberedListItemHTML("Pull up the machine basting threads to gather the " & "waistline seam to match the waistband, pinning as you go.", sBodyText)

			AppendNumberedListItemHTML("Stitch the waistband along the seam line evenly " & "distributing the fullness.", sBodyText)
		Else
			AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)
		End If

		AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)

		AppendNumberedListItemHTML("Turn waistband to the inside, pin the folded edge along " & "the seamline, and stitch the " & "folded edge of the waistband along the seam line.", sBodyText)

		AppendNumberedListItemHTML("Attach buttons or snaps for suspenders.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\SuspendersWaist1.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		InsertImageDivider()
		sImageName = udtImagePath.GuideSheets & "WAISTLINES\SuspendersWaist2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub

	''' <summary>
	''' Writes the waistband step for a button-front garment, where the front facings fold back over
	''' the band ends. Band construction depends on whether the waist is Contoured (separate facing
	''' piece) or not (one band folded in half). The rest splits on elasticity: an Elastic waist or
	''' a "Pull On" style gets a channel with openings for elastic, and every other waist gets a
	''' plain or gathered seam. Each path closes its own list and places its own images.
	''' </summary>
	Friend Sub SewButtonFrontWaistband(ByRef sBodyText As String)

		' Suffix for the final illustration name: "Gathered" for the four gathered lower styles,
		' otherwise empty. Example: "Gathered Circle" gives
		' WAISTLINES\ButtonFrontWaistbandGathered.png.
		Dim sWaistStyle As String = ""

		Select Case udtStyleText.LStyle
			Case "Gathered", "Gathered Circle", "Pegged", "Petticoat"
				sWaistStyle = "Gathered"

			Case Else

		End Select


		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		' No doll notes are written here, unlike the plain waistband routine.
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' Both variants interface the center front facings. They differ in whether the band is a
		' band plus facing sewn along the top and ends, or one piece folded lengthwise with its
		' short ends joined.
		If udtStyle.LWaist = WaistlineType.Contoured Then
			AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one waistband.", sBodyText)
			AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the center front facings.", sBodyText)
			AppendNumberedListItemHTML("With RIGHT sides together, pin the waistband facing to " & "the waistband and stitch along the top seamline and both short ends.", sBodyText)
		Else
			AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one half of the " & "waistband.", sBodyText)
			AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the center front facings.", sBodyText)
			AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half " & "lengthwise matching the short ends and stitch the short ends together " & "along the seamline.", sBodyText)
		End If

		AppendNumberedListItemHTML("Trim the seam allowances close to the stitching line and " & "cut the corners diagonally.", sBodyText)
		AppendNumberedListItemHTML("Turn the waistband right side out and pull the corners " & "out so they are square.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the waistband to the garment " & "matching the marking symbols for the center front, center back, and sideseams.  " & "The finished edge of the waistband will match the foldline for the front facing.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, fold the left and right front " & "facings back along the foldlines matching the raw edges of the " & "waistline.", sBodyText)

		' The elastic path is taken when either the waist enum is Elastic or the lower style is
		' "Pull On", so a non-elastic waist type with that style still gets elastic instructions.
		If udtStyle.LWaist = WaistlineType.Elastic Or udtStyleText.LStyle = "Pull On" Then
			AppendNumberedListItemHTML("Stitch the waistline seam from folded edge to folded edge leaving an opening near each end large enough to thread elastic through.", sBodyText)
			AppendNumberedListItemHTML("Stitch around the top of the waistband near the folded edge.  " & "This will help to keep the elastic from rolling inside the waistband.", sBodyText)
			AppendNumberedListItemHTML("Insert the elastic through one opening and secure the end by " & "stitching through all thicknesses.", sBodyText)
			AppendNumberedListItemHTML("Adjust the elastic to fit and secure the other end by " & "stitching through all thicknesses.", sBodyText)
			AppendNumberedListItemHTML("Stitch the two openings closed.", sBodyText)
			AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)

			AppendNumberedListItemHTML("Overlock or serge raw edges between the facings.", sBodyText)
			AppendNumberedListItemHTML("Turn the facings right side out and press along the front " & "foldlines.", sBodyText)

			AppendNumberedListItemHTML("Press the waistband seam allowances down toward the skirt.", sBodyText)
			' The list is closed inside each branch because each branch places different images
			' after it.
			EndNumberedListRowHTML(sBodyText)

			sImageName1 = udtImagePath.GuideSheets & "WAISTLINES\MakeButtonWaistband.png"
			sImageName2 = udtImagePath.GuideSheets & "CLOSURES\ButtonFrontCF.png"
			' The paired drawing is placed only when gbPrintImages is set. The single elastic
			' drawing after it is placed whatever that flag holds.
			If gbPrintImages Then
				PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
			End If
			sImageName = udtImagePath.GuideSheets & "WAISTLINES\ButtonFrontDartsElastic.png"
			PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		Else
			' Only the exact lower style "Gathered" adds gathering text here. The other three
			' gathered styles get plain stitching text but still get the Gathered image suffix.
			' Example: "Pegged" gives the plain step and ButtonFrontWaistbandGathered.png.
			If udtStyleText.LStyle = "Gathered" Then
				AppendNumberedListItemHTML("Pull up the machine basting threads to gather the " & "waistline seam to match the waistband, pinning as you go.", sBodyText)

				AppendNumberedListItemHTML("Stitch the waistband along the seam line from folded " & "edge to folded edge evenly distributing the fullness.", sBodyText)
			Else
				AppendNumberedListItemHTML("Stitch the waistband along the seam line from folded " & "edge to folded edge.", sBodyText)
			End If

			AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)

			AppendNumberedListItemHTML("Overlock or serge raw edges between the facings.", sBodyText)
			AppendNumberedListItemHTML("Turn the facings right side out and press along the front " & "foldlines.", sBodyText)

			AppendNumberedListItemHTML("Press the waistband seam allowances down toward the skirt.", sBodyText)
			EndNumberedListRowHTML(sBodyText)

			' Paired images exist only for Waistband and Contoured waists. Any other waist type
			' skips the pair but still gets the divider and the final drawing.
			Select Case udtStyle.LWaist
				Case WaistlineType.Waistband
					sImageName1 = udtImagePath.GuideSheets & "WAISTLINES\MakeButtonWaistband.png"
					sImageName2 = udtImagePath.GuideSheets & "CLOSURES\ButtonFrontCF.png"
					If gbPrintImages Then
						PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
					End If

				Case WaistlineType.Contoured
					sImageName1 = udtImagePath.GuideSheets & "WAISTLINES\MakeButtonContouredWaistband.png"
					sImageName2 = udtImagePath.GuideSheets & "CLOSURES\ButtonFrontCF.png"
					If gbPrintImages Then
						PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
					End If

			End Select
			InsertImageDivider()
			sImageName = udtImagePath.GuideSheets & "WAISTLINES\ButtonFrontWaistband" & sWaistStyle & ".png"
			PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		End If


	End Sub
	''' <summary>
	''' Writes a two-part facing step for button-front garments: a labeled list for making the
	''' facing pieces, then a second labeled list for attaching them. Nothing here branches on
	''' style; the only condition is whether the paired images are printed.
	''' </summary>
	Friend Sub SewButtonWaistFacing(ByRef sBodyText As String)


		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waist Facing"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		' Sub-labels split one numbered step into two lists. The second list is opened only after
		' the first has been closed.
		InsertStepLabelHTML("Make Facings", sBodyText)

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("Apply interfacing to the WRONG side the front and back " & "facings.", sBodyText)
		AppendNumberedListItemHTML("Apply interfacing to the right and left center front facing, as " & "shown.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back " & "facings at the sideseams.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
		AppendNumberedListItemHTML("Finish the raw outside edge of the facing, as desired.", sBodyText)
		AppendNumberedListItemHTML("With WRONG sides together, fold over and press the long " & "center front facing edges.", sBodyText)

		EndNumberedListRowHTML(sBodyText)

		InsertStepLabelHTML("Attach Facing", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, fold the left and right front " & "center front facings back along the foldlines matching the raw edges " & "of the waistline.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the facing to the garment " & "matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)
		AppendNumberedListItemHTML("Stitch the facing along the facing waist seam line.", sBodyText)
		AppendNumberedListItemHTML("Grade the seam allowances having the facing allowance " & "the widest and the garment allowance the narrowest.", sBodyText)
		AppendNumberedListItemHTML("Press both seam allowances toward the facing and " & "understitch close to the seam line though the facing and both seam " & "allowances.", sBodyText)
		AppendNumberedListItemHTML("Press the facing to the inside of the garment and " & "tack in place.", sBodyText)
		AppendNumberedListItemHTML("Tuck waistline facing edges inside the right and left center " & "front facing.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName1 = udtImagePath.GuideSheets & "WAISTLINES\ButtonFrontFacing1.png"
		sImageName2 = udtImagePath.GuideSheets & "CLOSURES\ButtonFrontCF.png"
		' The pair is skipped when gbPrintImages is off, but the divider and the second facing
		' drawing are always placed.
		If gbPrintImages Then
			PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
		End If
		InsertImageDivider()
		sImageName = udtImagePath.GuideSheets & "WAISTLINES\ButtonFrontFacing2.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub
	''' <summary>
	''' Writes a drawstring waistline made from a self-facing folded to the inside, with a casing
	''' stitched just above the opening markings. It has no style, closure or doll-size branching
	''' and places one fixed illustration.
	''' </summary>
	Friend Sub SewDrawstringWaist(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Drawstring Waistline"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		' The openings and their interfacing come first in the list, before the facing is folded
		' over them.
		AppendNumberedListItemHTML("Mark the opening for the drawstring at the circle marking.  " & "Buttonholes or grommets can be used.", sBodyText)

		AppendNumberedListItemHTML("Apply a rectangle of interfacing before inserting the " & "grommet or buttonhole.", sBodyText)

		AppendNumberedListItemHTML("Turn the upper edges of the waistline facing to the " & "inside along the seamline and press.", sBodyText)
		AppendNumberedListItemHTML("Turn the facing to the inside along the top foldline " & "matching the upper seamline with the waistline.", sBodyText)
		AppendNumberedListItemHTML("Stitch along the waistline seam to secure the facing.", sBodyText)

		AppendNumberedListItemHTML("Stitch along the marked stitching line just above the " & "circle marking to create the drawstring casing.", sBodyText)
		AppendNumberedListItemHTML("Insert the drawstring.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\DrawstringWaist.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub

	''' <summary>
	''' Writes a separate-band drawstring step. The band is always joined into a loop first, with no
	''' closure test. It is then attached, given drawstring openings, folded inside and stitched
	''' into a casing. The title is the same as the plain waistband step's.
	''' </summary>
	Friend Sub SewDrawstringWaistband(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, stitch the two short ends of " & "the waistband together.", sBodyText)
		AppendNumberedListItemHTML("Trim the seam allowance and press the seam open.", sBodyText)

		AppendNumberedListItemHTML("Press one long side under along the seam line.", sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband " & "to the garment matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)
		AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)

		AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)
		AppendNumberedListItemHTML("Make the openings for drawstring at circle markings.  " & "Buttonholes or grommets can be used.", sBodyText)
		AppendNumberedListItemHTML("Turn the waistband to the inside along the top foldline " & "matching the upper seamline with the waistline.", sBodyText)
		AppendNumberedListItemHTML("Stitch along the waistline seam to secure the waistband.", sBodyText)

		AppendNumberedListItemHTML("Stitch along the marked stitching line just above the " & "circle markings to create the drawstring casing.", sBodyText)
		AppendNumberedListItemHTML("Insert the drawstring.", sBodyText)

		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\DrawstringWaistband.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub
	''' <summary>
	''' Writes an elastic casing step whose wording and image depend on the lower style. Four
	''' pull-on styles use a separate waistband. "Work Out" anchors elastic across the back only and
	''' adds hook and loop tape. Every other style folds a casing from the garment edge. The title
	''' also changes for "Work Out".
	''' </summary>
	Friend Sub SewElasticWaist(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1

		' The title is decided before the divider and title are written; only "Work Out" differs
		' from the default.
		Select Case udtStyleText.LStyle
			Case "Work Out"
				sStepTitle = "Sew Work Out Waist"
			Case Else
				sStepTitle = "Sew Elastic Waist"
		End Select

		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		If gbSmallPatterns Then
			DollsConstructionNotes("Elastic Waist", sBodyText)
		End If
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		' Each branch sets sImageName but leaves placement until after the list is closed, so
		' exactly one image follows the list whichever branch ran.
		Select Case udtStyleText.LStyle
			Case "Pull On", "Tulip Pants", "Drawers", "Running Shorts"
				AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half " & "and stitch the short ends.", sBodyText)
				AppendNumberedListItemHTML("Trim the seam allowance and press the seam open.", sBodyText)

				AppendNumberedListItemHTML("Turn under seam allowance along one long edge of waistband " & "and press.", sBodyText)

				AppendNumberedListItemHTML("With RIGHT sides together, pin the waistband to the pant " & "waistline matching centers and marking symbols and stitch.", sBodyText)
				AppendNumberedListItemHTML("Trim the seam allowances and press up toward the " & "waistband.", sBodyText)

				AppendNumberedListItemHTML("Turn under waistband along foldline and press.", sBodyText)
				AppendNumberedListItemHTML("Stitch the waistband close to the fold along the " & "waistline seam leaving an opening at one sideseam for inserting the " & "casing.", sBodyText)

				AppendNumberedListItemHTML("Insert elastic and distribute the fullness.", sBodyText)

				AppendNumberedListItemHTML("Adjust the elastic to fit and sew the ends together " & "securely.", sBodyText)

				AppendNumberedListItemHTML("Pull the ends inside the waistband and slip stitch the " & "opening.", sBodyText)

				' Pull-on styles reuse the no-closure elastic waistband drawing.
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\ElasticWaistbandNoClosure.png"

			Case "Work Out"
				AppendNumberedListItemHTML("Turn under seam allowance along top edge of casing " & "and press.", sBodyText)

				AppendNumberedListItemHTML("Turn under casing along foldline and press.", sBodyText)

				' For "Work Out", the casing opening is in the back band rather than at a
				' sideseam. The elastic is then fixed at both sideseams instead of having its ends
				' sewn together.
				AppendNumberedListItemHTML("Stitch the casing close to the fold around the " & "waistline seam leaving an opening in the back waistband for the " & "elastic.", sBodyText)

				AppendNumberedListItemHTML("Insert elastic into back waistband through each " & "sideseam.", sBodyText)
				AppendNumberedListItemHTML("Stitch along both sideseams to secure.", sBodyText)
				AppendNumberedListItemHTML("Apply hook and loop tape, as shown.", sBodyText)

				sImageName = udtImagePath.GuideSheets & "WAISTLINES\WorkoutWaist.png"

			Case Else
				AppendNumberedListItemHTML("Turn under seam allowance along top edge of casing " & "and press.", sBodyText)

				AppendNumberedListItemHTML("Turn under casing along foldline and press.", sBodyText)

				AppendNumberedListItemHTML("Stitch the casing close to the fold along the " & "waistline seam leaving an opening at one sideseam for inserting the " & "casing.", sBodyText)

				AppendNumberedListItemHTML("Insert elastic and distribute the fullness.", sBodyText)

				AppendNumberedListItemHTML("Adjust the elastic to fit and sew the ends together " & "securely.", sBodyText)

				AppendNumberedListItemHTML("Pull the ends inside the casing and slip stitch the " & "opening.", sBodyText)

				sImageName = udtImagePath.GuideSheets & "WAISTLINES\ElasticWaist.png"
		End Select

		EndNumberedListRowHTML(sBodyText)

		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub

	''' <summary>
	''' Writes a waistband that is elastic on one half only, titled from the waistline text. For a
	''' Front waist the elastic goes through the back band and the front bands are stitched flat;
	''' for a Back waist the roles are reversed. Any other waist type still gets a title and an
	''' opened and closed list, but no items. The image depends only on whether the closure is
	''' Buttons.
	''' </summary>
	Friend Sub SewElasticFrontOrBack(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		' The title is "Sew " followed by whatever the waistline text holds, so an empty text
		' gives "Sew " alone.
		sStepTitle = "Sew " & udtStyleText.LWaistline
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		Select Case udtStyle.LWaist
			Case WaistlineType.Front
				AppendNumberedListItemHTML("Apply interfacing to one half of the WRONG side of the " & "front waistbands.", sBodyText)

				AppendNumberedListItemHTML("Stitch the front and back waistbands together at the " & "sideseams.", sBodyText)

				AppendNumberedListItemHTML("With WRONG sides together, press one long raw under along " & "the seam line.", sBodyText)

				' Only a button closure adds the front facing fold, and only in the Front branch.
				Select Case udtStyle.LClosure
					Case Closures.Buttons
						AppendNumberedListItemHTML("With WRONG sides together, fold the front facing to " & "the inside of the garment along the foldline and press.", sBodyText)
				End Select

				AppendNumberedListItemHTML("With RIGHT sides together, stitch the waistband to the " & "waistline along the waistline seam matching centers and marking symbols.", sBodyText)
				AppendNumberedListItemHTML("Trim the seam allowances and press up toward the " & "waistband.", sBodyText)
				AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half " & "lengthwise matching the fold along the loose edge to the stitched " & "seam line and sew each short end along the seam line.", sBodyText)
				AppendNumberedListItemHTML("Trim the two ends close to the stitching line and cut " & "the corners diagonally.", sBodyText)
				AppendNumberedListItemHTML("Turn the waistband right side out and pull the corners " & "out so they are square.", sBodyText)
				AppendNumberedListItemHTML("Pin the folded edge of the BACK waistband to the " & "waistline seam and stitch in place.", sBodyText)

				' The elastic runs only through the back band and is fixed by stitching in the
				' ditch at each sideseam, so the front bands stay unelasticated.
				AppendNumberedListItemHTML("Insert elastic through the BACK waistband from one " & "sideseam to the other and secure at one sideseam by stitching " & "through all thickness in the ditch of the sideseam.", sBodyText)

				AppendNumberedListItemHTML("Adjust the elastic to the desired fit and stitch in the " & "ditch of the other sideseam through all thicknesses.", sBodyText)

				AppendNumberedListItemHTML("Trim the elastic ends close to the seams.", sBodyText)

				AppendNumberedListItemHTML("Pin and stitch the folded edge of the front waistbands " & "to the seam line.", sBodyText)
			' The Back branch has no sideseam join for the bands and no button facing step;
			' otherwise it mirrors the Front branch with front and back swapped.
			Case WaistlineType.Back
				AppendNumberedListItemHTML("Apply interfacing to one half of the WRONG side of the " & "back waistbands.", sBodyText)

				AppendNumberedListItemHTML("With WRONG sides together, press one long raw under along " & "the seam line.", sBodyText)

				AppendNumberedListItemHTML("With RIGHT sides together, stitch the waistband to the " & "waistline along the waistline seam matching centers and marking symbols.", sBodyText)
				AppendNumberedListItemHTML("Trim the seam allowances and press up toward the " & "waistband.", sBodyText)
				AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half " & "lengthwise matching the fold along the loose edge to the stitched " & "seam line and sew each short end along the seam line.", sBodyText)
				AppendNumberedListItemHTML("Trim the two ends close to the stitching line and cut " & "the corners diagonally.", sBodyText)
				AppendNumberedListItemHTML("Turn the waistband right side out and pull the corners " & "out so they are square.", sBodyText)

				AppendNumberedListItemHTML("Pin the folded edge of the FRONT waistband to the " & "waistline seam and stitch in place.", sBodyText)

				AppendNumberedListItemHTML("Insert elastic through the FRONT waistband from one " & "sideseam to the other and secure at one sideseam by stitching " & "through all thickness in the ditch of the sideseam.", sBodyText)

				AppendNumberedListItemHTML("Adjust the elastic to the desired fit and stitch in the " & "ditch of the other sideseam through all thicknesses.", sBodyText)

				AppendNumberedListItemHTML("Trim the elastic ends close to the seams.", sBodyText)

				AppendNumberedListItemHTML("Pin and stitch the folded edge of the back waistbands " & "to the seam line.", sBodyText)

		End Select
		EndNumberedListRowHTML(sBodyText)


		' The image ignores which branch ran: a Buttons closure picks the button-front drawing,
		' and any other closure the plain elastic back drawing.
		Select Case udtStyle.LClosure
			Case Closures.Buttons
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\ButtonFrontElasticBackWaistband.png"
			Case Else
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\ElasticBackWaistband.png"
		End Select

		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub

	''' <summary>
	''' Writes a faced waist whose facing edge is finished with elastic and whose short ends are
	''' turned around the zipper. It has no branches and one drawing.
	''' </summary>
	Friend Sub SewFacedElasticWaist(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Faced/Elastic Waistline"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' The shortening amount is the text SetUnitTextPositions returns for the pair "1" and
		' "2.5", spliced between the two halves of the sentence.
		AppendNumberedListItemHTML("Cut elastic about " & SetUnitTextPositions("1", "2.5") & " shorter than the upper edge of the waistline facing.", sBodyText)

		AppendNumberedListItemHTML("Stretch and pin the elastic to the WRONG side of the " & "upper edge of the waistline facing.", sBodyText)

		AppendNumberedListItemHTML("Overlock or serge the elastic to the raw edge.", sBodyText)
		AppendNumberedListItemHTML("Stitch the short ends of the elastic to the facing to secure.", sBodyText)

		AppendNumberedListItemHTML("Turn the facing/elastic to the inside along the foldline " & "and tack in place at the seams.", sBodyText)

		AppendNumberedListItemHTML("Turn the short ends under around the zipper and stitch.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\FacedElasticWaist.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub

	''' <summary>
	''' Writes a fold-over elastic waist with no separate band: the elastic is joined into a loop,
	''' serged to the garment edge, turned and stitched. The same measurement helper gives the
	''' shortening amount, and doll notes use the "Elastic Waist" key shared with SewElasticWaist.
	''' </summary>
	Friend Sub SewLeggingsWaist(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waistline"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		If gbSmallPatterns Then
			DollsConstructionNotes("Elastic Waist", sBodyText)
		End If
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Cut elastic about " & SetUnitTextPositions("1", "2.5") & " shorter than the upper edge of the waistline.", sBodyText)
		' Here the elastic is joined into a loop before it is attached, unlike the faced version,
		' which stitches the elastic ends to the facing.
		AppendNumberedListItemHTML("Stitch the short ends of the elastic together to form a tube.", sBodyText)
		AppendNumberedListItemHTML("Stretch and pin the elastic to the WRONG side of the upper " & "edge of the waistline.", sBodyText)
		AppendNumberedListItemHTML("Overlock or serge the elastic to the raw edge.", sBodyText)
		AppendNumberedListItemHTML("Turn the elastic to the inside along the seamline and pin.", sBodyText)
		AppendNumberedListItemHTML("Stitch through the elastic stretching it while sewing to secure.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\TightsWaistband.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub


	''' <summary>
	''' Writes a ribbing band step: the ribbing is looped, folded lengthwise into a double layer and
	''' stretched to the waistline. The text is fixed, with one drawing that SewWaistYokes also uses
	''' for stretch yokes.
	''' </summary>
	Friend Sub SewRibbingWaist(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Ribbing"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		If gbSmallPatterns Then
			DollsConstructionNotes("Ribbing Waist", sBodyText)
		End If
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, fold the ribbing in " & "half matching the short ends and stitch the short ends.", sBodyText)

		AppendNumberedListItemHTML("Trim the seam allowance and press.", sBodyText)

		' The lengthwise fold comes after the short ends are joined, so the loop becomes a
		' double-layer tube with both raw edges together.
		AppendNumberedListItemHTML("With WRONG sides together, fold the ribbing in half " & "lengthwise matching the raw edges to create a tube.", sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, stretch and pin the ribbing to " & "the waistline matching the raw edges stretching to fit the " & "waistline seam.", sBodyText)

		AppendNumberedListItemHTML("Stitch the ribbing to the waistline along the seamline.", sBodyText)

		AppendNumberedListItemHTML("Serge or overcase the seam allowances.", sBodyText)

		AppendNumberedListItemHTML("Press the ribbing up and the seams down toward the garment.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\RibbingWaist.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub

	''' <summary>
	''' Writes a bias-binding casing applied along markings on the garment body. Its drawing is
	''' taken from the SHIRTS folder rather than WAISTLINES. The title is assigned before the
	''' counter increment; neither reads the other.
	''' </summary>
	Friend Sub SewShirtCasing(ByRef sBodyText As String)

		sStepTitle = "Sew Waistline Casing"
		giStepCounter = giStepCounter + 1
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)


		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		' Two SetUnitTextPositions calls supply the nearer and farther stopping distances, joined
		' with " to " inside the sentence.
		AppendNumberedListItemHTML("Stitch bias binding along the waistline casing markings " & "stopping  " & SetUnitTextPositions("1", "2.5") & " to " & SetUnitTextPositions("2", "5") & " short of the center front on each " & "side of the garment.", sBodyText)

		AppendNumberedListItemHTML("The casing can be applied to the inside or outside of the " & "garment, as desired.", sBodyText)

		AppendNumberedListItemHTML("Insert elastic or drawstring as desired.", sBodyText)

		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "SHIRTS\WaistCasing.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes a waistband with elastic threaded through end openings. It is reached from
	''' SewWaistband when the waist is Elastic and counts its own step. As in SewWaistband, the ends
	''' are joined first for a zipper closure and folded and finished later otherwise. Gathering
	''' text applies only to "Gathered" and "Pegged". After a fixed band drawing, the closure text
	''' picks a pair of zipper or fly drawings, or a single no-closure drawing.
	''' </summary>
	Friend Sub SewWaistbandDartsElastic(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one half of the " & "waistband.", sBodyText)

		If udtStyle.LClosure = Closures.Zipper Then
			AppendNumberedListItemHTML("With RIGHT sides together, stitch the two short ends of " & "the waistband together.", sBodyText)
			AppendNumberedListItemHTML("Trim the seam allowance and press the seam open.", sBodyText)
		End If

		AppendNumberedListItemHTML("Press one long side under along the seam line.", sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband " & "to the garment matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)

		If udtStyleText.LStyle = "Gathered" Or udtStyleText.LStyle = "Pegged" Then
			AppendNumberedListItemHTML("Pull up the machine basting threads to gather the " & "waistline seam to match the waistband, pinning as you go.", sBodyText)

			AppendNumberedListItemHTML("Stitch the waistband along the seam line evenly " & "distributing the fullness.", sBodyText)
		Else
			AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)
		End If

		AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)
		If udtStyle.LClosure <> Closures.Zipper Then
			AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half " & "lengthwise matching the fold along the loose edge to the stitched " & "seam line and sew each short end along the seam line.", sBodyText)
			AppendNumberedListItemHTML("Trim the two ends close to the stitching line and cut " & "the corners diagonally.", sBodyText)
			AppendNumberedListItemHTML("Turn the waistband right side out and pull the corners " & "out so they are square.", sBodyText)
		End If
		' The band is stitched with an opening near each end and topstitched near the fold before
		' the elastic is inserted and both openings are closed.
		AppendNumberedListItemHTML("Pin the folded edge of the waistband along the seam line " & "and stitch leaving an opening near each end large enough to thread " & "elastic through.", sBodyText)
		AppendNumberedListItemHTML("Stitch around the top of the waistband near the folded " & "edge.  This will help to keep the elastic from rolling inside the " & "waistband.", sBodyText)

		AppendNumberedListItemHTML("Insert the elastic through one opening and secure the end " & "by stitching through all thicknesses.", sBodyText)
		AppendNumberedListItemHTML("Adjust the elastic to fit and secure the other end by " & "stitching through all thicknesses.", sBodyText)
		AppendNumberedListItemHTML("Stitch the two openings closed.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\MakeWaistband.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		InsertImageDivider()

		' Zipper and fly closures get two drawings with a divider between them, and "No Closure"
		' gets one. Any other closure text, such as "Side Gusset" or "Fly Front", adds nothing
		' after the divider already written.
		Select Case udtStyleText.LClosure
			Case "Front Zipper", "Back Zipper", "Side Zipper"
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\zipperdartselastic.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

				InsertImageDivider()

				sImageName = udtImagePath.GuideSheets & "WAISTLINES\zipperdartselastic2.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

			Case "Zipper Fly", "Button Fly"
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\flydartselastic.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

				InsertImageDivider()

				sImageName = udtImagePath.GuideSheets & "WAISTLINES\flydartselastic2.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
			Case "No Closure"
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\ElasticWaistbandNoClosure.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		End Select

	End Sub
	''' <summary>
	''' Writes an elastic waistband with the same closure-dependent end handling as
	''' SewWaistbandDartsElastic. It has no interfacing step and no gathering text, and it places
	''' the no-closure drawing whatever the closure.
	''' </summary>
	Friend Sub SewElasticWaistband(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Elastic Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		If udtStyle.LClosure = Closures.Zipper Then
			AppendNumberedListItemHTML("With RIGHT sides together, stitch the two short ends of " & "the waistband together.", sBodyText)
			AppendNumberedListItemHTML("Trim the seam allowance and press the seam open.", sBodyText)
		End If

		AppendNumberedListItemHTML("Press one long side under along the seam line.", sBodyText)
		AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband " & "to the garment matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)
		AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)

		AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)
		If udtStyle.LClosure <> Closures.Zipper Then
			AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half " & "lengthwise matching the fold along the loose edge to the stitched " & "seam line and sew each short end along the seam line.", sBodyText)
			AppendNumberedListItemHTML("Trim the two ends close to the stitching line and cut " & "the corners diagonally.", sBodyText)
			AppendNumberedListItemHTML("Turn the waistband right side out and pull the corners " & "out so they are square.", sBodyText)
		End If
		AppendNumberedListItemHTML("Pin the folded edge of the waistband along the seam line " & "and stitch leaving an opening near each end large enough to thread " & "elastic through.", sBodyText)
		AppendNumberedListItemHTML("Stitch around the top of the waistband near the folded " & "edge.  This will help to keep the elastic from rolling inside the " & "waistband.", sBodyText)

		AppendNumberedListItemHTML("Insert the elastic through one opening and secure the end " & "by stitching through all thicknesses.", sBodyText)
		AppendNumberedListItemHTML("Adjust the elastic to fit and secure the other end by " & "stitching through all thicknesses.", sBodyText)
		AppendNumberedListItemHTML("Stitch the two openings closed.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\ElasticWaistbandNoClosure.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub


	''' <summary>
	''' Writes a double-layer knit band that is looped, folded and sewn on, with the elastic
	''' enclosed through a gap left in the seam. It has no branches and one drawing.
	''' </summary>
	Friend Sub SewKnitElasticWaistband(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Elastic Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("Stitch the short ends of the waistband together to form " & "a tube.", sBodyText)

		AppendNumberedListItemHTML("With WRONG sides together, fold the waistband in half " & "lengthwise and press.", sBodyText)

		' The gap left in this seam is the only way the elastic gets in; it is closed by the later
		' step that finishes sewing the band on.
		AppendNumberedListItemHTML("With RIGHT sides together, pin both edges of the waistband " & "around the waistline seam and stitch leaving an opening for " & "inserting elastic.", sBodyText)

		AppendNumberedListItemHTML("Insert elastic through the opening, adjust to fit, and " & "secure the two ends together.", sBodyText)
		AppendNumberedListItemHTML("Finish sewing the waistband to the waistline.", sBodyText)
		AppendNumberedListItemHTML("Finish the seam as desired.", sBodyText)
		EndNumberedListRowHTML(sBodyText)

		sImageName = udtImagePath.GuideSheets & "WAISTLINES\KnitElasticWaistband.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub
	''' <summary>
	''' Writes a facing step that covers two cases sharing one drawing: a true Facing waist, and any
	''' other waist type, which is treated as a yoke facing.
	''' </summary>
	Friend Sub SewWaistFacing(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waistline Facing"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		' The note is written after the title and before the list is opened, so it sits above the
		' numbered items.
		InsertGSNoteHTML("The waistline facing is shown in the illustrations below.  Steps " & "to complete the waist yoke are identical except where noted.", sBodyText)
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		' Only WaistlineType.Facing takes the facing branch; every other waist type gets the yoke
		' wording.
		Select Case udtStyle.LWaist
			Case WaistlineType.Facing
				AppendNumberedListItemHTML("Apply interfacing to the WRONG side the front and back " & "facings.", sBodyText)

				AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back " & "facings at the sideseams and stitch.", sBodyText)

				AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)
				AppendNumberedListItemHTML("Finish the raw outside edge of the facing, as desired.", sBodyText)

				AppendNumberedListItemHTML("With RIGHT sides together, pin the facing to the garment " & "matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)

				AppendNumberedListItemHTML("Stitch the facing along the facing waist seam line.", sBodyText)
				AppendNumberedListItemHTML("Grade the seam allowances having the facing allowance " & "the widest and the garment allowance the narrowest.", sBodyText)
				AppendNumberedListItemHTML("Press both seam allowances toward the facing and " & "understitch close to the seam line though the facing and both seam " & "allowances.", sBodyText)
				AppendNumberedListItemHTML("Fold short ends under and tack in place.", sBodyText)
				AppendNumberedListItemHTML("Press the facing to the inside of the garment and " & "tack in place.", sBodyText)

			Case Else
				AppendNumberedListItemHTML("Apply interfacing to the WRONG side the front and back " & "yoke facings, if desired.", sBodyText)

				AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back " & "yokes at the sideseams and stitch.", sBodyText)

				AppendNumberedListItemHTML("Trim the seam allowances and press.", sBodyText)

				AppendNumberedListItemHTML("Press under the bottom edge of the yoke front and back " & "along the seam line.", sBodyText)

				AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke facing to the " & "garment waistline matching the marking symbols for the center front, " & "center back, and sideseams.", sBodyText)

				AppendNumberedListItemHTML("Stitch the yoke facing along the facing waist seam line.", sBodyText)

				AppendNumberedListItemHTML("Grade the seam allowances having the yoke facing " & "allowance the widest and the garment allowance the narrowest.", sBodyText)
				AppendNumberedListItemHTML("Press both seam allowances toward the facing and " & "understitch close to the seam line though the facing and both seam " & "allowances.", sBodyText)
				AppendNumberedListItemHTML("Fold short ends under and tack in place.", sBodyText)
				AppendNumberedListItemHTML("Press the yoke facing to the inside of the garment and " & "tack in place along the seam line where the yoke joins the " & "garment.", sBodyText)
		End Select
		EndNumberedListRowHTML(sBodyText)

		' Both cases get the same facing drawing.
		sImageName = udtImagePath.GuideSheets & "WAISTLINES\ZipperWaistFacing.png"
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub
	''' <summary>
	''' Writes a waistband prepared for elastic. Unlike SewWaistbandDartsElastic, it has no
	''' interfacing step, always uses plain stitching and never folds and finishes the band ends,
	''' even without a zipper closure. Only the zipper enum adds the loop-joining steps.
	''' </summary>
	Friend Sub SewWaistbandForElastic(ByRef sBodyText As String)

		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Waistband"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		If gbSmallPatterns Then
			DollsConstructionNotes("Waistband", sBodyText)
		End If
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		If udtStyle.LClosure = Closures.Zipper Then
			AppendNumberedListItemHTML("With RIGHT sides together, stitch the two short ends of " & "the waistband together.", sBodyText)
			AppendNumberedListItemHTML("Trim the seam allowance and press the seam open.", sBodyText)
		End If

		AppendNumberedListItemHTML("Press one long side under along the seam line.", sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, pin the raw edge of the waistband " & "to the garment matching the marking symbols for the center front, center back, and " & "sideseams.", sBodyText)

		AppendNumberedListItemHTML("Stitch the waistband along the seam line.", sBodyText)
		AppendNumberedListItemHTML("Grade the seam allowances having the waistband allowance " & "the widest and the garment allowance the narrowest.", sBodyText)

		AppendNumberedListItemHTML("Pin the folded edge of the waistband along the seam line " & "and stitch leaving an opening near each end large enough to thread " & "elastic through.", sBodyText)
		AppendNumberedListItemHTML("Stitch around the top of the waistband near the folded " & "edge.  This will help to keep the elastic from rolling inside the " & "waistband.", sBodyText)

		AppendNumberedListItemHTML("Insert the elastic through one opening and secure the end " & "by stitching through all thicknesses.", sBodyText)
		AppendNumberedListItemHTML("Adjust the elastic to fit and secure the other end by " & "stitching through all thicknesses.", sBodyText)
		AppendNumberedListItemHTML("Stitch the two openings closed.", sBodyText)
		EndNumberedListRowHTML(sBodyText)


		' No band drawing comes first here. Zipper closures place two drawings and "No Closure"
		' one; any other closure text places no image at all.
		Select Case udtStyleText.LClosure
			Case "Front Zipper", "Back Zipper", "Side Zipper"
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\zipperdartselastic.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

				InsertImageDivider()

				sImageName = udtImagePath.GuideSheets & "WAISTLINES\zipperdartselastic2.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
			Case "No Closure"
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\ElasticWaistbandNoClosure.png"
				PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
		End Select

	End Sub
	''' <summary>
	''' Writes a yoke step whose text and drawing depend first on the lower style and then, for
	''' unmatched lower styles, on the upper style. Stretch yokes are sewn like ribbing. Inset
	''' panels and jeans yokes pick a pants or skirt drawing from giGarmentType. Anything else
	''' attaches both front and back yokes.
	''' </summary>
	Friend Sub SewWaistYokes(ByRef sBodyText As String)
		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Yoke"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		If gbSmallPatterns Then
			DollsConstructionNotes("Waist Yoke", sBodyText)
		End If
		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		' The lower style is matched first. The upper style is tested only in Case Else, so a
		' jeans lower style and a jeans upper style reach identical text and images.
		Select Case udtStyleText.LStyle
			Case "Stretch Yoke", "Yoga Pants"
				AppendNumberedListItemHTML("With RIGHT sides together, fold the yoke in half " & "matching the short ends and stitch the short ends.", sBodyText)

				AppendNumberedListItemHTML("Trim the seam allowance and press.", sBodyText)
				AppendNumberedListItemHTML("With WRONG sides together, fold the yoke in half " & "lengthwise matching the raw edges to create a tube.", sBodyText)

				AppendNumberedListItemHTML("With RIGHT sides together, stretch and pin the yoke to " & "the waistline matching the raw edges.", sBodyText)

				AppendNumberedListItemHTML("Stitch the yoke to the waistline along the seamline.", sBodyText)
				AppendNumberedListItemHTML("Serge or overcase the seam allowances.", sBodyText)
				AppendNumberedListItemHTML("Press the yoke up and the seams down toward the garment.", sBodyText)
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\RibbingWaist.png"

			Case "Princess with Inset Panel", "Inset Panel"
				AppendNumberedListItemHTML("With RIGHT sides together, pin the front yoke to the " & "front matching the center front and sideseam and stitch.", sBodyText)
				AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
				AppendNumberedListItemHTML("Press seam allowances up toward waistline.", sBodyText)
				AppendNumberedListItemHTML("Topstitch if desired.", sBodyText)
				' Pants get the pants inset drawing; every other garment type gets the skirt
				' drawing.
				Select Case giGarmentType
					Case GarmentTypeIDs.Pants
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\InsetPanelPants.png"
					Case Else
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\InsetPanelSkirt.png"
				End Select

			Case "Jeans", "Classic Jeans"
				AppendNumberedListItemHTML("With RIGHT sides together, pin the back yoke to the " & "back matching the center back and sideseam and stitch.", sBodyText)
				AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
				AppendNumberedListItemHTML("Press seam allowances up toward waistline.", sBodyText)
				AppendNumberedListItemHTML("Topstitch if desired.", sBodyText)
				Select Case giGarmentType
					Case GarmentTypeIDs.Pants
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\JeansPantYoke.png"
					Case Else
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\JeansSkirtYoke.png"
				End Select

			Case Else
				Select Case udtStyleText.UStyle
					Case "Jeans", "Classic Jeans"
						AppendNumberedListItemHTML("With RIGHT sides together, pin the back yoke to the " & "back matching the center back and sideseam and stitch.", sBodyText)
						AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
						AppendNumberedListItemHTML("Press seam allowances up toward waistline.", sBodyText)
						AppendNumberedListItemHTML("Topstitch if desired.", sBodyText)
						Select Case giGarmentType
							Case GarmentTypeIDs.Pants
								sImageName = udtImagePath.GuideSheets & "WAISTLINES\JeansPantYoke.png"
							Case Else
								sImageName = udtImagePath.GuideSheets & "WAISTLINES\JeansSkirtYoke.png"
						End Select

					' The default branch is the only one that attaches both front and back yokes,
					' and it has no topstitching step.
					Case Else
						AppendNumberedListItemHTML("With RIGHT sides together, pin the front yoke to the " & "front matching center front and sideseam and stitch.", sBodyText)
						AppendNumberedListItemHTML("With RIGHT sides together, pin the back yoke to the " & "back matching the center back and sideseam and stitch.", sBodyText)
						AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
						AppendNumberedListItemHTML("Press seam allowances up toward waistline.", sBodyText)
						sImageName = udtImagePath.GuideSheets & "WAISTLINES\WaistYoke.png"

				End Select
		End Select

		EndNumberedListRowHTML(sBodyText)

		' Every branch assigns sImageName, so exactly one drawing follows the list.
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub
	''' <summary>
	''' Writes only the back-yoke step for jeans, with the same text and pants-or-skirt drawing
	''' choice as the jeans branches of SewWaistYokes, but without any style test.
	''' </summary>
	Friend Sub SewJeansYoke(ByRef sBodyText As String)


		giStepCounter = giStepCounter + 1
		sStepTitle = "Sew Yoke"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)

		If gbSmallPatterns Then
			DollsConstructionNotes("Waist Yoke", sBodyText)
		End If

		CreateNumberedListRowHTML(True, sColSpan, sBodyText)

		AppendNumberedListItemHTML("With RIGHT sides together, pin the back yoke to the back matching the center back and sideseam and stitch.", sBodyText)

		AppendNumberedListItemHTML("Trim seam allowances and apply desired seam finish.", sBodyText)
		AppendNumberedListItemHTML("Press seam allowances up toward waistline.", sBodyText)
		AppendNumberedListItemHTML("Topstitch if desired.", sBodyText)

		EndNumberedListRowHTML(sBodyText)

		' As in SewWaistYokes, only the Pants garment type picks the pants drawing; anything else
		' falls to the skirt drawing.
		Select Case giGarmentType
			Case GarmentTypeIDs.Pants
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\JeansPantYoke.png"
			Case Else
				sImageName = udtImagePath.GuideSheets & "WAISTLINES\JeansSkirtYoke.png"
		End Select


		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

	End Sub


End Module
