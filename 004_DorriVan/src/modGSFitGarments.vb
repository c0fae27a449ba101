''' <summary>
''' Builds the "Fit Garments" section of a sewing guide. Each of the five guide routines first runs
''' its matching intro, then picks step routines from other modules according to udtStyleText.UStyle
''' and calls them in sewing order, all on the same ByRef body string. An intro opens a bullet-list
''' row, adds instruction bullets for the style plus one common help bullet, closes the row and then
''' calls FitGarmentPics, which picks an image file by style and udtGlobal.ProgramFlag. The module
''' fields sStepTitle and sImageName hold the current title and picture path between calls, and the
''' routines also update the shared globals giStepCounter and gbShirtSleeve. A style that matches no
''' case gets no steps, and its intro list holds only the common help bullet.
''' </summary>
Module modGSFitGarments
#Region "Module-Level Structure"
	''' <summary>
	''' Holds the step title from its assignment in an intro until InsertStepTitleHTML reads it;
	''' every intro sets it to the same "Fit Garments" text.
	''' </summary>
	Private sStepTitle As String
	''' <summary>
	''' Holds the picture path chosen by FitGarmentPics. It is module-level and never cleared, so it
	''' keeps the last chosen path when a later style has no picture.
	''' </summary>
	Private sImageName As String

#End Region

