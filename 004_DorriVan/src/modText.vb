Option Strict Off
Option Explicit On

Imports DorriVan.modConvertXData
Imports DorriVan.modLayerConstants
Friend Module modText
	
	Private bReturnVal As Boolean
	
	'9-4-2009
	Private ReadOnly dTextHeight As Double = (modStructures.udtText.TextHeight / 2.0) '2/17/06
	
	
	''' <summary>
	''' Each following line is placed TextHeight plus half TextHeight lower, so a 0.25 height gives
	''' a 0.375 step.
	''' </summary>
	Friend Sub DrawStyleText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
		Dim sText As String
		
		' Draws only when release mode or separate pieces is on; with both off it does nothing.
		If (Not gbReleaseMode) And (Not gbSeparatePieces) Then Exit Sub
		
		'print style text to the garment specified
		If udtText.PrintText = True Then 'text is on
			
			'set the layer
			gActiveCAD.SetLayer(-1, lLayerNum)
			
			'set the color
			gActiveCAD.SetColor(-1, colText)
			
			'set the text font and its height
			gActiveCAD.SetTextFont(-1, udtText.FontName)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
			
			'2/16/06 no more widget
			sText = "Pattern: " & gsPieceName
			' Last must run right after this call so that the handle it returns is the Pattern
			' line and the XData lands on it.
			AddTextBP(dpP0, sText)
			
			'set the pattern name XDATA
			bReturnVal = gActiveCAD.Last(glEHandle0)
			SetPatternNameXData(glEHandle0)
			
			
			'set the xdata to the entity
			SetBodySideXData(glEHandle0, giBodySideXData)
			
			' The value is reset after use, so later labels get 207 unless the caller sets
			' giBodySideXData again.
			giBodySideXData = 207
			
			'add the chart
			If giGarmentType <> GarmentTypes.eOrdinaryMensPants Then
				
				'print the chart name
				sText = "Chart: " & gsFirstName & " " & gsLastName
				
				'move down
				dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
				
				'print the chart
				AddTextBP(dpP0, sText)
				
			End If
			
			'3/29/06 no more Style Lines widget
			'print the style name if it is not blank
			If udtStyle.StyleName <> "" Then
				
				'print the style name
				dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
				' Chart and style lines are skipped rather than left blank, so the lines below
				' move up with no gap.
				sText = "Style: " & udtStyle.StyleName
				
				'print the style
				AddTextBP(dpP0, sText)
				
			End If
			
			'!!!!!!!! THIS IS A TEMPLATE !!!!!!!!!
			
			'NOTE:  If you print Style without a company name just print style no. and style name, then one line the PRoper info for the style!!!!!!!!
			
			'2/28/08 print date of pattern
			sText = "Date: " & Today
			'move down
			dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
			
			'print the date
			AddTextBP(dpP0, sText)
			
			'6/10/16 this  helps with split down patterns
			sText = "Program: " & udtGlobal.Program
			'move down
			dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
			' After this line the position drops 0.5, and DrawCopyrightText drops another 0.5, so
			' the company name sits 1.0 below Program.
			AddTextBP(dpP0, sText)
			
			
			'2/16/06
			dpP0.Y = dpP0.Y - 0.5 'kills the widget
			
			
			'add copyright info
			DrawCopyrightText(dpP0, lLayerNum)
			
		End If
	End Sub
	
	''' <summary>
	''' Unlike DrawStyleText this sets no font or height, so the current CAD text settings apply.
	''' </summary>
	Friend Sub DrawText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
		Dim sText As String
		
		If (Not gbReleaseMode) And (Not gbSeparatePieces) Then Exit Sub
		
		'print style text to the garment specified
		If udtText.PrintText = True Then 'text is on
			
			'set the layer
			gActiveCAD.SetLayer(-1, lLayerNum)
			
			'set the color
			gActiveCAD.SetColor(-1, colText)
			
			sText = "Pattern: " & gsPieceName
			AddTextBP(dpP0, sText)
			
			'set the pattern name XDATA
			bReturnVal = gActiveCAD.Last(glEHandle0)
			' Only here is the pattern name XData skipped when Last returns false.
			If bReturnVal = True Then Call SetPatternNameXData(glEHandle0)
			
			'set the xdata to the entity
			SetBodySideXData(glEHandle0, giBodySideXData)
			
			giBodySideXData = 207
			
			
			'add the chart
			If giGarmentType <> GarmentTypes.eOrdinaryMensPants Then
				
				'print the chart name
				sText = "Chart: " & gsFirstName & " " & gsLastName
				
				'move down
				dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
				
				'print the chart
				AddTextBP(dpP0, sText)
				
			End If
			
			'print the style name if it is not blank
			If udtStyle.StyleName <> "" Then
				
				'print the style name
				dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
				sText = "Style: " & udtStyle.StyleName
				
				'print the style
				AddTextBP(dpP0, sText)
				
			End If
			
			'!!!!!!!! THIS IS A TEMPLATE !!!!!!!!!
			
			'NOTE:  If you print Style without a company name just print style no. and style name, then one line the PRoper info for the style!!!!!!!!
			'2/28/08 print date of pattern
			sText = "Date: " & Today
			'move down
			dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
			
			'print the date
			AddTextBP(dpP0, sText)
			
			
		End If
	End Sub
	
	''' <summary>
	''' dAngle is passed to SetTextAngle unconverted, while AddText converts its angle with DEG2RAD
	''' first. Callers must supply the already converted unit.
	''' </summary>
	Friend Sub DrawPlaceOnFoldText(ByVal dpP0 As Point2d, ByVal dAngle As Double)
		Dim sText As String
		
		'2/18/14 PM5417 .2 Text should be .125
		
		If udtText.PrintText = True Then 'text is on
			
			
			'set the text angle
			gActiveCAD.SetTextAngle(-1, dAngle)
			
			gActiveCAD.SetTextHeight(-1, 0.125)
			
			'place on fold text
			sText = "Place On Fold"
			AddTextBP(dpP0, sText)
			
			'reset the text parameters
			gActiveCAD.SetTextAngle(-1, 0.0)
			
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
			
		End If
	End Sub
	
	Friend Sub DrawFoldlineText(ByVal dpP0 As Point2d)
		Dim sText As String
		
		If udtText.PrintText = True Then 'text is on
			
			
			'set the text angle
			gActiveCAD.SetTextAngle(-1, gdRAngle)
			
			gActiveCAD.SetTextHeight(-1, 0.125)
			
			'foldline text
			sText = "Foldline"
			AddTextBP(dpP0, sText)
			
			'reset the text parameters
			gActiveCAD.SetTextAngle(-1, 0.0)
			
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
			
		End If
	End Sub
	
	'    Updated on 4-11-2017
	Friend Sub DrawFoldlineTextWithNumbers(ByVal dpP0 As Point2d, ByVal PieceText As String, ByVal dAngle As Double)
		If udtText.PrintText = True Then
			gActiveCAD.SetTextAngle(-1, dAngle)
			gActiveCAD.SetTextHeight(-1, 0.125)
			AddTextBP(dpP0, PieceText)
			gActiveCAD.SetTextAngle(-1, 0)
			' The height is left at 0.125.
			gActiveCAD.SetTextHeight(-1, 0.125)
		End If
	End Sub
	
	Friend Sub DrawTextToAngle(ByVal dpP0 As Point2d, ByVal dAngle As Double)
		
		If udtText.PrintText = True Then 'text is on
			
			
			'set the text angle
			gActiveCAD.SetTextAngle(-1, dAngle)
			
			gActiveCAD.SetTextHeight(-1, 0.125)
			
			'piece name text
			AddTextBP(dpP0, gsPieceName)
			
			'reset the text parameters
			gActiveCAD.SetTextAngle(-1, 0.0)
			
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
			
		End If
	End Sub
	
	Friend Sub DrawCFText(ByVal dpP0 As Point2d)
		Dim sText As String = ""
		
		If (Not gbReleaseMode) And (Not gbSeparatePieces) Then Exit Sub
		
		If udtText.PrintText = True Then 'text is on
			' Center Front uses gdRAngle and Center Back uses -gdRAngle, so the two labels read in
			' opposite directions.
			gActiveCAD.SetTextAngle(-1, gdRAngle)
			
			gActiveCAD.SetTextHeight(-1, 0.125)
			
			Select Case giGarmentType
				Case GarmentTypes.eResortPants, GarmentTypes.eRiseyPants
					' Only a side zipper or side gusset closure on these pants labels the edge
					' Sideseam. Every other closure, including an empty one, gives Center Front.
					Select Case udtStyleText.LClosure
						Case "Front Zipper", "Zipper Fly", "Button Fly"
							sText = "Center Front"
						Case "Side Zipper", "Side Gusset"
							sText = "Sideseam"
						Case Else
							sText = "Center Front"
					End Select
					
					
				Case Else
					sText = "Center Front"
			End Select
			
			
			'add the text
			AddTextBP(dpP0, sText)
			
			'reset the rotation to zero
			gActiveCAD.SetTextAngle(-1, 0.0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	
	Friend Sub DrawCBText(ByVal dpP0 As Point2d)
		Dim sText As String
		
		If (Not gbReleaseMode) And (Not gbSeparatePieces) Then Exit Sub
		
		If udtText.PrintText = True Then 'text is on
			gActiveCAD.SetTextAngle(-1, -gdRAngle)
			gActiveCAD.SetTextHeight(-1, 0.125)
			
			sText = "Center Back"
			
			'add the text
			AddTextBP(dpP0, sText)
			
			'reset the rotation to zero
			gActiveCAD.SetTextAngle(-1, 0.0)
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
		End If
	End Sub
	
	Friend Sub DrawCopyrightText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
		Dim sText As String
		
		
		'print style text to the garment specified
		If udtText.PrintText = True Then 'text is on
			
			'set the layer
			gActiveCAD.SetLayer(-1, lLayerNum)
			
			'set the color
			gActiveCAD.SetColor(-1, colText)
			
			'set the text height
			gActiveCAD.SetTextHeight(-1, 0.125)
			
			sText = "Example Pattern Company"
			
			'move down .5
			dpP0.Y = dpP0.Y - 0.5
			
			'print the company name
			AddTextBP(dpP0, sText)
			
			sText = "Copyright 1995-Present"
			
			'move down .125
			dpP0.Y = dpP0.Y - 0.125
			
			'print the copyright
			AddTextBP(dpP0, sText)
			
			'reset the text height
			gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
			
			
		End If
	End Sub
	
	''' <summary>
	''' The color is applied to the created entity through its handle after insertion, not set
	''' beforehand.
	''' </summary>
	Friend Sub DrawSingleText(ByRef dpP0 As Point2d, ByVal lLayerNum As Integer)
		Dim lNewText As Long
		
		'set the new text handle
		lNewText = -1
		
		'set the layer
		gActiveCAD.SetLayer(-1, lLayerNum)
		
		'insert the pieces name
		AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
		
		'get the entities handle
		gActiveCAD.Last(lNewText)
		
		'set the current entity
		gActiveCAD.SetCurrentEntity(lNewText)
		
		'set the color
		gActiveCAD.SetColor(lNewText, colText)
		
	End Sub
	
	''' <summary>
	''' dAngle is in degrees. The angle is reset to 0 afterwards but the height is not, so dHeight
	''' stays current.
	''' </summary>
	Friend Sub AddText(ByVal dpP0 As Point2d, ByVal sText As String, ByVal dAngle As Double, ByVal dHeight As Double)
		gActiveCAD.SetTextAngle(-1, DEG2RAD(dAngle))
		gActiveCAD.SetTextHeight(-1, dHeight)
		AddTextBP(dpP0, sText)
		
		gActiveCAD.SetTextAngle(-1, 0.0)
	End Sub
	
	''' <summary>
	''' Only the Pattern and Date lines are drawn. The release mode check is absent and
	''' giBodySideXData is not reset here.
	''' </summary>
	Friend Sub DrawAccessoryText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)
		Dim sText As String
		
		'2/17/06 this routine is for facing and accessory names
		
		'print style text to the garment specified
		If udtText.PrintText = True Then 'text is on
			
			'set the layer
			gActiveCAD.SetLayer(-1, lLayerNum)
			
			'set the color
			gActiveCAD.SetColor(-1, colText)
			
			'2/16/06 no more widget
			sText = "Pattern: " & gsPieceName
			AddTextBP(dpP0, sText)
			
			
			'set the pattern name XDATA
			bReturnVal = gActiveCAD.Last(glEHandle0)
			Call SetPatternNameXData(glEHandle0)
			
			'set the xdata to the entity
			SetBodySideXData(glEHandle0, giBodySideXData)
			
			
			'print the date
			sText = "Date: " & Today
			'move down
			dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
			
			'print the date
			AddTextBP(dpP0, sText)
			
		End If
	End Sub
	
End Module
