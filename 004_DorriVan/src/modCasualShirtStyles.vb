' Drafts front and back bodice outlines for four shirt styles (casual, caftan, oversized and bike)
' by placing points and adding lines and arcs to the active CAD drawing. Each Front routine draws
' on layer 100 in the front colour and ends by calling its matching Back routine. That routine
' draws on layer 104 in the back colour, shifts the back piece with SeparatePieces and stores the
' shift in gdBackXOffset. Center front lies at X = 0, the side waist at Y = 0 and the hem at the
' negative FinLength, while the back is measured from center back at X = -gdBodyWidth. The
' module-level points and sizes are shared scratch state. The casual and oversized backs read the
' front's shoulder length gdFShLth, and the oversized back also reads the front shoulder Y, so the
' front must be drafted first.
Option Explicit On

Module modCasualShirtStyles

	Private FArmDepth, BArmDepth As Point2d
	Private NeckPt As Point2d
	Private ShoulderPt As Point2d
	Private ArmscyeTop As Point2d
	Private dBackExtension As Double
	Private FSideHem As Point2d, BSideHem As Point2d
	Private FSideWaist As Point2d, BSideWaist As Point2d
	Private FExtension As Double, BExtension As Double
	Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d

	''' <summary>
	''' Assigned only by the bike shirt routines; the caftan and oversized routines place their
	''' labels at whatever value it last held, which is zero until a bike shirt is drafted.
	''' </summary>
	Private Depth As Double
	Private FChest As Double, BChest As Double, FWaist As Double, BWaist As Double, FHip As Double, BHip As Double
	Private FinLength As Double, HemAllowance As Double
	Private P0 As Point2d

	''' <summary>
	''' Exceptions from any step, including those raised in CasualShirtBack, which has no handler of
	''' its own, are reported through GeneralError under this method's name.
	''' </summary>
	Friend Sub CasualShirtFront()
		Try

			Call GetShirtFinLength(FinLength, HemAllowance)
			GetChest(FChest, BChest)
			' The side waist sits one front chest width from center front, e.g. FChest 12 gives
			' (-12, 0).
			FSideWaist.X = -FChest
			FSideWaist.Y = 0
			gdFrontWaist = FChest
			OversizedShirtFrontNeckline(FinLength, HemAllowance)
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			' The shoulder point from the neckline routine is pushed 5 further out and levelled
			' with the neck point; the resulting length becomes gdFShLth, which the back reuses.
			gdpFShldPt.X = gdpFShldPt.X - 5
			gdpFShldPt.Y = gdpFNeckPt.Y
			AddLineBP(gdpFNeckPt, gdpFShldPt)
			gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
			' A 10-unit vertical drop from the shoulder end gives the armhole depth, recorded as
			' gdFArmLength and marked with a filled rectangle.
			dpP0.X = gdpFShldPt.X
			dpP0.Y = gdpFShldPt.Y - 10
			AddLineBP(gdpFShldPt, dpP0)
			gdFArmLength = LINELENGTH(gdpFShldPt, dpP0)

			FilledRectangleMarking(dpP0)

			dpP0.X = gdpFShldPt.X
			dpP0.Y = gdpFShldPt.Y - 10
			dpP1.X = FSideWaist.X
			dpP1.Y = 0.25
			' The arc runs from the bottom of the drop through a point 0.25 above waist level at
			' the side X and ends at the side waist.
			AddArcBP(dpP0, dpP1, FSideWaist)

			Call DrawTorsoFront(FSideWaist, ArmscyeTop)
			If udtStyle.Casing Then DrawFrontWaistCasing(FChest)

			dpP0.X = -(FChest - 3)
			dpP0.Y = gdpFShldPt.Y - 4
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)

			' Seams are added only when the garment type is not 5 and a positive seam allowance is
			' set; every routine here uses the same test.
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

			CasualShirtBack()

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

		End Try

	End Sub

	Friend Sub CasualShirtBack()
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		GetShirtFinLength(FinLength, HemAllowance)
		GetChest(FChest, BChest)
		' The back side is measured from center back, e.g. gdBodyWidth 30 and BChest 12 give X =
		' -18.
		BSideWaist.X = -(gdBodyWidth - BChest)
		BSideWaist.Y = 0
		gdBackWaist = BChest

		OversizedShirtBackNeckline(FinLength, HemAllowance)

		gdpBShldPt.Y = gdpBNeckPt.Y
		' The back shoulder is levelled with the back neck, and Locate is then given the front
		' length gdFShLth, so both shoulder seams are built to the same length.
		Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

		AddLineBP(gdpBNeckPt, gdpBShldPt)
		dpP1.X = gdpBShldPt.X
		dpP1.Y = gdpBShldPt.Y - 10
		AddLineBP(gdpBShldPt, dpP1)
		gdBArmLength = LINELENGTH(gdpBShldPt, dpP1)

		' The back marks this point with a filled circle where the front uses a filled rectangle.
		FilledCircleMarking(dpP1)

		dpP0.X = gdpBShldPt.X
		dpP0.Y = gdpBShldPt.Y - 10
		dpP1.X = BSideWaist.X
		dpP1.Y = 0.25
		AddArcBP(dpP0, dpP1, BSideWaist)
		DrawTorsoBack(BSideWaist)
		If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)

		dpP0.X = -(gdBodyWidth - 5)
		' The label height follows the front shoulder point, so the front and back labels share a
		' Y.
		dpP0.Y = gdpFShldPt.Y - 4
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)

		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

		' dpP0 is reused to receive the back offset, which moves layer 104 and is kept in
		' gdBackXOffset.
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub
	Friend Sub CaftanFront()
		Try

			' Quarter hip and quarter chest plus 3, e.g. HipCir 40 with ease 4 gives 44 / 4 + 3 =
			' 14.
			FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
			FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3

			FinLength = -udtSetting.FinLength
			HemAllowance = udtSetting.SeamAll


			Dim dMidDepth As Double = 12
			Dim dSleeveCapExtension As Double
			' The sleeve cap runs horizontally from the neck point by this amount, e.g. FChest 14
			' and NeckWidth 3 give 8.5; a wider neck shortens the cap.
			dSleeveCapExtension = FChest - 2.5 - udtSetting.NeckWidth

			OversizedShirtFrontNeckline(FinLength, HemAllowance)
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			gdpFShldPt.X = gdpFNeckPt.X - dSleeveCapExtension
			gdpFShldPt.Y = gdpFNeckPt.Y
			AddLineBP(gdpFNeckPt, gdpFShldPt)

			' From the cap end the outline drops 12 (dMidDepth), then runs down to 6 above the hem
			' while stepping 0.5 outward.
			dpP1.X = gdpFNeckPt.X - dSleeveCapExtension
			dpP1.Y = gdpFNeckPt.Y - dMidDepth
			AddLineBP(gdpFShldPt, dpP1)

			dpP0.X = gdpFNeckPt.X - dSleeveCapExtension
			dpP0.Y = gdpFNeckPt.Y - dMidDepth

			dpP1.X = gdpFNeckPt.X - dSleeveCapExtension - 0.5
			dpP1.Y = FinLength + 6

			AddLineBP(dpP0, dpP1)

			dpP0.X = gdpFNeckPt.X - dSleeveCapExtension - 0.5
			dpP0.Y = FinLength + 6

			dpP1.X = gdpFNeckPt.X - dSleeveCapExtension - 0.5
			dpP1.Y = FinLength + 5.75

			dpP2.X = -(FHip - 6)
			dpP2.Y = FinLength

			' The arc turns the side into the hem and ends FHip - 6 from center front; the hem
			' then runs straight to X = 0.
			AddArcBP(dpP0, dpP1, dpP2)

			dpP0.X = -(FHip - 6)
			dpP0.Y = FinLength

			dpP1.X = 0
			dpP1.Y = FinLength

			AddLineBP(dpP0, dpP1)

			' The notch sits at the bottom of the 12-unit drop and is drawn 0.25 toward center
			' front.
			dpP0.X = gdpFNeckPt.X - dSleeveCapExtension + 0.25
			dpP0.Y = gdpFNeckPt.Y - dMidDepth

			dpP1.X = gdpFNeckPt.X - dSleeveCapExtension
			dpP1.Y = gdpFNeckPt.Y - dMidDepth

			DrawNotch(dpP0, dpP1)

			dpP0.X = -4
			dpP0.Y = Depth
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

			CaftanBack()

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

		End Try
	End Sub

	Friend Sub CaftanBack()
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' Uses the same formulas as CaftanFront; the offsets are added rather than subtracted
		' because the back grows from center back toward +X.
		BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
		BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3

		FinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll

		Dim dMidDepth As Double = 12
		Dim dSleeveCapExtension As Double
		dSleeveCapExtension = BChest - 2.5 - udtSetting.NeckWidth

		OversizedShirtBackNeckline(FinLength, HemAllowance)

		gdpBShldPt.X = gdpBNeckPt.X + dSleeveCapExtension
		gdpBShldPt.Y = gdpBNeckPt.Y
		AddLineBP(gdpBNeckPt, gdpBShldPt)

		dpP1.X = gdpBNeckPt.X + dSleeveCapExtension
		dpP1.Y = gdpBNeckPt.Y - dMidDepth
		AddLineBP(gdpBShldPt, dpP1)

		dpP0.X = gdpBNeckPt.X + dSleeveCapExtension
		dpP0.Y = gdpBNeckPt.Y - dMidDepth

		dpP1.X = gdpBNeckPt.X + dSleeveCapExtension + 0.5
		dpP1.Y = FinLength + 6

		AddLineBP(dpP0, dpP1)

		dpP0.X = gdpBNeckPt.X + dSleeveCapExtension + 0.5
		dpP0.Y = FinLength + 6

		' The corner arc ends BHip - 6 from center back, and its middle point lies 0.25 beyond
		' that end along the hem.
		dpP1.X = -(gdBodyWidth - (BHip - 5.75))
		dpP1.Y = FinLength

		dpP2.X = -(gdBodyWidth - (BHip - 6))
		dpP2.Y = FinLength

		AddArcBP(dpP0, dpP1, dpP2)


		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength

		dpP1.X = -(gdBodyWidth - (BHip - 6))
		dpP1.Y = FinLength

		AddLineBP(dpP0, dpP1)

		' The back notch sits 0.25 toward center back from the drop point.
		dpP0.X = gdpBNeckPt.X + dSleeveCapExtension - 0.25
		dpP0.Y = gdpBNeckPt.Y - dMidDepth

		dpP1.X = gdpBNeckPt.X + dSleeveCapExtension
		dpP1.Y = gdpBNeckPt.Y - dMidDepth

		DrawNotch(dpP0, dpP1)


		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)

		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)


		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X


	End Sub
	Friend Sub OversizedShirtFront()
		Try

			' Quarter hip without the caftan's +3, which places the side hem at X = -FHip.
			FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
			FinLength = -udtSetting.FinLength
			HemAllowance = udtSetting.SeamAll

			FSideHem.X = -FHip
			FSideHem.Y = FinLength

			Call DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)

			' The shoulder point is located with -6 along the front shoulder line and raised 3; P0
			' is located from it with a further -0.5 and ends the drawn shoulder, whose length
			' becomes gdFShLth.
			Locate(gdpFShldPt, gdpFNeckPt, -6, ShoulderPt)
			ShoulderPt.Y = ShoulderPt.Y + 3

			Locate(ShoulderPt, gdpFNeckPt, -0.5, P0)
			AddLineBP(gdpFNeckPt, P0)
			gdFShLth = LINELENGTH(gdpFNeckPt, P0)

			dpP0.X = 0
			dpP0.Y = 0
			dpP1.X = -20
			dpP1.Y = 0
			' FindInt receives the waist line Y = 0 and the line from the raised shoulder point to
			' the side hem and writes FSideWaist. Locate then shifts that point by -5 along the
			' same line, and the line from P0 to it becomes gdFArmLength.
			Call FindInt(dpP0, dpP1, ShoulderPt, FSideHem, FSideWaist)
			Call Locate(FSideWaist, FSideHem, -5, FSideWaist)
			AddLineBP(FSideWaist, FSideHem)
			AddLineBP(P0, FSideWaist)
			gdFArmLength = LINELENGTH(P0, FSideWaist)

			' Hem shape 4 stops the hem 3 short of center front; every other shape runs it to X =
			' 0.
			Select Case udtStyle.HemShape
				Case 4
					dpP1.X = -3
					dpP1.Y = FinLength
					AddLineBP(FSideHem, dpP1)
				Case Else
					dpP1.X = 0
					dpP1.Y = FinLength
					AddLineBP(FSideHem, dpP1)
			End Select

			FilledRectangleMarking(FSideWaist)

			dpP0.X = -4
			dpP0.Y = Depth
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)
			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

			OversizedShirtBack()


		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

		End Try
	End Sub

	Friend Sub OversizedShirtBack()
		BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
		FinLength = -udtSetting.FinLength
		HemAllowance = udtSetting.SeamAll


		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = FinLength

		Call DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		' The back shoulder is found at gdFShLth from the back neck and dropped to the front
		' shoulder's Y. P0 is then located at gdFShLth toward it, so the back shoulder keeps the
		' front's length at the new slope.
		Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
		ShoulderPt.Y = gdpFShldPt.Y
		Locate(gdpBNeckPt, ShoulderPt, gdFShLth, P0)
		AddLineBP(gdpBNeckPt, P0)

		dpP0.X = -gdBodyWidth
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		' This is the same intersection as on the front, taken along the waist line from center
		' back.
		Call FindInt(dpP0, dpP1, ShoulderPt, BSideHem, BSideWaist)
		Call Locate(BSideWaist, BSideHem, -5, BSideWaist)
		AddLineBP(BSideWaist, BSideHem)
		AddLineBP(P0, BSideWaist)
		gdBArmLength = LINELENGTH(P0, BSideWaist)


		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength
		AddLineBP(dpP0, BSideHem)

		FilledRectangleMarking(BSideWaist)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)
		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)


		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X

	End Sub

	Friend Sub BikeShirtFront()
		Try

			GetShirtFinLength(FinLength, HemAllowance)
			GetExtensions(FExtension, BExtension)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)

			' Depth = Cf - Cb / 3 - 1, e.g. Cf 17 and Cb 18 give 10; the underarm point sits
			' Armdrop below it, one front chest width from center front.
			Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

			FArmDepth.X = -FChest
			FArmDepth.Y = Depth - udtSetting.Armdrop

			DrawNecklineFront(FinLength, udtSetting.SeamAll, 100, colUFront)

			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, colUFront)
			NeckPt.X = gdpFNeckPt.X
			NeckPt.Y = gdpFNeckPt.Y
			ShoulderPt.X = gdpFShldPt.X
			ShoulderPt.Y = gdpFShldPt.Y

			' A positive ShoulderLength raises the shoulder 0.25 before Locate is called with its
			' negative; gdFShLth is then measured from the neck to the result.
			If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
			Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
			gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)
			' The side seam arcs from the underarm through a point 0.5 toward center front at
			' waist level to a point 0.5 away from it at the hem.
			dpP1.X = FArmDepth.X + 0.5
			dpP1.Y = 0
			dpP2.X = FArmDepth.X - 0.5
			dpP2.Y = FinLength
			AddArcBP(FArmDepth, dpP1, dpP2)

			' With no center-front extension the hem is straight; otherwise it curves from center
			' front, lowered by CfExtension, to the side hem. Either way its length goes into
			' gdFHemline.
			If udtSetting.CfExtension = 0 Then
				dpP0.X = FArmDepth.X - 0.5
				dpP0.Y = FinLength
				dpP1.X = 0
				dpP1.Y = FinLength
				AddLineBP(dpP0, dpP1)
				gdFHemline = LINELENGTH(dpP0, dpP1)
			Else
				dpP0.X = 0
				dpP0.Y = FinLength - udtSetting.CfExtension
				dpP1.X = -0.25
				dpP1.Y = FinLength - udtSetting.CfExtension
				dpP2.X = FArmDepth.X - 0.5
				dpP2.Y = FinLength
				AddArcBP(dpP0, dpP1, dpP2)
				gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
			End If

			If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

			dpP0.X = -4
			dpP0.Y = Depth
			gsPieceName = "Front"
			Call DrawStyleText(dpP0, 100)

			BikeShirtBack()

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

		End Try
	End Sub

	Friend Sub BikeShirtBack()
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		GetShirtFinLength(FinLength, HemAllowance)
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)

		' Recomputed with the front's formula so the back underarm sits at the same height.
		Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = Depth - udtSetting.Armdrop

		DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)

		Dim BTapeRef As Point2d
		BTapeRef.X = gdpBNeckPt.X
		BTapeRef.Y = gdpBNeckPt.Y
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y

		DrawBackShoulderLine(BTapeRef, ShoulderPt)
		' BTapeRef holds the back neck point.
		DrawBackArmhole(BTapeRef, ShoulderPt, BArmDepth)
		' The back side arc leans 0.5 toward center back at the waist and ends 0.25 toward the
		' side at the hem.
		dpP1.X = BArmDepth.X - 0.5
		dpP1.Y = 0
		dpP2.X = BArmDepth.X + 0.25
		dpP2.Y = FinLength
		AddArcBP(BArmDepth, dpP1, dpP2)
		' P0 is located on that arc by LocatePtArc with 4; only its X is used below, for the
		' bottom corner of the back extension.
		LocatePtArc(dpP2, dpP1, BArmDepth, 4, P0)

		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength - 3
		dpP1.X = BArmDepth.X
		dpP1.Y = FinLength - 3
		DrawHemline(dpP0, dpP1)

		' The back runs dBackExtension (10) below the front hem, e.g. FinLength -26 gives a bottom
		' edge at -36, and the center back line ends a further SeamAll lower.
		dBackExtension = 10
		dpP0.X = -gdBodyWidth
		dpP0.Y = FinLength
		dpP1.X = -gdBodyWidth
		dpP1.Y = FinLength - dBackExtension - udtSetting.SeamAll
		DrawCB(dpP0, dpP1)

		' Below the hem the side runs in segments: from the hem point 0.25 in to the underarm X 3
		' lower, back out 0.25 at 6 lower, then to P0's X at the bottom edge. From there the
		' bottom runs across to center back.
		dpP0.X = BArmDepth.X + 0.25
		dpP0.Y = FinLength
		dpP1.X = BArmDepth.X
		dpP1.Y = FinLength - 3
		AddLineBP(dpP0, dpP1)
		RectangleMarking(dpP0)


		dpP0.X = BArmDepth.X
		dpP0.Y = FinLength - 3
		dpP1.X = BArmDepth.X + 0.25
		dpP1.Y = FinLength - 6
		AddLineBP(dpP0, dpP1)
		dpP0.X = BArmDepth.X + 0.25
		dpP0.Y = FinLength - 6
		dpP1.X = P0.X
		dpP1.Y = FinLength - dBackExtension
		AddLineBP(dpP0, dpP1)
		dpP0.X = P0.X
		dpP0.Y = FinLength - dBackExtension
		dpP1.X = -gdBodyWidth
		dpP1.Y = FinLength - dBackExtension
		AddLineBP(dpP0, dpP1)

		If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = Depth
		gsPieceName = "Back"
		Call DrawText(dpP0, 104)

		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(104, dpP0)
		gdBackXOffset = dpP0.X


	End Sub

End Module