#Region "Local Constants"

	''' <summary>
	''' Column span passed as text to CreateBulletListRowHTML, so the bullet row in every intro
	''' spans three columns.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"
#End Region

	''' <summary>
	''' Writes the intro and then the sewing steps for the PMB fit garments, chosen by
	''' udtStyleText.UStyle. sBodyText goes ByRef to every step routine, so the order of calls here
	''' sets the order of the steps in the body. A style with no case here, such as "Bodice Sloper",
	''' gets only the intro.
	''' </summary>
	Friend Sub PMBFitGarmentGuide(ByRef sBodyText As String)
		' The intro runs first so that its bullets and picture come ahead of the sewing steps.
		PMBFitGarmentsIntro(sBodyText)

		' Matching uses the exact string, so a difference in case or spacing in UStyle falls
		' through and adds no steps.
		Select Case udtStyleText.UStyle
			Case "Fitting Dress"

				' The order is darts, center seams, zipper, remaining seams, then sleeves; most
				' cases in this module repeat this order.
				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				' Every case of this guide calls InsertZippers, and always after the center seams.
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentsSetInSleeves(sBodyText)

			' Same sequence as the fitting dress, but without the set-in sleeve step.
			Case "Strapless Fitting Dress"

				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)

			' Pants and skirt share one sequence that ends with the waistband after all seams are
			' sewn.
			Case "Fitting Pants"

				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)

			Case "Fitting Skirt"

				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)

		End Select
	End Sub

	''' <summary>
	''' PMC version. Before the Select it reads GetGSShirtSleeve into the global gbShirtSleeve, so
	''' the choice between shirt and set-in sleeves is made once per call and stays in the global
	''' for any later reader.
	''' </summary>
	Friend Sub PMCFitGarmentGuide(ByRef sBodyText As String)
		PMCFitGarmentsIntro(sBodyText)
		gbShirtSleeve = GetGSShirtSleeve()

		Select Case udtStyleText.UStyle
			Case "Fitting Top"

				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				' Two separate Ifs are used instead of If/Else, so the second test reads the
				' global again after the first call. With the flag True this path runs only the
				' shirt-sleeve routine. With it False, the seams are sewn and then set-in sleeves
				' are added.
				If gbShirtSleeve Then modGSFitGarmentSteps.SewFitGarmentsShirtSleeves(sBodyText)
				If gbShirtSleeve = False Then
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentsSetInSleeves(sBodyText)
				End If

			' The leotard has no darts step and finishes with elastic leg openings from
			' modGSPanties.
			Case "Fitting Leotard"

				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentsShirtSleeves(sBodyText)
				modGSPanties.SewElasticLegs(sBodyText)

			Case "Fitting Pants"

				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)


			' Unlike the other skirt cases in this module, this one puts the zipper step after the
			' side seams instead of before them.
			Case "Fitting Skirt"

				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)

		End Select
	End Sub

	''' <summary>
	''' PMK version. Here the darts, zipper and waistband steps depend on udtStyle fields instead of
	''' being fixed for each style.
	''' </summary>
	Friend Sub PMKFitGarmentGuide(ByRef sBodyText As String)
		PMKFitGarmentsIntro(sBodyText)
		' Sets the global to True instead of asking GetGSShirtSleeve, so the shirt-sleeve call
		' below is the one taken for kid's tops.
		gbShirtSleeve = True   '' currently set to demand sewing ss on kid's tops

		Select Case udtStyleText.UStyle
			Case "Fitting Top"
				' Adds the darts step only when FDarts is positive; zero or a negative value skips
				' it.
				If udtStyle.FDarts > 0 Then modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				If gbShirtSleeve Then modGSFitGarmentSteps.SewFitGarmentsShirtSleeves(sBodyText)
				If gbShirtSleeve = False Then
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentsSetInSleeves(sBodyText)
				End If

			' Kid's pants always get their center seams, whatever LWaist holds; only the later
			' steps depend on it.
			Case "Fitting Pants"
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				' An LWaist of exactly 1 selects a zipper plus a sewn waistband. Any other value,
				' such as 0 or 2, skips the zipper and finishes with an elastic waist from
				' modGSWaistlines.
				If udtStyle.LWaist = 1 Then
					modGSClosures.InsertZippers(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)
				Else
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSWaistlines.SewElasticWaist(sBodyText)
				End If

			Case "Fitting Skirt"
				' Same LWaist split as the pants, except that here the center seams are sewn only
				' on the waistband path.
				If udtStyle.LWaist = 1 Then
					modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
					modGSClosures.InsertZippers(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)
				Else
					' The elastic-waist skirt has no center-seam or zipper step and goes straight
					' to the seams.
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSWaistlines.SewElasticWaist(sBodyText)
				End If

		End Select
	End Sub

	''' <summary>
	''' PMT version. It never calls GetGSShirtSleeve, and only the shirt case writes gbShirtSleeve,
	''' so the other cases leave the flag at whatever value it already held.
	''' </summary>
	Friend Sub PMTFitGarmentGuide(ByRef sBodyText As String)
		PMTFitGarmentsIntro(sBodyText)

		Select Case udtStyleText.UStyle
			Case "Fitting Shirt"

				' The flag is set before the step calls, so any routine that reads gbShirtSleeve
				' while this shirt is built sees True.
				gbShirtSleeve = True
				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentsShirtSleeves(sBodyText)

			Case "Fitting Pants"

				modGSFitGarmentSteps.SewFitGarmentDarts(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)

			' This leotard sequence has a seams step between the sleeves and the elastic legs,
			' which the PMC and PMV leotard cases lack.
			Case "Fitting Leotard"

				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentsShirtSleeves(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
				modGSPanties.SewElasticLegs(sBodyText)

		End Select
	End Sub

	''' <summary>
	''' PMV version. The bra style hands its whole step sequence to modGSBras, and the pants use the
	''' same LWaist split as the PMK pants.
	''' </summary>
	Friend Sub PMVFitGarmentGuide(ByRef sBodyText As String)
		PMVFitGarmentsIntro(sBodyText)
		' Read once before the Select, as in PMCFitGarmentGuide, and kept in the global.
		gbShirtSleeve = GetGSShirtSleeve()

		Select Case udtStyleText.UStyle
			Case "Fitting Bra"
				' This one call stands in for all the dart, seam and zipper steps used by the
				' other styles.
				modGSBras.SewFittingBra(sBodyText)

			Case "Fitting Leotard"

				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				modGSFitGarmentSteps.SewFitGarmentsShirtSleeves(sBodyText)
				modGSPanties.SewElasticLegs(sBodyText)

			' Unlike the PMC top, this top has no darts step.
			Case "Fitting Top"

				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				modGSClosures.InsertZippers(sBodyText)
				If gbShirtSleeve Then modGSFitGarmentSteps.SewFitGarmentsShirtSleeves(sBodyText)
				If gbShirtSleeve = False Then
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentsSetInSleeves(sBodyText)
				End If

			Case "Fitting Pants"
				modGSFitGarmentSteps.SewFitGarmentCenterSeams(sBodyText)
				' An LWaist of 1 gives zipper, seams and waistband; any other value gives seams
				' and an elastic waist, with no zipper.
				If udtStyle.LWaist = 1 Then
					modGSClosures.InsertZippers(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSFitGarmentSteps.SewFitGarmentWaistband(sBodyText)
				Else
					modGSFitGarmentSteps.SewFitGarmentSeams(sBodyText)
					modGSWaistlines.SewElasticWaist(sBodyText)
				End If

		End Select
	End Sub

	''' <summary>
	''' Intro for the PMB guide. In order, it raises the step counter, places a divider, writes the
	''' title, opens a bullet row, adds the style's bullets and the shared help bullet, closes the
	''' row and places the picture. Bullets are only added between CreateBulletListRowHTML and
	''' EndBulletListRowHTML, so any new bullet must go inside that span.
	''' </summary>
	Friend Sub PMBFitGarmentsIntro(ByRef sBodyText As String)
		' The counter is raised before the title is written, so code that reads giStepCounter
		' while this step is built sees the new number.
		giStepCounter += 1
		sStepTitle = "Fit Garments"
		' Unlike the calls that follow, this one receives no sBodyText.
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		' sColSpan is the only column span used by the intros in this module.
		CreateBulletListRowHTML(sColSpan, sBodyText)

		' Also matches "Bodice Sloper" and "Strapless Bodice", which have no step case in
		' PMBFitGarmentGuide; any other style gets only the closing help bullet.
		Select Case udtStyleText.UStyle
			Case "Fitting Dress", "Bodice Sloper"
				' Most bullets take their arrow color from GetArrowColor, while a few fix it as
				' gold, green or gray.
				AppendBulletItemHTMLArrow(GetArrowColor(), "It Is critical that you mark the balance lines on the fabric before sewing.  Draw the bust line across the bodice, the waist line across the waist, the hip line across the skirt, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance And without a hem allowance on the sleeve And skirt.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				' Chr(34) puts double quotes around the class name, which gives
				' class="txt-dkgraybold" in the HTML span.
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
			Case "Strapless Bodice", "Strapless Fitting Dress"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the bust line across the bodice, the waist line across the waist, and the hip line across the skirt as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the skirt.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)

			Case "Fitting Pants"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line and knee line across the pants as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The pants fit garment drafts without a hem allowance.", sBodyText)
				AppendBulletItemHTMLArrow("green", "The waistband <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the pants fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)

			Case "Fitting Skirt"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line across the skirt as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a hem allowance on the skirt.", sBodyText)
				AppendBulletItemHTMLArrow("green", "The waistband <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the skirt fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
		End Select
		' Added after the Select for every style, unmatched ones included, so the list always has
		' at least this bullet.
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the Program Help Guide for additional details on measurements and evaluation of your fitting garments.", sBodyText)
		' The row is closed before the picture is placed, which keeps the image outside the bullet
		' list.
		EndBulletListRowHTML(sBodyText)
		' The picture is chosen from the same UStyle that picked the bullets above.
		FitGarmentPics()
	End Sub

	''' <summary>
	''' Intro for the PMC guide. It has the same structure as PMBFitGarmentsIntro, with its own
	''' bullet text for each style.
	''' </summary>
	Friend Sub PMCFitGarmentsIntro(ByRef sBodyText As String)
		giStepCounter += 1
		sStepTitle = "Fit Garments"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)

		Select Case udtStyleText.UStyle
			Case "Fitting Top"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the chest line across the bodice, the hip line across the skirt, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the sleeve and skirt.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
			' The leotard bullets call for stretch knit fabric and add an elastic-leg bullet that
			' the woven styles lack.
			Case "Fitting Leotard"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the bust line across the bodice, the waist line across the waist, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the sleeve.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored stretch knit fabric.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> attach the elastic to the leg openings.", sBodyText)
			Case "Fitting Pants"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line and knee line across the pants as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The pants fit garment drafts without a hem allowance.", sBodyText)
				AppendBulletItemHTMLArrow("green", "The waistband <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the pants fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
			Case "Fitting Skirt"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line across the skirt as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a hem allowance on the skirt.", sBodyText)
				AppendBulletItemHTMLArrow("green", "The waistband <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the skirt fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
		End Select
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the Program Help Guide for additional details on measurements and evaluation of your fitting garments.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		FitGarmentPics()
	End Sub

	''' <summary>
	''' Intro for the PMK guide, with the same open, fill, close and picture sequence as the other
	''' intros.
	''' </summary>
	Friend Sub PMKFitGarmentsIntro(ByRef sBodyText As String)
		giStepCounter += 1
		sStepTitle = "Fit Garments"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)

		Select Case udtStyleText.UStyle
			Case "Fitting Top"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the bust line across the bodice, the hip line across the skirt, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the sleeve and skirt.", sBodyText)
				' Kid's tops allow woven fabric or a stable knit, where the other top and shirt
				' intros ask for woven fabric with no stretch.
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric or stable knit.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)

			' The pants and skirt bullets here stop at the hem note; no waistband or zipper bullet
			' is added.
			Case "Fitting Pants"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line and knee line across the pants as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The pants fit garment drafts without a hem allowance.", sBodyText)

			Case "Fitting Skirt"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line across the skirt as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a hem allowance on the skirt.", sBodyText)
		End Select
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the Program Help Guide for additional details on measurements and evaluation of your fitting garments.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		FitGarmentPics()
	End Sub

	''' <summary>
	''' Intro for the PMT guide, with cases for shirt, pants and leotard.
	''' </summary>
	Friend Sub PMTFitGarmentsIntro(ByRef sBodyText As String)
		giStepCounter += 1
		sStepTitle = "Fit Garments"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)

		Select Case udtStyleText.UStyle
			Case "Fitting Shirt"
				' The shirt bullet names a chest line, as the PMC top does, where the PMB and PMV
				' versions name a bust line.
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the chest line across the shirt, the hip line across the shirt, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the sleeve and skirt.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)

			Case "Fitting Pants"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line and knee line across the pants as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The pants fit garment drafts without a hem allowance.", sBodyText)
				AppendBulletItemHTMLArrow("green", "The waistband <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the pants fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)

			Case "Fitting Leotard"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the bust line across the bodice, the waist line across the waist, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the sleeve.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored stretch knit fabric.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> attach the elastic to the leg openings.", sBodyText)
		End Select
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the Program Help Guide for additional details on measurements and evaluation of your fitting garments.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		FitGarmentPics()

	End Sub

	''' <summary>
	''' Intro for the PMV guide. The bra case adds only a fabric bullet before the shared help
	''' bullet.
	''' </summary>
	Friend Sub PMVFitGarmentsIntro(ByRef sBodyText As String)
		giStepCounter += 1
		sStepTitle = "Fit Garments"
		InsertImageDivider()
		InsertStepTitleHTML(sStepTitle, sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)

		Select Case udtStyleText.UStyle
			Case "Fitting Top"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the bust line across the bodice, the hip line across the skirt, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the sleeve and skirt.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)

			Case "Fitting Pants"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the hip line and knee line across the pants as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The pants fit garment drafts without a hem allowance.", sBodyText)

			Case "Fitting Leotard"
				AppendBulletItemHTMLArrow(GetArrowColor(), "It is critical that you mark the balance lines on the fabric before sewing.  Draw the bust line across the bodice, the waist line across the waist, and the biceps line across the sleeve as shown on the printed patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "The fit garments draft without a neckline seam allowance and without a hem allowance on the sleeve.", sBodyText)
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored stretch knit fabric.", sBodyText)
				AppendBulletItemHTMLArrow("green", "Use a dark colored marker to mark the location of the bust point on the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow("gray", "The sleeves <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must be sewn</span> to the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> insert a zipper in the fit garment.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">must</span> attach the elastic to the leg openings.", sBodyText)
			' The bra gets a single fabric bullet, with no balance-line, zipper or sleeve bullets.
			Case "Fitting Bra"
				AppendBulletItemHTMLArrow("gold", "Sew the fit garment from PLAIN light-colored woven fabric with no stretch.", sBodyText)
		End Select
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the Program Help Guide for additional details on measurements and evaluation of your fitting garments.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		FitGarmentPics()
	End Sub

	''' <summary>
	''' Chooses the guide picture for the current style and places it with an empty caption. Every
	''' file sits in the FITGARMENTS folder under udtImagePath.GuideSheets, and the two are joined
	''' by plain concatenation, so that path must end in a separator.
	''' </summary>
	Private Sub FitGarmentPics()

		Select Case udtStyleText.UStyle

			Case "Fitting Dress"
				sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittingDress.png"

			Case "Fitting Shirt"
				sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittingShirt.png"

			Case "Fitting Top"
				' For a top, a ProgramFlag of 2 shows the shirt picture; any other value shows
				' FittingTop.png.
				Select Case udtGlobal.ProgramFlag
					Case Is = 2
						sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittingShirt.png"
					Case Else
						sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittingTop.png"
				End Select
			Case "Fitting Leotard"
				sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittingLeotard.png"

			Case "Strapless Fitting Dress"
				sImageName = udtImagePath.GuideSheets & "FITGARMENTS\StraplessDress.png"

			Case "Fitting Pants"
				Select Case udtGlobal.ProgramFlag
					' A ProgramFlag of 4 or 5 selects the knit pants picture, so flag 5 gives
					' KnitFittingPants.png; any other value gives FittingPants.png.
					Case 4, 5
						sImageName = udtImagePath.GuideSheets & "FITGARMENTS\KnitFittingPants.png"
					Case Else
						sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittingPants.png"
				End Select

			Case "Fitting Skirt"
				' Same flag rule as the pants: 4 or 5 selects KnitFittingSkirt.png, and anything
				' else selects FittingSkirt.png.
				Select Case udtGlobal.ProgramFlag
					Case 4, 5
						sImageName = udtImagePath.GuideSheets & "FITGARMENTS\KnitFittingSkirt.png"
					Case Else
						sImageName = udtImagePath.GuideSheets & "FITGARMENTS\FittingSkirt.png"
				End Select

			Case Else
				' No picture exists for this style, so none is placed.
				Exit Sub

		End Select
		' Reached only after a case has set sImageName, so the placed path always belongs to the
		' current style.
		PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
	End Sub

End Module
