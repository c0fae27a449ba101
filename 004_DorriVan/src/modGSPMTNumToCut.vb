''' <summary>
''' Builds the pattern-making sections of a guide sheet into the caller's sBodyText, which every
''' method takes by reference and hands on to the HTML helper routines. FillGSPMTArrays and
''' GetPMTNumToCut both branch on the global giGarmentType. GetPMTNumToCut writes a "Patterns to
''' Cut" heading and then calls one per-type method, which picks pieces from the style globals
''' udtStyle and udtStyleText. It then always calls GetPMTNotions, which scales values from udtMeas
''' and udtSetting by udtGlobal.dUnits to get zipper, button and elastic lines. Each bullet list is
''' opened with CreateBulletListRowHTML and closed with EndBulletListRowHTML before the next section
''' begins, so sections appear in call order.
''' </summary>
Module modGSPMTNumToCut
	'Code Revision Date: 04/04/2024
	'Code Revision: 13.1.0
	Private ReadOnly sColSpan as String = "3"
	
	''' <summary>
	''' Routes the step instructions by giGarmentType. For types 2, 4 and 5 a steps array fill runs
	''' first and its matching guide writer runs next, with leotards taking their own pair. Types 1
	''' and 9 go straight to a guide writer, and any other type value writes nothing here.
	''' </summary>
	Friend Sub FillGSPMTArrays(ByRef sBodyText as String)
		'Code Revision: 13.1.0
		'Building Array of Pattern Making and Fitting Instructions for each step
		Select Case giGarmentType
		Case 1
			PMTFitGarmentGuide(sBodyText)
		Case 2, 4, 5
			' The test is an exact match on the style text, so any type 2, 4 or 5 style not named
			' exactly "Leotard" takes the top steps pair.
			If udtStyleText.UStyle = "Leotard" Then
				FillLeotardStepsArray()
				LeotardGuideSheetSteps(sBodyText)
			Else
				FillTopStepsArray()
				SheathGuideSheetSteps(sBodyText)
			End If 
			
		Case 6
			FillPantsStepsArray()
			PantGuideSheetSteps(sBodyText)
		Case 9
			PMTAccessoriesGarmentGuide(sBodyText)
		End Select
		
	End Sub
	
	''' <summary>
	''' Writes the whole cutting section in a fixed order: divider, heading, the piece list for the
	''' current garment type, then notions. A type with no case here, such as 3, 7 or 8, still gets
	''' the heading, followed only by whatever GetPMTNotions adds.
	''' </summary>
	Friend Sub GetPMTNumToCut(ByRef sBodyText as String)
		'Code Revision: 13.1.0
		Dim sTitle As String
		
		' The divider is written before the heading, the same order GetPMTNotions uses for its
		' Notions section.
		InsertImageDivider()
		sTitle = "Patterns to Cut"
		InsertGSHeadingHTML(sTitle, sBodyText)
		
		Select Case giGarmentType
		Case 1
			GetPMTSlopersNumToCut(sBodyText)
		Case 2
			GetPMTShirtsNumToCut(sBodyText)
		Case 4
			GetPMTJacketsNumToCut(sBodyText)
		Case 5
			GetPMTJumpsuitsNumToCut(sBodyText)
		Case 6
			GetPMTPantsNumToCut(sBodyText)
		Case 9
			GetPMTAccessoriesNumToCut(sBodyText)
		End Select
		
		'Add Notions info
		GetPMTNotions(sBodyText)
	End Sub
	
	''' <summary>
	''' Decides which notions apply, derives their lengths and writes a Notions list only when
	''' something qualifies. iNotions is a selector, not a count: 1 takes the zipper path and 2 the
	''' button path. Elastic is tracked separately in bShowElastic, and only the type 6 branch can
	''' set it. The elastic cutting pieces at the end are written whether or not a Notions list
	''' appeared.
	''' </summary>
	Friend Sub GetPMTNotions(ByRef sBodyText As String)
		'Code Revision: 13.1.0
		Dim sTitle As String
		Dim iNotions As Integer
		' The three zipper lengths start at 0, and each is set only by the branch that applies.
		' The printing code skips any still at 0, so only the lengths that were actually derived
		' are listed.
		Dim iZipperLength As Integer
		Dim iFZipperLength As Integer
		Dim iBZipperLength As Integer
		Dim bShowElastic As Boolean
		Dim iElasticLength As Double
		
		'check if the garment from the loaded measurements has a zipper or not
		Select Case giGarmentType
		Case 1
			Select Case udtStyleText.UStyle
			Case "Fitting Shirt"
				' The Fitting Shirt back zipper is Cb plus HipDepth. For example, Cb 16 and
				' HipDepth 8 at dUnits 1 give CInt(24) = 24.
				iBZipperLength = CInt((udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits)
			Case "Fitting Pants"
				' The Fitting Pants zipper is HipDepth minus CbDrop. For example, HipDepth 9 and
				' CbDrop 1 at dUnits 1 give 8.
				iZipperLength = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
			End Select 
			iNotions = 1
		' UClosure is read first and BClosure second. When the BClosure branch matches, it
		' overwrites iNotions, so the back choice wins. For example, UClosure 2 with BClosure 1
		' ends at 1 and lists the back zipper, not the button size. A BClosure outside 1 and 3
		' leaves the front result in place.
		Case 2, 4, 5
			'Closure is Back or Center Front
			Select Case udtStyle.UClosure
			Case 3 'Center Front
				' The front zipper is Cf minus FNeckDepth plus HipDepth. For example, Cf 15,
				' FNeckDepth 3 and HipDepth 8 at dUnits 1 give 20. CInt is applied once, after
				' scaling, so fractions survive until the final rounding.
				iFZipperLength = CInt((udtMeas.Cf - udtSetting.FNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
				iNotions = 1
			Case 1, 2, 4, 5
				iNotions = 2
			Case Else
				iNotions = 0
			End Select
			
			Select Case udtStyle.BClosure
			Case 1 'Center Back
				' The back zipper covers the Cb length below BNeckDepth plus hip depth, rounded
				' once after unit conversion. VB's CInt rounds halves to even: Cb 16.6,
				' BNeckDepth 0.1 and HipDepth 8 with dUnits 1 give 24.5, which becomes 24.
				iBZipperLength = CInt((udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
				iNotions = 1
			Case 3
				iNotions = 2
			End Select
		Case 6
			' Lower-garment zippers use HipDepth minus a drop setting chosen by LClosure: CfDrop
			' for 3 and 8, SsDrop for 7, CbDrop for 6. For example, HipDepth 9 and SsDrop 1.5 at
			' dUnits 1 give CInt(7.5) = 8, because CInt rounds halves to even.
			Select Case udtStyle.LClosure
			Case 3, 8
				iZipperLength = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
				iNotions = 1
			Case 7
				iZipperLength = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
				iNotions = 1
			Case 6
				iZipperLength = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
				iNotions = 1
			' With no zipper closure, only the "Sailor" lower style takes the button path
			' (iNotions 2); every other style lists no closure notion.
			Case Else
				Select Case udtStyleText.LStyle
				Case "Sailor"
					iNotions = 2
				Case Else
					iNotions = 0
				End Select
			End Select
			
			' Elastic is shown for waist styles 3, 4 and 5, except "Dojo Pants". Any other waist
			' value leaves bShowElastic False.
			Select Case udtStyle.LWaist
			Case 3, 4, 5
				Select Case udtStyleText.LStyle
				Case "Dojo Pants"
					bShowElastic = False
				Case Else
					bShowElastic = True
				End Select
			Case Else
				bShowElastic = False
			End Select
		End Select
		
		' With iNotions 0 and no elastic no Notions heading or list is written at all. Garment type
		' 9 never sets iNotions, so accessories get no Notions section and list their notions with
		' the pieces instead.
		If iNotions > 0 OrElse bShowElastic Then 'Create Notions
			InsertImageDivider()
			sTitle = "Notions"
			InsertGSHeadingHTML(sTitle, sBodyText)
			' The list opened here stays open through the zipper, button and elastic lines and is
			' closed once after the elastic block, so all of these items share one list.
			CreateBulletListRowHTML(sColSpan, sBodyText)
			
			Select Case iNotions
			Case 1
				' ZipperType 3 replaces every computed length with a note to measure the seam.
				' Garment types 6 and 8 skip the extra hint about garments longer than hip depth.
				If udtSetting.ZipperType = 3 Then
					Call AppendBulletItemHTMLArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
					Select Case giGarmentType
					Case 6, 8
					Case Else
						Call AppendBulletItemHTMLArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
					End Select
				Else
					' An Integer used as a condition is True for any nonzero value, so a length
					' that was never set, or that rounded to 0, gets no line.
					If iZipperLength Then
						Call AppendBulletItemHTMLArrow("gold", "Zipper Length:  " & CStr(iZipperLength) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
					End If 
					If iFZipperLength Then
						Call AppendBulletItemHTMLArrow("gold", "Front Zipper Length:  " & CStr(iFZipperLength) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
					End If 
					If iBZipperLength Then
						Call AppendBulletItemHTMLArrow("gold", "Back Zipper Length:  " & CStr(iBZipperLength) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
					End If 
				End If 
				' These lower-style extras sit inside the iNotions 1 case, so they appear only
				' when some closure chose the zipper path.
				Select Case udtStyleText.LStyle
				Case "Convertible"
					' Convertible zippers are sized from the two hemline globals, reusing
					' iZipperLength after its own line has already been written. For example,
					' gdFHemline 10 and gdBHemline 12 at dUnits 1 give 22.
					iZipperLength = CInt((gdFHemline + gdBHemline) * udtGlobal.dUnits)
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Two Separating Zippers - Length:  " & CStr(iZipperLength) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
				Case "Sailor"
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Buttons or snaps, as desired", sBodyText)
				End Select 
			Case 2
				' On the button path, "Overalls" lists buttons, a size and strap fasteners, and a
				' "Sailor" lower style lists only buttons or snaps. Anything else lists only the
				' size, which is ButtonWidth times dUnits passed through RoundNum.
				Select Case udtStyleText.UStyle
				Case "Overalls"
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Buttons or snaps, as desired", sBodyText)
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Button Size:  " & RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
					Call AppendBulletItemHTMLArrow(GetArrowColor, "2 Bar fasteners or hook and loop tape for straps", sBodyText)
				Case Else
					If udtStyleText.LStyle = "Sailor" Then
						Call AppendBulletItemHTMLArrow(GetArrowColor, "Buttons or snaps, as desired", sBodyText)
					Else
						Call AppendBulletItemHTMLArrow(GetArrowColor, "Button Size:  " & RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
					End If 
				End Select 
			Case 3
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Separating zipper or hook and eye tape or grommets and cording for lacing", sBodyText)
			Case 4
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Single fold bias tape (purchased or cut from fashion fabric) or grosgrain ribbon for elastic casing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Elastic for peasant neckline", sBodyText)
			End Select 
			
			'show elastic
			If bShowElastic = True Then
				' Elastic length depends on udtGlobal.iUnits. For 0, WaistCir is divided by 12 and
				' then by 3 and printed as yards, with WaistbandWidth unscaled; WaistCir 36 gives
				' 1, and WaistCir 30 gives 0.8333 before RoundNum. For 1, WaistCir and
				' WaistbandWidth are both scaled by dUnits and printed as cms. Any other iUnits
				' value adds no elastic line, but the list is still closed.
				Select Case udtGlobal.iUnits
				Case 0
					iElasticLength = RoundNum(udtMeas.WaistCir / 12 / 3)
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Elastic:  " & CStr(iElasticLength) & " yds of " & CStr(udtSetting.WaistbandWidth) & " ins wide elastic ", sBodyText)
				Case 1
					iElasticLength = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits)
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Elastic:  " & CStr(iElasticLength) & " cms of " & CStr(RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits)) & " cms wide elastic ", sBodyText)
				End Select 
			End If 
			EndBulletListRowHTML(sBodyText)
		End If 
		
		' Elastic cutting instructions follow the Notions section and do not depend on it. A type
		' 1 "Fitting Leotard", a type 5 "Leotard" whose LeotardLegStyle is not 4, and type 6
		' "Bikini Briefs" get them even when no Notions list was written.
		Select Case giGarmentType
		Case 1
			If udtStyleText.UStyle = "Fitting Leotard" Then
				CutLeotardElastic(sBodyText)
			End If 
		Case 5
			If (udtStyleText.UStyle = "Leotard") And (udtStyle.LeotardLegStyle <> 4) Then
				CutLeotardElastic(sBodyText)
			End If 
		Case 6
			Select Case udtStyleText.LStyle
			Case "Bikini Briefs"
				CutPantyElastic(sBodyText)
			End Select 
		End Select 
	End Sub
	
	''' <summary>
	''' Lists the pieces for the three fitting styles of garment type 1. Any other UStyle still
	''' opens and closes an empty list.
	''' </summary>
	Friend Sub GetPMTSlopersNumToCut(ByRef sBodyText As String)
		Call CreateBulletListRowHTML(sColSpan, sBodyText)
		
		'Create Bullet List Items
		Select Case udtStyleText.UStyle
		Case "Fitting Shirt"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Shirt Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Shirt Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Shirt Sleeve: Cut 2", sBodyText)
		Case "Fitting Pants"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Waistband: Cut 1", sBodyText)
		Case "Fitting Leotard"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Sleeve: Cut 2", sBodyText)
		End Select 
		
		Call EndBulletListRowHTML(sBodyText)
	End Sub
	
	''' <summary>
	''' Builds the type 2 piece list from UStyle, adds the peplum pieces and closes the list. Only
	''' then does it call the sleeve, collar, pocket and hemline writers, so their output follows
	''' the closed list. Wherever UClosure or BClosure is tested, 0 generally halves the count by
	''' cutting on the fold, and the peplum front does the same for UClosure 7.
	''' </summary>
	Friend Sub GetPMTShirtsNumToCut(ByRef sBodyText As String)
		Call CreateBulletListRowHTML(sColSpan, sBodyText)
		
		'Create Pattern Pieces bullet List
		Select Case udtStyleText.UStyle
		Case "Formal Vest"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2; Cut 2 lining", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 4", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut 2; Cut 2 interfacing", sBodyText)
		Case "Dress Shirt"
			Select Case udtStyle.UClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			End Select 
			
			Select Case udtStyle.BClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Yoke: Cut 1 on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Yoke: Cut 2", sBodyText)
			End Select 
		Case "Banded Tank"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Armband: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Armband: Cut 2", sBodyText)
		Case "Sweatshirt"
			Select Case udtStyle.UClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			End Select 
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
		Case "Bolero Vest"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 1 on fold", sBodyText)
		Case "Classic Vest"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 1 on fold", sBodyText)
		Case "Hoodie"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Hood: Cut 2", sBodyText)
		Case "Wrap Shirt"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
		Case "Panel Shirt"
			Select Case udtStyle.UClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			End Select 
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)
		' Styles without a case here, including "Peplum", build the bodice from the dart, yoke and
		' back settings. Peplum pieces are then added by the second switch below.
		Case Else
			Select Case udtStyle.UClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			End Select 
			
			' FDarts 1 to 4 add a side front; any other value leaves the front as one piece.
			Select Case udtStyle.FDarts
			Case 1, 2, 3, 4
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
			End Select 
			
			If udtStyle.FYoke = True Then
				Select Case udtStyle.UClosure
				Case 0
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
				Case Else
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
				End Select 
			End If 
			
			' The back comes from two mutually exclusive tests. With BYoke, the back is listed
			' together with its yoke; without BYoke, a plain back is listed unless BDarts is 8. So
			' BDarts 8 without a yoke lists no plain back and relies on the vent pieces below,
			' while BDarts 8 with a yoke lists both.
			If udtStyle.BYoke = True Then
				Select Case udtStyle.BClosure
				Case 0
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2 on fold", sBodyText)
				Case Else
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 4", sBodyText)
				End Select 
			End If 
			
			If udtStyle.BDarts <> 8 AndAlso udtStyle.BYoke = False Then
				Select Case udtStyle.BClosure
				Case 0
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
				Case Else
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
				End Select 
			End If 
			' BDarts 8 and 9 add multi-piece backs, while 5 and 6 add only a side back. Any other
			' value adds nothing here.
			Select Case udtStyle.BDarts
			Case 8 'Vent Back - 5 Piece Back
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Vent Back Overlay - Cut 1 on fold", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Center Back - Cut 1 on fold in mesh", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Center Back - Cut 1 on fold", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2", sBodyText)
			Case 9 'Box Pleat Back
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Pleat Facing - Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Side - Cut 2", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side - Cut 2", sBodyText)
			Case 5, 6
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2", sBodyText)
			End Select 
		End Select 
		
		'Cut Peplum
		Select Case udtStyleText.UStyle
		' A PeplumStyle of "Waistband" replaces the peplum front and back with one waistband cut
		' on the fold. Any other value lists peplum front and back, plus belt pieces only where
		' BeltedFront or BeltedBack is set.
		Case "Peplum"
			Select Case udtStyleText.PeplumStyle
			Case "Waistband"
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1 on fold", sBodyText)
			Case Else
				Select Case udtStyle.UClosure
				Case 0, 7
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Front: Cut 1 on fold", sBodyText)
					If udtStyle.BeltedFront Then
						Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Front: Cut 1 on fold", sBodyText)
					End If 
				Case Else
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Front: Cut 2", sBodyText)
					If udtStyle.BeltedFront Then
						Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Front: Cut 2", sBodyText)
					End If 
				End Select 
				
				Select Case udtStyle.BClosure
				Case 0
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Back: Cut 1 on fold", sBodyText)
					If udtStyle.BeltedBack Then
						Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Back: Cut 1 on fold", sBodyText)
					End If 
				Case Else
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Back: Cut 2", sBodyText)
					If udtStyle.BeltedBack Then
						Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Back: Cut 2", sBodyText)
					End If 
				End Select 
			End Select 
		End Select 
		Call EndBulletListRowHTML(sBodyText)
		
		'Now Get the Sleeve, Collar, Pocket, and Hemline Info
		GetSleevesNumToCut(sBodyText)
		GetCollarsNumToCut(sBodyText)
		GetPocketsNumToCut(sBodyText)
		GetHemlinesNumToCut(sBodyText)
	End Sub
	
	''' <summary>
	''' Same shape as the type 2 writer: a piece list by UStyle, extra hood or slit facing pieces,
	''' close the list, then sleeves, collars, pockets and hemlines. Lining pieces are listed only
	''' when udtStyle.Lining equals 2.
	''' </summary>
	Friend Sub GetPMTJacketsNumToCut(ByRef sBodyText As String)
		Call CreateBulletListRowHTML(sColSpan, sBodyText)
		
		Select Case udtStyleText.UStyle
		Case "Hooded Wrap"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
		Case "Poncho"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Poncho: Cut 2 on fold", sBodyText)
		Case "Bolero"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 1 on fold", sBodyText)
		Case "Panel"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			If udtStyle.Lining = 2 Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 2", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Side Panel: Cut 2", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 1 on fold", sBodyText)
			End If 
		Case "Jeans"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Yoke: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Yoke: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1", sBodyText)
		' For Trench Coat, BKickPleat splits the back into two pieces, and sleeve straps are
		' listed only when SleeveCuff is 0.
		Case "Trench Coat"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			If udtStyle.BKickPleat Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			End If 
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Epaulettes: Cut 4", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 2", sBodyText)
			If udtStyle.SleeveCuff = 0 Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Straps: Cut 2", sBodyText)
			End If 
			If udtStyle.Lining = 2 Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 2", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Side Panel: Cut 2", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 1 on fold", sBodyText)
			End If 
		' In this branch the lining front is listed only when UClosure is not 0. The lining back
		' is always Cut 2 when Lining is 2, whatever BClosure is.
		Case "Peplum", "Tail Coat"
			Select Case udtStyle.UClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
				If udtStyle.Lining = 2 Then
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 2", sBodyText)
				End If 
			End Select 
			
			Select Case udtStyle.FDarts
			Case 1, 2, 3, 4
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
			End Select 
			
			Select Case udtStyle.BClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			End Select 
			If udtStyle.Lining = 2 Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 2", sBodyText)
			End If 
			
			Select Case udtStyle.BDarts
			Case 5, 6
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
			End Select 
			
			' Tail Coat swaps the peplum pieces for optional tails, while the belt lines that
			' follow apply to both styles.
			Select Case udtStyleText.UStyle
			Case "Tail Coat"
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Tails: Cut 2; Cut 2 lining- OPTIONAL", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Front: Cut 2", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Back: Cut 1 on fold", sBodyText)
			End Select 
			
			If udtStyle.BeltedFront Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Front: Cut 2", sBodyText)
			End If 
			If udtStyle.BeltedBack Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Back: Cut 1 on fold", sBodyText)
			End If 
		' Unlisted styles, including "Cape", take the generic bodice here. Unlike the type 2
		' writer, the back is listed once whatever BYoke is, and a yoke back is added beside it
		' when BYoke is set.
		Case Else
			Select Case udtStyle.UClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
				If udtStyle.Lining = 2 Then
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 1 on fold", sBodyText)
				End If 
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
				If udtStyle.Lining = 2 Then
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front: Cut 2", sBodyText)
				End If 
			End Select 
			
			Select Case udtStyle.FDarts
			Case 1, 2, 3, 4
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
			End Select 
			If udtStyle.FYoke Then
				Select Case udtStyle.UClosure
				Case 0
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
				Case Else
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
				End Select 
			End If 
			Select Case udtStyle.BClosure
			Case 0
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
				If udtStyle.Lining = 2 Then
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 1 on fold", sBodyText)
				End If 
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
				If udtStyle.Lining = 2 Then
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back: Cut 2", sBodyText)
				End If 
			End Select 
			Select Case udtStyle.BDarts
			Case 5, 6
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
			End Select 
			If udtStyle.BYoke Then
				Select Case udtStyle.BClosure
				Case 0
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
				Case Else
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
				End Select 
			End If 
		End Select 
		
		' This second pass adds pieces on top of the first switch's output: the hood for "Hooded
		' Wrap" and the slit facing for "Cape".
		Select Case udtStyleText.UStyle
		Case "Hooded Wrap"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Hood: Cut 2", sBodyText)
		Case "Cape"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Slit Facing: Cut 2", sBodyText)
		End Select 
		
		Call EndBulletListRowHTML(sBodyText)
		
		'Now Get the Sleeve, Collar, Pocket, and Hemline info
		GetSleevesNumToCut(sBodyText)
		GetCollarsNumToCut(sBodyText)
		GetPocketsNumToCut(sBodyText)
		GetHemlinesNumToCut(sBodyText)
		
	End Sub
	
	''' <summary>
	''' Writes the type 5 bodice list, then a separate pants list when ULength is set, then the
	''' sleeve, collar, pocket and hemline sections. Outside "Leotard", front and back are always
	''' Cut 2 regardless of closure.
	''' </summary>
	Friend Sub GetPMTJumpsuitsNumToCut(ByRef sBodyText As String)
		Call CreateBulletListRowHTML(sColSpan, sBodyText)
		
		Select Case udtStyleText.UStyle
		Case "Leotard"
			' Leotard fronts split only for UClosure 3 or 14, and backs only for BClosure 1 to 3.
			' Every other value gives a single piece on the fold.
			Select Case udtStyle.UClosure
			Case 3, 14
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			End Select 
			
			Select Case udtStyle.BClosure
			Case 1, 2, 3
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
			End Select 
		Case Else
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			
			Select Case udtStyle.FDarts
			Case 1, 2, 3, 4
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
			End Select 
			
			If udtStyle.FYoke Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
			End If 
			
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Select Case udtStyle.BDarts
			Case 5, 6
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
			End Select 
			
			If udtStyle.BYoke Then
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
			End If 
		End Select 
		
		' Straps for "Overalls" are added after the bodice switch, which handles that style in its
		' Case Else.
		Select Case udtStyleText.UStyle
		Case "Overalls"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 4", sBodyText)
		End Select 
		Call EndBulletListRowHTML(sBodyText)
		
		'Cut pants
		If udtStyle.ULength Then
			' ULength is used as a condition, so any nonzero or True value adds the pants list.
			' That list is written and closed before the sleeve sections start.
			GetPMTJumpsuitPantsNumToCut(sBodyText)
		End If 
		
		'Now Get the Sleeve, Collar, Pocket, and Hemline info
		GetSleevesNumToCut(sBodyText)
		GetCollarsNumToCut(sBodyText)
		GetPocketsNumToCut(sBodyText)
		GetHemlinesNumToCut(sBodyText)
	End Sub
	
	''' <summary>
	''' Writes the pants pieces of a type 5 garment as their own list, keyed on LStyle. "Gored" adds
	''' side front and side back pieces, and a set PantGusset adds a crotch gusset.
	''' </summary>
	Friend Sub GetPMTJumpsuitPantsNumToCut(ByRef sBodyText As String)
		Call CreateBulletListRowHTML(sColSpan, sBodyText)
		
		'Pattern Pieces
		Select Case udtStyleText.LStyle
		Case "Gored"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Side Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
		Case Else
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
		End Select 
		If udtStyle.PantGusset Then
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Gusset: Cut 1", sBodyText)
		End If 
		Call EndBulletListRowHTML(sBodyText)
	End Sub
	
	''' <summary>
	''' The type 6 writer builds one list in four passes: body pieces by LStyle, a fly for LClosure
	''' 9, waistband or facing pieces by LWaist, then gussets. Only the pocket and hemline sections
	''' follow; no sleeve or collar sections are written for this type.
	''' </summary>
	Friend Sub GetPMTPantsNumToCut(ByRef sBodyText As String)
		Call CreateBulletListRowHTML(sColSpan, sBodyText)
		
		'Pattern Pieces
		Select Case udtStyleText.LStyle
		Case "Dojo Pants"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Gusset: Cut 1", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Leg Gusset: Cut 1", sBodyText)
		Case "Boxers"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Back: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
		Case "Stretch Yoke"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
		Case "Sailor"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
		Case "No Sideseam", "Tights"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2", sBodyText)
		Case "Convertible", "Chevron"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 2", sBodyText)
		Case "Panel"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
		Case "Classic Jeans"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Yoke: Cut 2", sBodyText)
		Case "String Bikini"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
		Case "Running Shorts"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1", sBodyText)
		Case Else
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
		End Select 
		
		Select Case udtStyle.LClosure
		Case 9
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining", sBodyText)
		End Select 
		
		' For LWaist 1, 6 and 4, "Sailor" gets a five-piece waist set. Otherwise 1 and 6 give one
		' waistband, with belt loops when BeltLoops is set, and 4 gives split front and back
		' waistbands. Value 8 lists ribbing, and unlisted values add no waist piece.
		Select Case udtStyle.LWaist
		Case 1, 6
			Select Case udtStyleText.LStyle
			Case "Sailor"
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
				If udtStyle.BeltLoops Then
					Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
				End If 
			End Select 
		Case 9, 10
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
		Case 2
			Select Case udtStyleText.LStyle
			Case "Sailor"
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
			End Select 
		Case 5
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)
		Case 4
			Select Case udtStyleText.LStyle
			Case "Sailor"
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
			Case Else
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
				Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2", sBodyText)
			End Select 
		Case 8 'Ribbing
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Ribbing: Cut 1", sBodyText)
		End Select 
		
		'Add Gusset
		Select Case udtStyle.LClosure
		' LClosure 13 is the only value that adds a sideseam gusset. It is independent of the fly
		' test above, which matches only 9.
		Case 13
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Sideseam Gusset: Cut 1", sBodyText)
		End Select 
		
		'Crotch Gusset
		If udtStyle.PantGusset Then
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Gusset: Cut 1", sBodyText)
		End If 
		
		Call EndBulletListRowHTML(sBodyText)
		
		'Now Get the Pocket and Hemline info
		GetPocketsNumToCut(sBodyText)
		GetHemlinesNumToCut(sBodyText)
	End Sub
	
	''' <summary>
	''' Lists the pieces for each accessory UStyle in a single list. Purchased items such as
	''' zippers, ribbon, snaps or hook and loop tape are written as ordinary bullets among the
	''' pieces. An unlisted style yields an empty list, and no further section writers are called
	''' after it is closed.
	''' </summary>
	Friend Sub GetPMTAccessoriesNumToCut(ByRef sBodyText As String)
		Call CreateBulletListRowHTML(sColSpan, sBodyText)
		
		'Create Pattern Pieces bullet List
		Select Case udtStyleText.UStyle
		Case "Sun Hat"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Crown: Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Brim: Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Band: Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
		Case "Rain Hat"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Hood: Cut 1 in fashion fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Band: Cut 1 in fashion fabric", sBodyText)
		Case "Winter Hat"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
		Case "Garment Bag"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Lower Front and Back: Cut 2 on fold of fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Upper Front and Back: Cut 4 of fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Top: Cut 2 of fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Side: Cut 2 of fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Long Zipper", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Short piece of Ribbon, if desired", sBodyText)
		Case "Bottle Carrier"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
		Case "Neck Tie"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Wide End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Narrow End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Tie Facings: Cut 1 each of fashion fabric", sBodyText)
		Case "Bow Tie"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Bow Tie: Cut 4 in fashion fabric, 2 interfacing", sBodyText)
		Case "Tied Bow Tie"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Tied Bow Tie: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Tied Bow Tie Knot: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Tied Bow Tie Neck Bank: Cut 2 of fashion fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "5 small snaps", sBodyText)
		Case "Cummerbund"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Pleated Section: Cut 1 in fashion fabric, 1 interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panels: Cut 2 in fashion fabric, 2 interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Tab, Belt, and Facing: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
		Case "Locker Caddy"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Locker Caddy: Cut 2 fashion fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Ribbon for hangers", sBodyText)
		Case "Chair Caddy"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
		Case "Laptop Case"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
		Case "Laptop Sleeve"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Right and Left Pockets: Cut 4 of fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Hook and Loop tape", sBodyText)
		Case "Gadget Case"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Case Body: Cut 2 of fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Strap: Cut 4 of fabric, 2 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Small piece of Hook and Loop tape", sBodyText)
		Case "Phone/MP3 Case"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
		Case "Armband Case"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Facing: Cut 1; Cut 1 interfacing", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Armband: Cut 2 on fold", sBodyText)
		Case "Laundry Bag"
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
			Call AppendBulletItemHTMLArrow(GetArrowColor, "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
		End Select 
		
		Call EndBulletListRowHTML(sBodyText)
	End Sub
	
End Module
