' Draws pattern markings, seam- and hem-allowance corners, notches and small symbols on the active
' CAD drawing, and moves, flips, scales, rotates and re-layers whole pattern pieces by layer. Most
' drawing helpers follow one pattern: add a line, arc or circle through AddLineBP, AddArcBP or
' AddCircleBP, fetch the newest entity with gActiveCAD.Last, then colour it, so the fetch has to
' come straight after the add. The piece-level helpers wrap their work in the same steps: preview
' off, a layer selection filter and SelectAll, then the filter is cleared, the selection dropped,
' the view redrawn and preview turned back on. The hem and offset routines read the global style,
' setting and measurement records and write into the module fields or into ByRef points. GetLayer
' picks a layer number and colour for a pattern piece and makes them current for the drawing that
' follows.
Option Strict Off
Option Explicit On

Module modMarkings
	
	''' <summary>
	''' Scratch points for the two Finish routines; many methods below declare parameters or locals
	''' with the same names, which hide these fields inside those methods.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	''' <summary>
	''' Filled by GetHemAllowance at the start of each Finish routine; some branches then overwrite
	''' it with SeamAll, and that value stays until the next GetHemAllowance call.
	''' </summary>
	Private HemAllowance As Double
	''' <summary>
	''' Shared result flag for CAD calls such as SelectAll and Last; each use reads it right after
	''' it is set.
	''' </summary>
	Private bReturnVal As Boolean
	
	''' <summary>
	''' Adds the short seam- and hem-allowance corner lines at the centre-front hem, and in some
	''' styles a stub at the neck, choosing the shape from UClosure, the neckline and the style
	''' names. Each corner is two DrawHemlineSeam segments built in the module-level dpP0/dpP1: one
	''' vertical at the allowance edge and one horizontal at CfHem.Y - HemAllowance. UClosure values
	''' outside the listed cases draw nothing.
	''' </summary>
	Friend Sub FinishFrontSeamAllowances(ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal FExtension As Double)
		
		' HemAllowance has to be refreshed first, because an earlier call may have left it at
		' SeamAll from the Front Inset Panel branch or from the back routine.
		GetHemAllowance(HemAllowance)
		
		Select Case udtStyle.UClosure
			Case 0, 7
				Select Case udtStyle.FNeckline
					Case 19, 100
						Select Case udtStyleText.UStyle
							' Cropped styles get no corner here.
							Case "Crop Top", "Cropped"
							Case Else
								' Example: CfHem (0, 20), SeamAll 0.625, HemAllowance 1.5 give a
								' vertical from (0.625, 20) to (0.625, 18.5), then a horizontal
								' from (0, 18.5) to (0.625, 18.5).
								dpP0.X = CfHem.X + udtSetting.SeamAll
								dpP0.Y = CfHem.Y
								
								dpP1.X = CfHem.X + udtSetting.SeamAll
								dpP1.Y = CfHem.Y - HemAllowance
								
								DrawHemlineSeam(dpP0, dpP1)
								
								dpP0.X = CfHem.X
								dpP0.Y = CfHem.Y - HemAllowance
								
								dpP1.X = CfHem.X + udtSetting.SeamAll
								dpP1.Y = CfHem.Y - HemAllowance
								
								DrawHemlineSeam(dpP0, dpP1)
						End Select
					Case Else
						' Garment type 1 and Curved Yokes styles get no centre-front marks. Other
						' styles get a SeamAll-long stub from the neck point in +Y and a
						' HemAllowance-long stub from the hem in -Y.
						If giGarmentType <> 1 Then
							Select Case udtStyleText.UStyle
								Case "Curved Yokes"
								Case Else
									Select Case udtStyleText.LStyle
										Case "Front Inset Panel"
											' This writes the module-level HemAllowance, so the
											' hem stub below is only SeamAll long, and the value
											' persists until GetHemAllowance runs again.
											HemAllowance = udtSetting.SeamAll
									End Select
									dpP1.X = CfNeckPt.X
									dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
									DrawCF(CfNeckPt, dpP1)
									
									dpP1.X = CfHem.X
									dpP1.Y = CfHem.Y - HemAllowance
									DrawCF(CfHem, dpP1)
							End Select
						End If
				End Select
			' Here FExtension is used as an absolute X position, not as an offset from CfHem.X,
			' and the corner sits SeamAll beyond it.
			Case 3, 14
				'Draw the added seam allowance on the left side
				dpP0.X = FExtension + udtSetting.SeamAll
				dpP0.Y = CfHem.Y
				
				dpP1.X = FExtension + udtSetting.SeamAll
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
				dpP0.X = FExtension
				dpP0.Y = CfHem.Y - HemAllowance
				
				dpP1.X = FExtension + udtSetting.SeamAll
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
			' The allowance line spans from the centre front out past the extension, and a
			' vertical closes it at CfHem.X + FExtension + SeamAll. Example: CfHem (0, 20),
			' FExtension 1, SeamAll 0.625, HemAllowance 1.5 give (0, 18.5)-(1.625, 18.5) and
			' (1.625, 20)-(1.625, 18.5).
			Case 1, 2, 4, 5, 12
				dpP0.X = CfHem.X
				dpP0.Y = CfHem.Y - HemAllowance
				
				dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
				dpP0.X = CfHem.X + FExtension + udtSetting.SeamAll
				dpP0.Y = CfHem.Y
				
				dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
			' Three segments: a vertical at FExtension + SeamAll, then the allowance line from
			' CfHem.X to FExtension, then on to FExtension + SeamAll, so the horizontal run is
			' split at the extension edge.
			Case 10
				
				
				'Draw the added seam allowance on the left side
				dpP0.X = FExtension + udtSetting.SeamAll
				dpP0.Y = CfHem.Y
				
				dpP1.X = FExtension + udtSetting.SeamAll
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
				dpP0.X = CfHem.X
				dpP0.Y = CfHem.Y - HemAllowance
				
				dpP1.X = FExtension
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
				
				dpP0.X = FExtension
				dpP0.Y = CfHem.Y - HemAllowance
				
				dpP1.X = FExtension + udtSetting.SeamAll
				dpP1.Y = CfHem.Y - HemAllowance
				
				DrawHemlineSeam(dpP0, dpP1)
		End Select
	End Sub
	
	''' <summary>
	''' Back counterpart of the front routine: draws centre-back seam and hem corners on the -X
	''' side, chosen by BClosure, darts, neckline, pleats, hem shape and hem treatment. BClosure
	''' values outside 0 to 4 draw nothing.
	''' </summary>
	Friend Sub FinishBackHemAllowances(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal BExtension As Double)
		
		GetHemAllowance(HemAllowance)
		
		Select Case udtStyle.BClosure
			Case 0
				Select Case udtStyle.BDarts
					' BDarts 4 here and BNeckline 100 below share one corner: a vertical at
					' CbHem.X - SeamAll going HemAllowance in -Y, then a horizontal back to
					' CbHem.X.
					Case 4
						dpP0.X = CbHem.X - udtSetting.SeamAll
						dpP0.Y = CbHem.Y
						
						dpP1.X = CbHem.X - udtSetting.SeamAll
						dpP1.Y = CbHem.Y - HemAllowance
						
						DrawHemlineSeam(dpP0, dpP1)
						
						dpP0.X = CbHem.X - udtSetting.SeamAll
						dpP0.Y = CbHem.Y - HemAllowance
						
						dpP1.X = CbHem.X
						dpP1.Y = CbHem.Y - HemAllowance
						
						DrawHemlineSeam(dpP0, dpP1)
					Case Else
						Select Case udtStyle.BNeckline
							Case 100
								
								dpP0.X = CbHem.X - udtSetting.SeamAll
								dpP0.Y = CbHem.Y
								
								dpP1.X = CbHem.X - udtSetting.SeamAll
								dpP1.Y = CbHem.Y - HemAllowance
								
								DrawHemlineSeam(dpP0, dpP1)
								
								dpP0.X = CbHem.X - udtSetting.SeamAll
								dpP0.Y = CbHem.Y - HemAllowance
								
								dpP1.X = CbHem.X
								dpP1.Y = CbHem.Y - HemAllowance
								
								DrawHemlineSeam(dpP0, dpP1)
								
							Case Else
								' The neck stub is skipped for garment type 5, for a centre-back
								' box pleat or kick pleat, and for HemShape 2.
								If giGarmentType <> 5 Then
									If udtStyle.CbBoxPleat = False And udtStyle.BKickPleat = False And udtStyle.HemShape <> 2 Then
										
										dpP1.X = CbNeckPt.X
										dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
										
										DrawHemlineSeam(CbNeckPt, dpP1)
									End If
								End If
								
								' With no hemline treatment, HemShapes 1, 3 and 4 still skip the
								' hem stub when there is a kick pleat or the garment type is 5,
								' while any other shape gets it. With a treatment, only a
								' centre-back box pleat suppresses it.
								If udtStyleText.HemlineTreatment = "None" Then
									If udtStyle.CbBoxPleat = False Then
										Select Case udtStyle.HemShape
											Case 1, 3, 4
												If udtStyle.BKickPleat = False And giGarmentType <> 5 Then
													dpP1.X = CbHem.X
													dpP1.Y = CbHem.Y - HemAllowance
													
													DrawHemlineSeam(CbHem, dpP1)
												End If
											Case Else
												dpP1.X = CbHem.X
												dpP1.Y = CbHem.Y - HemAllowance
												
												DrawHemlineSeam(CbHem, dpP1)
										End Select
									End If
								Else
									If udtStyle.CbBoxPleat = False Then
										dpP1.X = CbHem.X
										dpP1.Y = CbHem.Y - HemAllowance
										
										DrawHemlineSeam(CbHem, dpP1)
									End If
								End If
						End Select
				End Select
			Case 1, 2, 3, 4 'Side Seam Closures
				' HemShape 2 shortens every allowance drawn in this closure branch to SeamAll; the
				' same test inside the inner branch repeats it.
				If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
				
				' Garment types 3 and 5 draw nothing here; type 1 draws centre-back lines only for
				' the two fitting styles.
				Select Case giGarmentType
					Case 3, 5
					Case 1
						Select Case udtStyleText.UStyle
							Case "Fitting Dress", "Strapless Dress"
								dpP1.X = CbHem.X - udtSetting.SeamAll
								dpP1.Y = CbHem.Y
								
								DrawCB(CbHem, dpP1)
						End Select
						' Fitting Dress adds a rectangle edge: a line at CbHem.X - SeamAll from
						' hem level to neck level, then across to CbNeckPt.
						If udtStyleText.UStyle = "Fitting Dress" Then
							dpP0.X = CbHem.X - udtSetting.SeamAll
							dpP0.Y = CbHem.Y
							
							dpP1.X = CbHem.X - udtSetting.SeamAll
							dpP1.Y = CbNeckPt.Y
							
							DrawCB(dpP0, dpP1)
							
							dpP0.X = CbHem.X - udtSetting.SeamAll
							dpP0.Y = CbNeckPt.Y
							
							DrawCB(dpP0, CbNeckPt)
						End If
					Case Else
						Select Case udtStyleText.LStyle
							Case "Zig Zag Yoke"
							Case Else
								If udtStyleText.HemlineTreatment = "None" Then
									If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
									' giBBodySide 1 places the extension corner SeamAll inward of
									' CbNeckPt.X - BExtension, and any other side places it
									' SeamAll outward. Example: CbNeckPt.X 0, BExtension 1,
									' SeamAll 0.625 give X -0.375 for side 1 and -1.625 otherwise.
									Select Case giBBodySide
										Case 1
											dpP0.X = CbHem.X
											dpP0.Y = CbHem.Y - HemAllowance
											
											dpP1.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
											dpP1.Y = CbHem.Y - HemAllowance
											
											DrawHemlineSeam(dpP0, dpP1)
											
											dpP0.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
											dpP0.Y = CbHem.Y
											
											dpP1.X = dpP0.X
											dpP1.Y = CbHem.Y - HemAllowance
											
											DrawHemlineSeam(dpP0, dpP1)
										Case Else
											dpP0.X = CbHem.X
											dpP0.Y = CbHem.Y - HemAllowance
											
											dpP1.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - HemAllowance
											
											DrawHemlineSeam(dpP0, dpP1)
											
											dpP0.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
											dpP0.Y = CbHem.Y
											
											dpP1.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
											dpP1.Y = CbHem.Y - HemAllowance
											
											'and add the seam allowance
											DrawHemlineSeam(dpP0, dpP1)
									End Select
								End If
						End Select
				End Select
			Case Else
		End Select
	End Sub
	
	
	''' <summary>
	''' Fills dpOffset with the shift used to move front pieces apart, based on garment type, lower
	''' style and hemline sweep. A branch that matches no case leaves dpOffset as the caller passed
	''' it. Example: HemlineSweep 2 with HemFlare 4 gives X = -7; with SsBoxPleat and PleatWidth 2
	''' another 3 is subtracted, giving -10.
	''' </summary>
	Friend Sub GetSeparatePiecesFrontOffset(ByRef dpOffset As Point2d)
		
		Select Case giGarmentType
			' The four collection types are handled entirely by the delegate, which applies its
			' own box-pleat shift, so the shift at the end of this routine is not applied to them
			' twice.
			Case gtPMB06, gtPMB05, gtPMB07, gtPMB08
				GetCollectionsSeparatePiecesFrontOffset(dpOffset)
			Case Else
				Select Case giGarmentType
					Case 14
						Select Case udtStyleText.LStyle
							Case "Petticoat", "Crinoline"
								dpOffset.X = 0 - (3 + udtSetting.HemFlare)
								dpOffset.Y = 0
							Case "Hoop Skirt"
								dpOffset.X = -40
								dpOffset.Y = 0
						End Select
					Case 8
						Select Case udtStyleText.LStyle
							Case "Asymmetrical"
								dpOffset.X = 3
								dpOffset.Y = 0
							Case "Petticoat"
								dpOffset.X = 0 - (3 + udtSetting.HemFlare)
								dpOffset.Y = 0
							Case "Hoop Skirt"
								dpOffset.X = -40
								dpOffset.Y = 0
							Case "Yoked"
								Select Case udtStyle.LYoke
									Case 100
										dpOffset.X = 0
										' Yoke kind 100 shifts the piece in -Y by a third of the
										' finished length instead of sideways; for example
										' FinLength 30 gives Y -10.
										dpOffset.Y = -(udtSetting.FinLength / 3)
									Case Else
										Select Case udtStyle.HemlineSweep
											Case 1, 100
												dpOffset.X = -3
												dpOffset.Y = 0
											Case 2
												dpOffset.X = 0 - (3 + udtSetting.HemFlare)
												dpOffset.Y = 0
										End Select
								End Select
							Case Else
								Select Case udtStyle.HemlineSweep
									Case 1, 100
										dpOffset.X = -3
										dpOffset.Y = 0
									Case 2
										dpOffset.X = 0 - (3 + udtSetting.HemFlare)
										dpOffset.Y = 0
								End Select
						End Select
					Case 3, 5
						Select Case udtStyleText.LStyle
							Case "Asymmetrical"
								dpOffset.X = 3
								dpOffset.Y = 0
							Case "Yoked"
								' For types 3 and 5 the yoke-100 shift is the whole finished
								' length rather than a third.
								Select Case udtStyle.LYoke
									Case 100
										dpOffset.X = 0
										dpOffset.Y = 0 - udtSetting.FinLength
									Case Else
										Select Case udtStyle.HemlineSweep
											Case 1, 100
												dpOffset.X = -3
												dpOffset.Y = 0
											Case 2
												dpOffset.X = 0 - (3 + udtSetting.HemFlare)
												dpOffset.Y = 0
										End Select
								End Select
							Case Else
								Select Case udtStyle.HemlineSweep
									Case 1, 100
										dpOffset.X = -3
										dpOffset.Y = 0
									Case 2
										dpOffset.X = 0 - (3 + udtSetting.HemFlare)
										dpOffset.Y = 0
								End Select
						End Select
					Case 12
						Select Case udtStyleText.LStyle
							Case "Flounced"
								' Flounced pieces of type 12 shift by twice the finished length in
								' +X and one length in -Y; for example FinLength 20 gives (40,
								' -20).
								dpOffset.X = udtSetting.FinLength * 2
								dpOffset.Y = 0 - udtSetting.FinLength
							Case Else
								Select Case udtStyle.HemlineSweep
									Case 1, 100
										dpOffset.X = -3
										dpOffset.Y = 0
									Case 2
										dpOffset.X = 0 - (3 + udtSetting.HemFlare)
										dpOffset.Y = 0
								End Select
						End Select
					Case Else
						Select Case udtStyleText.LStyle
							Case "Flounced"
								' Other garment types shift Flounced pieces by (-FinLength, -1.5 ×
								' FinLength).
								dpOffset.X = 0 - udtSetting.FinLength
								dpOffset.Y = 0 - (udtSetting.FinLength * 1.5)
							Case Else
								Select Case udtStyle.HemlineSweep
									Case 1, 100
										dpOffset.X = -3
										dpOffset.Y = 0
									Case 2
										dpOffset.X = 0 - (3 + udtSetting.HemFlare)
										dpOffset.Y = 0
								End Select
						End Select
				End Select
				
				' The box-pleat shift moves a further PleatWidth + 1 in -X on top of whatever the
				' branch above set.
				If udtStyle.SsBoxPleat = True Then
					dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)
				End If
				
		End Select
		
	End Sub
	
	
	''' <summary>
	''' Back counterpart of the front offset: dpOffset.X becomes a negative multiple of the hip
	''' value from GetHip, widened by hem flare, pleats or gathers, and Y is 0 in every branch. A
	''' branch that matches no case leaves the caller's dpOffset.
	''' </summary>
	Friend Sub GetSeparatePiecesBackOffset(ByRef dpOffset As Point2d)
		Dim dHip, dTorsoAngle As Double
		
		dHip = 0
		dTorsoAngle = 0
		
		Select Case giGarmentType
			Case gtPMB06, gtPMB05, gtPMB07, gtPMB08
				GetCollectionsSeparatePiecesBackOffset(dpOffset)
			Case Else
				
				' Nearly every branch below uses dHip, so it is read once before the style
				' selection.
				GetHip(dHip, dTorsoAngle)
				
				Select Case giGarmentType
					Case 8, 14
						Select Case udtStyle.HemlineSweep
							Case 2
								Select Case udtStyleText.LStyle
									Case "Gored", "Petticoat"
										Select Case udtStyle.NumGores
											Case 2
												' Example: dHip 10 and HemFlare 4 give X = -(10 +
												' 16) = -26 for two gores, -(10 + 6) = -16 for other
												' gore counts, and -14 for other styles.
												dpOffset.X = -(dHip + (udtSetting.HemFlare * 4))
												dpOffset.Y = 0
											Case Else
												dpOffset.X = -(dHip + (udtSetting.HemFlare * 1.5))
												dpOffset.Y = 0
										End Select
									Case Else
										dpOffset.X = -(dHip + (udtSetting.HemFlare))
										dpOffset.Y = 0
								End Select
							Case Else
								Select Case udtStyleText.LStyle
									Case "Box Pleats"
										dpOffset.X = -(dHip * 3.5)
										dpOffset.Y = 0
									Case "Slinky", "Petticoat"
										dpOffset.X = -(dHip * 1.5)
										dpOffset.Y = 0
									Case "Scarf Hem"
										dpOffset.X = -(dHip * 2.5)
										dpOffset.Y = 0
									Case "Gathered"
										' Gathered width comes from the waist rather than the hip:
										' SkirtGathers × (WaistCir + WaistEase) / 3. For example 2
										' × (28 + 1) / 3 ≈ 19.33, giving X ≈ -19.33.
										dpOffset.X = -((udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase)) / 3)
										dpOffset.Y = 0
									Case Else
										dpOffset.X = -dHip
										dpOffset.Y = 0
								End Select
						End Select
						' Gored skirts move a further four pleat widths; other styles move
						' PleatWidth + 2.
						If udtStyle.SsBoxPleat = True Then
							Select Case udtStyleText.LStyle
								Case "Gored"
									dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
								Case Else
									dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
							End Select
						End If
					Case 5
						' Both FDarts cases give -dHip.
						Select Case udtStyle.FDarts
							Case 100
								dpOffset.X = -dHip
								dpOffset.Y = 0
							Case Else
								dpOffset.X = -dHip
								dpOffset.Y = 0
						End Select
					Case 3
						Select Case udtStyle.HemlineSweep
							Case 2
								Select Case udtStyleText.LStyle
									Case "Gored"
										Select Case udtStyle.NumGores
											Case 2
												dpOffset.X = -(dHip + (udtSetting.HemFlare * 4))
												dpOffset.Y = 0
											Case Else
												dpOffset.X = -(dHip + (udtSetting.HemFlare * 1.5))
												dpOffset.Y = 0
										End Select
									Case Else
										dpOffset.X = -(dHip + (udtSetting.HemFlare))
										dpOffset.Y = 0
								End Select
							Case Else
								Select Case udtStyleText.LStyle
									Case "Gored"
										Select Case udtStyle.NumGores
											Case 2
												dpOffset.X = -dHip
												dpOffset.Y = 0
											Case Else
												dpOffset.X = -dHip
												dpOffset.Y = 0
										End Select
										If udtStyle.SsBoxPleat = True Then
											dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
										End If
									Case "Box Pleats"
										dpOffset.X = -(dHip * 3.5)
										dpOffset.Y = 0
									Case "Slinky"
										dpOffset.X = -dHip
										dpOffset.Y = 0
									Case "Trouser Pleats"
										' Trouser Pleats ignore the hip: X = -(3 + PleatWidth).
										dpOffset.X = -(3 + udtSetting.PleatWidth)
										dpOffset.Y = 0
									Case "Petticoat"
										dpOffset.X = -(dHip * 1.5)
										dpOffset.Y = 0
									Case "Scarf Hem"
										dpOffset.X = -(dHip * 2.5)
										dpOffset.Y = 0
									Case "Gathered"
										dpOffset.X = -((udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase)) / 3)
										dpOffset.Y = 0
									Case Else
										dpOffset.X = -dHip
										dpOffset.Y = 0
								End Select
						End Select
					Case Else
						Select Case udtStyle.HemlineSweep
							Case 1, 100
								Select Case udtStyle.FDarts
									Case 100
										Select Case giGarmentType
											Case 2, 4, 7
												dpOffset.X = -(dHip * 1.5)
												dpOffset.Y = 0
											Case Else
												dpOffset.X = -dHip
												dpOffset.Y = 0
										End Select
									Case Else
										' This HemShape is the text field of udtStyleText and is
										' compared with a name, unlike the numeric
										' udtStyle.HemShape used elsewhere.
										Select Case udtStyleText.HemShape
											Case "Scarf Hem"
												dpOffset.X = -(dHip + 10)
												dpOffset.Y = 0
											Case Else
												' Component flag 2 chooses among named upper styles:
												' Cape doubles the hip shift, Belissima Cape uses
												' 1.5 times, and other styles add 3.
												Select Case giComponentFlag
													Case 2
														Select Case udtStyleText.UStyle
															Case "Classic Vest"
																dpOffset.X = -dHip
																dpOffset.Y = 0
															Case "Belissima Cape"
																dpOffset.X = -(dHip * 1.5)
																dpOffset.Y = 0
															Case "Cape"
																dpOffset.X = -(dHip * 2)
																dpOffset.Y = 0
															Case Else
																dpOffset.X = -(dHip + 3)
																dpOffset.Y = 0
														End Select
													Case Else
														Select Case udtStyleText.UStyle
															Case "Slant Seam", "Cape"
																dpOffset.X = -(dHip * 2)
																dpOffset.Y = 0
															Case Else
																Select Case udtStyle.FDarts
																	Case 100
																		dpOffset.X = -dHip
																		dpOffset.Y = 0
																	Case Else
																		dpOffset.X = -dHip
																		dpOffset.Y = 0
																End Select
														End Select
												End Select
										End Select
								End Select
							Case 2
								Select Case udtStyle.FDarts
									Case 100
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 1.5))
										dpOffset.Y = 0
									Case Else
										dpOffset.X = -(dHip + (udtSetting.HemFlare))
										dpOffset.Y = 0
								End Select
						End Select
						
						' In this branch the pleat shift depends on BDarts 100 instead of the
						' lower style.
						If udtStyle.SsBoxPleat = True Then
							Select Case udtStyle.BDarts
								Case 100
									dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
								Case Else
									dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
							End Select
						End If
				End Select
				
		End Select
		
	End Sub
	
	
	
	''' <summary>
	''' Selects every entity on layer lLayerNum and passes the four points to AlignSelectedBP. The
	''' surrounding sequence, shared by the other piece-level helpers, turns preview off, clears the
	''' selection, makes the layer current, limits selection to it, acts, then removes the filter,
	''' deselects, redraws and turns preview back on. An exception goes to GeneralError and skips
	''' the restoring calls.
	''' </summary>
	Friend Sub AlignPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
		
		Try
			gActiveCAD.SetPreviewMode(False)
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			' The filter keeps SelectAll to this one layer; without it, every entity in the
			' drawing would be aligned.
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			' Alignment runs only when SelectAll reports success.
			bReturnVal = gActiveCAD.SelectAll()
			If bReturnVal = True Then
				AlignSelectedBP(dpP0, dpP1, dpP2, dpP3)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' The filter here also matches lLayerColor, so only entities of that colour on the layer get
	''' seam allowance. The new allowance goes on the same layer in colSeams at udtSetting.SeamAll
	''' width, and Mitre is passed through unchanged.
	''' </summary>
	Friend Sub AddSeams(ByVal lLayerNum As Integer, ByVal lLayerColor As Color, Optional ByVal Mitre As Boolean = True)
		
		'   This routine adds seam allowance to pieces on LayerNum
		'   argument variables are LayerNumber, LayerColor and Mitre bevel
		
		Dim lColor As Color
		Dim lLayer As Integer
		
		Try
			lLayer = lLayerNum
			lColor = colSeams
			gActiveCAD.SetPreviewMode(False)
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, lLayerColor, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			' The allowance colour and layer are set before the create call, which reads them.
			gActiveCAD.SetSeamAllowanceColor(lColor)
			gActiveCAD.SetSeamAllowanceLayer(lLayer)
			
			bReturnVal = gActiveCAD.SelectAll()
			If bReturnVal = True Then
				gActiveCAD.CreateSeamAllowanceWithAreaFromSelected(udtSetting.SeamAll, Mitre)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Moves the layer's entities by the vector from MovePt1 to MovePt2. Unlike its neighbours, it
	''' does not turn preview off at the start but always turns it on at the end, and it tests
	''' IsAnythingSelected rather than the SelectAll result.
	''' </summary>
	Friend Sub MoveSelectedPiece(ByVal lLayerNum As Integer, ByVal MovePt1 As Point2d, ByVal MovePt2 As Point2d)
		Try
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If gActiveCAD.IsAnythingSelected = True Then
				MoveSelectedBP(MovePt1, MovePt2)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Moves layer lLayerNum by MovePt, measured from the local dpP0, which is never assigned and
	''' so holds the default Point2d. For layers 104 and 112 the move is also stored in the global
	''' sloper offsets.
	''' </summary>
	Friend Sub SeparatePieces(ByVal lLayerNum As Integer, ByVal MovePt As Point2d)
		
		Dim dpP0 As Point2d
		
		Try
			gActiveCAD.SetPreviewMode(False)
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If gActiveCAD.IsAnythingSelected = True Then
				MoveSelectedBP(dpP0, MovePt)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			
			' Only these two layers record their offset; other layers move without a record.
			If lLayerNum = 104 Or lLayerNum = 112 Then
				gdSloperXOffset = MovePt.X
				gdSloperYOffset = MovePt.Y
			End If
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Acts on whatever handle glEHandle0 holds, so the caller must store the entity's handle there
	''' first.
	''' </summary>
	Friend Sub SetLineType(ByVal lLineType As Integer)
		'   This routine sets the last entity to the line type in the passed argument
		gActiveCAD.SetCurrentEntity(glEHandle0)
		
		gActiveCAD.SetLineType(glEHandle0, lLineType)
	End Sub
	
	''' <summary>
	''' Adds a line and gives it colMarking. gActiveCAD.Last must run straight after AddLineBP so
	''' the handle refers to the new line; if Last fails, the line keeps the current colour.
	''' </summary>
	Friend Sub DrawMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings, but for a three-point arc.
	''' </summary>
	Friend Sub DrawArcMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddArcBP(dpP0, dpP1, dpP2)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings.
	''' </summary>
	Friend Sub DrawNotch(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings.
	''' </summary>
	Friend Sub DrawWaistline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Both DartType cases and both PieceType cases add the same straight leg. For DartType or
	''' PieceType outside 0 and 1 no line is added, and Last then returns whatever entity was
	''' already newest, which gets colMarking.
	''' </summary>
	Friend Sub DrawDartLegNew(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d, ByVal DartType As Integer, ByVal PieceType As Integer)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		Select Case DartType
			Case 0
				Select Case PieceType
					Case 0
						AddLineBP(DartPoint, dpP1)
					Case 1
						AddLineBP(DartPoint, dpP1)
				End Select
				
			Case 1
				Select Case PieceType
					Case 0
						AddLineBP(DartPoint, dpP1)
					Case 1
						AddLineBP(DartPoint, dpP1)
				End Select
				
		End Select
		
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawArcMarkings.
	''' </summary>
	Friend Sub DrawCurvedUpperDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddArcBP(dpP0, dpP1, dpP2)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings, but coloured colDartLeg.
	''' </summary>
	Friend Sub DrawDartLeg(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)
		'   draws the dart leg markings (red)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(DartPoint, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colDartLeg)
		End If
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings.
	''' </summary>
	Friend Sub DrawWaistPleat(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(DartPoint, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Same as DrawDartLeg: a line in colDartLeg.
	''' </summary>
	Friend Sub DrawWaistDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colDartLeg)
		End If
	End Sub
	''' <summary>
	''' Same as DrawDartLeg: a line in colDartLeg.
	''' </summary>
	Friend Sub DrawDartCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   Draws the dart centerline
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colDartLeg)
		End If
		
	End Sub
	
	''' <summary>
	''' Line type 41 is set after the colour on the same handle; the two boning-centre routines use
	''' the same number.
	''' </summary>
	Friend Sub DrawPleatCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   Draws the pleat centerline as a dashed line
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
			gActiveCAD.SetLineType(EntityH, 41)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings.
	''' </summary>
	Friend Sub DrawCF(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings.
	''' </summary>
	Friend Sub DrawCB(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings.
	''' </summary>
	Friend Sub DrawHemline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawArcMarkings.
	''' </summary>
	Friend Sub DrawHemlineCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddArcBP(dpP0, dpP1, dpP2)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Used by the hem routines and vent routines for every allowance corner; the result is
	''' coloured colMarking.
	''' </summary>
	Friend Sub DrawHemlineSeam(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawArcMarkings.
	''' </summary>
	Friend Sub DrawHemlineSeamCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddArcBP(dpP0, dpP1, dpP2)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' The line takes colMarking and the arrow heads from DrawGrainlineArrows take colGrainline;
	''' arrows are added only when Last found the line.
	''' </summary>
	Friend Sub DrawGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   Draws the grainline with arrows at both ends
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
			
			DrawGrainlineArrows(dpP0, dpP1, colGrainline)
		End If
		
	End Sub
	
	''' <summary>
	''' Re-lays the line about its midpoint: each end is recomputed by LinePt from the midpoint at
	''' half the original length with -dAngle, so the inputs supply only length, centre and
	''' direction. The new line is tagged with SetBiasLineXData instead of being coloured.
	''' </summary>
	Friend Sub DrawBiasGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dAngle As Double)
		
		'   Draws the bias grainline with arrows at both ends
		
		Dim EntityH As Long
		Dim dpMid As Point2d
		Dim dLength As Double
		
		EntityH = -1
		
		dLength = LINELENGTH(dpP0, dpP1)
		LocateMid(dpP0, dpP1, dpMid)
		
		' dpP0 and dpP1 are ByVal, so writing the new ends into them changes only the local
		' copies.
		LinePt(dpMid, dpP0, dLength / 2, -dAngle, dpP0)
		LinePt(dpMid, dpP1, dLength / 2, -dAngle, dpP1)
		
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			SetBiasLineXData(EntityH)
			DrawGrainlineArrows(dpP0, dpP1, colGrainline)
		End If
		
	End Sub
	
	''' <summary>
	''' Draws a two-stroke head at each end. Distance is never assigned, so it is 0: the first
	''' Locate gives the end point itself and the second a point 0.25 further along, and LinePt then
	''' makes 0.25 strokes at ±gd45Angle from that end. The steps repeat from the other end with the
	''' points swapped.
	''' </summary>
	Friend Sub DrawGrainlineArrows(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal LayerColor As Color)
		
		Dim EntityH As Long
		Dim dpPt1, dpPt2, dpPt3, dpPt4 As Point2d
		Dim Distance As Double
		
		EntityH = -1
		
		Locate(dpP0, dpP1, Distance, dpPt1)
		Locate(dpP0, dpP1, Distance + 0.25, dpPt2)
		
		LinePt(dpPt1, dpPt2, 0.25, gd45Angle, dpPt3)
		LinePt(dpPt1, dpPt2, 0.25, -gd45Angle, dpPt4)
		
		AddLineBP(dpPt1, dpPt3)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, LayerColor)
		End If
		
		AddLineBP(dpPt1, dpPt4)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, LayerColor)
		End If
		
		Locate(dpP1, dpP0, Distance, dpPt1)
		Locate(dpP1, dpP0, Distance + 0.25, dpPt2)
		
		LinePt(dpPt1, dpPt2, 0.25, gd45Angle, dpPt3)
		LinePt(dpPt1, dpPt2, 0.25, -gd45Angle, dpPt4)
		
		AddLineBP(dpPt1, dpPt3)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, LayerColor)
		End If
		
		AddLineBP(dpPt1, dpPt4)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, LayerColor)
		End If
		
	End Sub
	
	''' <summary>
	''' Circle from two points; its size follows the distance to the second point.
	''' </summary>
	Friend Sub DrawCircleMarking(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddCircleBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' The second point lies 1/8 below the centre and sets the circle's size; EaseCircleMarking
	''' uses 0.06, SmallCircleMarking 1/16 and TinyCircleMarking 1/32.
	''' </summary>
	Friend Sub CircleMarking(ByVal dpP0 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		dpP1.X = dpP0.X
		dpP1.Y = dpP0.Y - 1 / 8
		
		AddCircleBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	Friend Sub EaseCircleMarking(ByVal dpP0 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		dpP1.X = dpP0.X
		dpP1.Y = dpP0.Y - 0.06
		
		AddCircleBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' A circle of size 0.06 plus a plus-shaped cross whose arms span 0.12 across the centre.
	''' </summary>
	Friend Sub FilledEaseCircleMarking(ByVal CenterPt As Point2d)
		'   draw an Ease mark at 1/2 scale size
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		'   Draw Ease Circle
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 0.06
		AddCircleBP(CenterPt, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		'   now draw a Cross Out of the Ease Mark
		dpP0.X = CenterPt.X - 0.06
		dpP0.Y = CenterPt.Y
		
		dpP1.X = CenterPt.X + 0.06
		dpP1.Y = CenterPt.Y
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 0.06
		
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 0.06
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Four 0.12-long sides, drawn top, left, right, bottom, each ±0.06 from CenterPt.
	''' </summary>
	Friend Sub EaseRectangleMarking(ByVal CenterPt As Point2d)
		'   draws a small square Ease marking
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 0.06
		dpP0.Y = CenterPt.Y + 0.06
		dpP1.X = CenterPt.X + 0.06
		dpP1.Y = CenterPt.Y + 0.06
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 0.06
		dpP0.Y = CenterPt.Y + 0.06
		dpP1.X = CenterPt.X - 0.06
		dpP1.Y = CenterPt.Y - 0.06
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 0.06
		dpP0.Y = CenterPt.Y + 0.06
		dpP1.X = CenterPt.X + 0.06
		dpP1.Y = CenterPt.Y - 0.06
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 0.06
		dpP0.Y = CenterPt.Y - 0.06
		dpP1.X = CenterPt.X + 0.06
		dpP1.Y = CenterPt.Y - 0.06
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Same construction as FilledEaseCircleMarking at 0.125, so the cross spans 0.25.
	''' </summary>
	Friend Sub FilledCircleMarking(ByVal CenterPt As Point2d)
		'   draw a crossed circle marking
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		'   Draw the circle
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 0.125
		AddCircleBP(CenterPt, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		'   now draw a Cross Out of the mark
		dpP0.X = CenterPt.X - 0.125
		dpP0.Y = CenterPt.Y
		
		dpP1.X = CenterPt.X + 0.125
		dpP1.Y = CenterPt.Y
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 0.125
		
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 0.125
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Two diagonals, corner to corner, of a 1/4 square centred on CenterPt.
	''' </summary>
	Friend Sub DrawXMarking(ByVal CenterPt As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Sides are drawn top, left, right, bottom, with corners at ±1/8 from CenterPt.
	''' </summary>
	Friend Sub RectangleMarking(ByVal CenterPt As Point2d)
		'   draws a rectangle marking  with the length 1/4 in and an width of 1/4 in 's
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 8
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Adds a 2 × 2 square and two text lines on layer 214, then turns the layer into a block
	''' through BlockLayer. It does nothing when layer 214 already holds data, so repeated calls add
	''' only one test square.
	''' </summary>
	Friend Sub PrintRectangle()
		
		Dim CenterPt, dpP0, dpP1, CurrZoomPt0, CurrZoomPt1 As Point2d
		
		'   Make sure there is no data for this pattern
		If gActiveCAD.GetLayerHasData(214) = False Then
			gActiveCAD.SetLayer(-1, 214)
			gActiveCAD.SetColor(-1, colMarking)
			
			'  Determine location of print test
			If gActiveCAD.IsDrawingEmpty = False Then
				' On an empty drawing CenterPt stays at its default value; otherwise it sits 1
				' unit right of the X of the second corner from GetCurrentZoomBP, at Y 0.
				' ZoomSelectedTool must run first so the zoom corners enclose everything.
				bReturnVal = gActiveCAD.SelectAll
				If bReturnVal = True Then
					gActiveCAD.ZoomSelectedTool()
					GetCurrentZoomBP(CurrZoomPt0, CurrZoomPt1)
					CenterPt.X = CurrZoomPt1.X + 1
					CenterPt.Y = 0
				End If
			End If
			
			'   draw a 2 in reference rectangle
			dpP0.X = CenterPt.X - 1
			dpP0.Y = CenterPt.Y + 1
			dpP1.X = CenterPt.X + 1
			dpP1.Y = CenterPt.Y + 1
			AddLineBP(dpP0, dpP1)
			
			dpP0.X = CenterPt.X - 1
			dpP0.Y = CenterPt.Y + 1
			dpP1.X = CenterPt.X - 1
			dpP1.Y = CenterPt.Y - 1
			AddLineBP(dpP0, dpP1)
			
			dpP0.X = CenterPt.X + 1
			dpP0.Y = CenterPt.Y + 1
			dpP1.X = CenterPt.X + 1
			dpP1.Y = CenterPt.Y - 1
			AddLineBP(dpP0, dpP1)
			
			dpP0.X = CenterPt.X - 1
			dpP0.Y = CenterPt.Y - 1
			dpP1.X = CenterPt.X + 1
			dpP1.Y = CenterPt.Y - 1
			AddLineBP(dpP0, dpP1)
			
			'   annotate a sentence "Print Test: 2 in (5 cm)"
			dpP0.X = CenterPt.X - 1 / 2
			dpP0.Y = CenterPt.Y
			' gsPieceName is a shared global reused as the text buffer; after this routine it
			' holds the second label.
			gsPieceName = "Print Test"
			AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
			dpP0.Y = CenterPt.Y - 1 / 4
			gsPieceName = "2 in (5 cm)"
			AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.ZoomAllTool()
			
			'   Define new block function and use it to create blocks
			BlockLayer(214, gActiveCAD)
			
		End If
		
	End Sub
	
	''' <summary>
	''' A 1/4 square like RectangleMarking plus both diagonals, six lines in all.
	''' </summary>
	Friend Sub FilledRectangleMarking(ByVal CenterPt As Point2d)
		'   draws a rectangle marking  with the length 1/4 in and an width of 1/4 in 's
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 8
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Four edges from the top and bottom points to the side points, then a vertical and a
	''' horizontal line through the centre; DrawMarkings colours each one.
	''' </summary>
	Friend Sub DrawDiamondMarking(ByVal CenterPt As Point2d)
		'   draws pattern markings
		
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y
		DrawMarkings(dpP0, dpP1)
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y
		DrawMarkings(dpP0, dpP1)
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y
		DrawMarkings(dpP0, dpP1)
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y
		DrawMarkings(dpP0, dpP1)
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y + 1 / 8
		DrawMarkings(dpP0, dpP1)
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y
		DrawMarkings(dpP0, dpP1)
	End Sub
	
	''' <summary>
	''' Apex 1/8 above the centre in Y, base 1/8 below, spanning 1/4.
	''' </summary>
	Friend Sub DrawTriangleMarking(ByVal CenterPt As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y - 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Draws the front kick pleat outline as three segments: a top edge at FinLength +
	''' KickPleatHeight from SeamAll to PleatWidth, the outer side at X = PleatWidth, and a bottom
	''' edge back to SeamAll. Example: FinLength 24, KickPleatHeight 8, HemWidth 1.5, CfExtension 0,
	''' SeamAll 0.625, PleatWidth 2 give a top at Y 32, a side from 22.5 to 32 and a bottom at Y
	''' 22.5.
	''' </summary>
	Friend Sub DrawFrontKickPleat(ByVal FinLength As Double)
		
		Dim dpP0, dpP1 As Point2d
		Dim dPH, dHW As Double
		
		dPH = udtSetting.KickPleatHeight
		' With no seam allowance, the hem width is dropped from the pleat's lower end.
		If udtSetting.SeamAll > 0 Then
			dHW = udtSetting.HemWidth
		Else
			dHW = 0
		End If
		
		'   draw edge of kick pleat
		dpP0.X = udtSetting.SeamAll
		dpP0.Y = FinLength + dPH
		
		dpP1.X = udtSetting.PleatWidth
		dpP1.Y = FinLength + dPH
		
		DrawHemlineSeam(dpP0, dpP1)
		
		dpP0.X = udtSetting.PleatWidth
		dpP0.Y = FinLength - dHW - udtSetting.CfExtension
		dpP1.X = udtSetting.PleatWidth
		dpP1.Y = FinLength + dPH
		
		DrawHemlineSeam(dpP0, dpP1)
		
		'   draw kick pleat seam
		dpP0.X = udtSetting.PleatWidth
		dpP0.Y = FinLength - dHW - udtSetting.CfExtension
		dpP1.X = udtSetting.SeamAll
		dpP1.Y = FinLength - dHW - udtSetting.CfExtension
		
		DrawHemlineSeam(dpP0, dpP1)
	End Sub
	
	''' <summary>
	''' Back mirror of DrawFrontKickPleat, with X measured negative from gdBodyWidth. It first makes
	''' the back layer current: 104 for types 2, 4 and 7, 112 for 3 and 8; other types keep the
	''' current layer.
	''' </summary>
	Friend Sub DrawBackKickPleat(ByVal FinLength As Double)
		
		Dim dpP0, dpP1 As Point2d
		Dim dPH, dHW As Double
		
		Select Case giGarmentType
			Case 2, 4, 7
				gActiveCAD.SetLayer(-1, 104)
				gActiveCAD.SetColor(-1, colUBack)
			Case 3, 8
				gActiveCAD.SetLayer(-1, 112)
				gActiveCAD.SetColor(-1, colLBack)
		End Select
		
		dPH = udtSetting.KickPleatHeight
		If udtSetting.SeamAll > 0 Then
			dHW = udtSetting.HemWidth
		Else
			dHW = 0
		End If
		
		'   draw edge of kick pleat
		Select Case udtStyle.CbBackStyle
			' CbBackStyle 2 starts the top edge at the body edge itself instead of SeamAll beyond
			' it.
			Case 2
				dpP0.X = -gdBodyWidth
			Case Else
				dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
		End Select
		dpP0.Y = FinLength + dPH
		
		dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
		dpP1.Y = FinLength + dPH
		
		DrawHemlineSeam(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
		dpP0.Y = FinLength - dHW - udtSetting.CbExtension
		dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
		dpP1.Y = FinLength + dPH
		
		DrawHemlineSeam(dpP0, dpP1)
		
		'   draw kick pleat seam
		dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
		dpP0.Y = FinLength - dHW - udtSetting.CbExtension
		dpP1.X = -gdBodyWidth
		dpP1.Y = FinLength - dHW - udtSetting.CbExtension
		
		DrawHemlineSeam(dpP0, dpP1)
		
		'   draw the seam for the button placket
		dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
		' A fourth vertical at -(gdBodyWidth + SeamAll) runs from FinLength - CbExtension across
		' the hem width.
		dpP0.Y = FinLength - udtSetting.CbExtension
		dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
		dpP1.Y = FinLength - dHW - udtSetting.CbExtension
		
		DrawHemlineSeam(dpP0, dpP1)
		
	End Sub
	
	''' <summary>
	''' Adds up the lengths of selected lines (kind 1), lightweight polylines (8, 19) and arcs (3) and
	''' shows the total in the status bar. Lengths are taken as inches. An empty selection shows 0.
	''' </summary>
	Friend Sub GetSelectedLengths()
		
		Dim i, EntityCount As Long
		Dim EntityH As Long
		Dim Line1, Line2, Line3, TotalLength As Double
		Dim TotalMeasure As String
		Dim EntityKind As Long
		
		EntityH = -1
		EntityCount = gActiveCAD.GetSelectionCount
		
		' Walks the selection with FirstSelected/NextSelected a fixed EntityCount times. Each pass
		' zeroes the two unused lengths, so only the matching kind adds to TotalLength, which
		' starts at 0.
		Call gActiveCAD.FirstSelected(EntityH)
		For i = 0 To EntityCount - 1
			EntityKind = gActiveCAD.GetKind(EntityH)
			Select Case EntityKind
				Case 1 'lngLine
					gActiveCAD.EntityLength(EntityH, Line1)
					Line2 = 0
					Line3 = 0
				Case 8, 19 'lngLwPolyline; the drafted seam outlines are polylines (19)
					gActiveCAD.EntityLength(EntityH, Line2)
					Line1 = 0
					Line3 = 0
				Case 3 'lngArc
					gActiveCAD.EntityLength(EntityH, Line3)
					Line2 = 0
					Line1 = 0
				Case Else
					Line1 = 0
					Line2 = 0
					Line3 = 0
			End Select
			
			TotalLength = TotalLength + Line1 + Line2 + Line3
			gActiveCAD.NextSelected(EntityH)
		Next i
		
		' Outside release mode the inch value comes first, with the converted value appended when
		' iUnits is 1; in release mode only the converted value is shown. Example: 10 in with
		' dUnits 2.54 and abbreviation cm gives "10 in 25.4 cm" or "25.4 cm".
		If gbReleaseMode = False Then
			TotalMeasure = CStr(Math.Round(TotalLength, 3)) & " in"
			If udtGlobal.iUnits = 1 Then TotalMeasure = TotalMeasure & " " & CStr(Math.Round(TotalLength * udtGlobal.dUnits, 3)) & " " & udtGlobal.sUnitsAbr
		Else
			TotalMeasure = CStr(Math.Round(TotalLength * udtGlobal.dUnits, 3)) & " " & udtGlobal.sUnitsAbr
		End If
		
		frmMain.sbShowMeas.Caption = TotalMeasure
		
	End Sub
	
	''' <summary>
	''' Reads the front drawing, gsDrawFrontCAD, not gActiveCAD. The caption changes only when a
	''' symbol (kind 14) is among the selected entities.
	''' </summary>
	Friend Sub GetFrontSymbolName()
		
		Dim EntityKind, i, EntityCount As Long
		Dim EntityH As Long
		Dim SymbolName As String
		
		SymbolName = ""
		EntityH = -1
		EntityCount = gsDrawFrontCAD.GetSelectionCount
		Call gsDrawFrontCAD.FirstSelected(EntityH)
		' If several symbols are selected, the last one visited sets the caption.
		For i = 0 To EntityCount - 1
			EntityKind = gsDrawFrontCAD.GetKind(EntityH)
			If EntityKind = 14 Then SymbolName = gsDrawFrontCAD.GetSymbolName(EntityH)
			gsDrawFrontCAD.NextSelected(EntityH)
		Next i
		
		If SymbolName <> "" Then
			frmMain.sbShowMeas.Caption = SymbolName
		End If
		
	End Sub
	
	''' <summary>
	''' Same as GetFrontSymbolName, but reads the back drawing gsDrawBackCAD.
	''' </summary>
	Friend Sub GetBackSymbolName()
		
		Dim EntityKind, i, EntityCount As Long
		Dim EntityH As Long
		Dim SymbolName As String
		
		SymbolName = ""
		EntityH = -1
		EntityCount = gsDrawBackCAD.GetSelectionCount
		Call gsDrawBackCAD.FirstSelected(EntityH)
		For i = 0 To EntityCount - 1
			EntityKind = gsDrawBackCAD.GetKind(EntityH)
			If EntityKind = 14 Then SymbolName = gsDrawBackCAD.GetSymbolName(EntityH)
			gsDrawBackCAD.NextSelected(EntityH)
		Next i
		
		If SymbolName <> "" Then
			frmMain.sbShowMeas.Caption = SymbolName
		End If
		
	End Sub
	
	''' <summary>
	''' Mirrors the layer's pieces across a vertical axis through the centre of their zoom extents,
	''' then restores the previous view and resets glCurrUserTool to 0. Example: extents (0, 0) to
	''' (10, 20) give an axis through (5, 10) and (5, 11).
	''' </summary>
	Friend Sub FlipSelected(ByVal lLayerNum As Integer)
		
		Dim dpP0, dpP1, dpT0, dpT1 As Point2d
		
		Try
			gActiveCAD.SetPreviewMode(False)
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If bReturnVal = True Then
				' ZoomSelectedTool must come before GetCurrentZoomBP so the extents are those of
				' the selection.
				gActiveCAD.ZoomSelectedTool()
				GetCurrentZoomBP(dpP0, dpP1)
				dpT0.X = dpP0.X + (dpP1.X - dpP0.X) / 2
				dpT0.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
				dpT1.X = dpT0.X
				dpT1.Y = dpT0.Y + 1
				MirrorSelectedBP(dpT0, dpT1, False)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.ZoomPreviousTool()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			glCurrUserTool = 0
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Mirrors the whole drawing in the same way. The selection is made through CADAll.SelectAll,
	''' while the test and mirroring use gActiveCAD, and the routine ends with ZoomAllTool instead
	''' of restoring the previous view.
	''' </summary>
	Friend Sub FlipVerticalForPrint()
		
		Dim dpP0, dpP1, dpT0, dpT1 As Point2d
		
		Try
			gActiveCAD.SetPreviewMode(False)
			CADAll.SelectAll()
			If gActiveCAD.IsAnythingSelected = True Then
				gActiveCAD.ZoomSelectedTool()
				GetCurrentZoomBP(dpP0, dpP1)
				dpT0.X = dpP0.X + (dpP1.X - dpP0.X) / 2
				dpT0.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
				dpT1.X = dpT0.X
				dpT1.Y = dpT0.Y + 1
				MirrorSelectedBP(dpT0, dpT1, False)
			End If
			gActiveCAD.DeSelectAll()
			gActiveCAD.ZoomAllTool()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			glCurrUserTool = 0
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Passes dpP0 and ScalePoint to ScaleSelectedBP for the layer's entities and finishes with
	''' ZoomAllTool, without a RedrawTool call.
	''' </summary>
	Friend Sub ScaleSelectedPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal ScalePoint As Point2d)
		
		'   This routine scale selected pieces
		'   argument variables are LayerNumber and ScaleFactor
		
		Try
			gActiveCAD.SetPreviewMode(False)
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If bReturnVal = True Then
				ScaleSelectedBP(dpP0, ScalePoint)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.ZoomAllTool()
			gActiveCAD.SetPreviewMode(True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' A line with a 1/8 circle at each end. CircleMarking colours its own circle, and the Last
	''' calls here fetch that circle again.
	''' </summary>
	Friend Sub DrawDOGS(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		CircleMarking(dpP0)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		CircleMarking(dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Moves every entity on lOldLayerNum to lNewLayerNum and keeps its colour. FirstSelected and
	''' NextSelected return False once the selection runs out, which ends the loop. There is no
	''' error handler, and preview mode is left alone.
	''' </summary>
	Friend Sub ChangeJumpsuitLayers(ByVal lOldLayerNum As Integer, ByVal lNewLayerNum As Integer)
		'   Selects all entities of a given layer
		' and changes them to the new layer
		
		Dim EntityH As Long
		
		EntityH = -1
		
		gActiveCAD.DeSelectAll()
		gActiveCAD.SetSelectionFilter(-1, lOldLayerNum, -1, -1, -1)
		gActiveCAD.SetSelectionFilterActive(True)
		bReturnVal = gActiveCAD.SelectAll()
		If bReturnVal = True Then
			bReturnVal = gActiveCAD.FirstSelected(EntityH)
			Do While bReturnVal = True
				gActiveCAD.SetLayer(EntityH, lNewLayerNum)
				bReturnVal = gActiveCAD.NextSelected(EntityH)
			Loop
		End If
		gActiveCAD.ClearSelectionFilter()
		gActiveCAD.SetSelectionFilterActive(False)
		gActiveCAD.DeSelectAll()
		gActiveCAD.ZoomAllTool()
	End Sub
	
	''' <summary>
	''' Like ChangeJumpsuitLayers, but it also recolours, makes the source layer current first,
	''' tests IsAnythingSelected and runs inside the error handler.
	''' </summary>
	Friend Sub ChangeLayers(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As Color)
		
		'   Selects all entities of a given layer
		' and changes them to the new layer
		
		Dim EntityH As Long
		
		EntityH = -1
		
		Try
			gActiveCAD.SetPreviewMode(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If gActiveCAD.IsAnythingSelected() = True Then
				bReturnVal = gActiveCAD.FirstSelected(EntityH)
				Do While bReturnVal = True
					gActiveCAD.SetLayer(EntityH, lNewLayer)
					gActiveCAD.SetColor(EntityH, lNewColor)
					bReturnVal = gActiveCAD.NextSelected(EntityH)
				Loop
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			
			gActiveCAD.RedrawTool()
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Same as CircleMarking at 1/16.
	''' </summary>
	Friend Sub SmallCircleMarking(ByVal dpP0 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		dpP1.X = dpP0.X
		dpP1.Y = dpP0.Y - 1 / 16
		
		AddCircleBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same as CircleMarking at 1/32.
	''' </summary>
	Friend Sub TinyCircleMarking(ByVal dpP0 As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		dpP1.X = dpP0.X
		dpP1.Y = dpP0.Y - 1 / 32
		
		AddCircleBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same lines as DrawXMarking.
	''' </summary>
	Friend Sub XMarking(ByVal CenterPt As Point2d)
		'   draws pattern markings
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 8
		dpP0.Y = CenterPt.Y - 1 / 8
		dpP1.X = CenterPt.X - 1 / 8
		dpP1.Y = CenterPt.Y + 1 / 8
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' A square with corners ±1/16 from CenterPt, drawn top, left, right, bottom.
	''' </summary>
	Friend Sub SmallRectangleMarking(ByVal CenterPt As Point2d)
		'   draws a rectangle marking  with the length 1/8 in and an width of 1/8 in 's
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 1 / 16
		dpP0.Y = CenterPt.Y + 1 / 16
		dpP1.X = CenterPt.X + 1 / 16
		dpP1.Y = CenterPt.Y + 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 16
		dpP0.Y = CenterPt.Y + 1 / 16
		dpP1.X = CenterPt.X - 1 / 16
		dpP1.Y = CenterPt.Y - 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 16
		dpP0.Y = CenterPt.Y + 1 / 16
		dpP1.X = CenterPt.X + 1 / 16
		dpP1.Y = CenterPt.Y - 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 16
		dpP0.Y = CenterPt.Y - 1 / 16
		dpP1.X = CenterPt.X + 1 / 16
		dpP1.Y = CenterPt.Y - 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Each notch is 1/4 long from CenterPt: Left runs in +X, Right in -X, Top in -Y and Bottom in
	''' +Y.
	''' </summary>
	Friend Sub LeftNotch(ByVal CenterPt As Point2d)
		
		'   draws a left notch with the length 1/4 in
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP1.X = CenterPt.X + 1 / 4
		dpP1.Y = CenterPt.Y
		
		AddLineBP(CenterPt, dpP1)
		
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	Friend Sub RightNotch(ByVal CenterPt As Point2d)
		
		'   draws a right notch with the length 1/4 in
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP1.X = CenterPt.X - 1 / 4
		dpP1.Y = CenterPt.Y
		
		AddLineBP(CenterPt, dpP1)
		
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	Friend Sub TopNotch(ByVal CenterPt As Point2d)
		
		'   draws a top notch with the length 1/4 in
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 1 / 4
		
		AddLineBP(CenterPt, dpP1)
		
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	Friend Sub BottomNotch(ByVal CenterPt As Point2d)
		
		'draws a bottom notch with the length 1/4 in
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y + 1 / 4
		
		AddLineBP(CenterPt, dpP1)
		
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Two diagonals and a plus. LinePt gives a point 1/8 from the centre at ±45° from the leftward
	''' direction, and Locate runs 1/4 from there back through the centre, so each diagonal crosses
	''' the centre; the first dpP1 values are replaced by Locate.
	''' </summary>
	Friend Sub StarMarking(ByVal CenterPt As Point2d)
		'   draws a star marking
		
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		Dim dpP2 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y
		
		LinePt(CenterPt, dpP0, 1 / 8, DEG2RAD(45), dpP2)
		Locate(dpP2, CenterPt, 1 / 4, dpP1)
		
		AddLineBP(dpP2, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y
		
		LinePt(CenterPt, dpP0, 1 / 8, DEG2RAD(-45), dpP2)
		Locate(dpP2, CenterPt, 1 / 4, dpP1)
		
		AddLineBP(dpP2, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 8
		dpP0.Y = CenterPt.Y
		dpP1.X = CenterPt.X + 1 / 8
		dpP1.Y = CenterPt.Y
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 1 / 8
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 1 / 8
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' dAngle is in degrees and is converted with DEG2RAD before RotateSelectedBP. No error handler
	''' wraps these calls.
	''' </summary>
	Friend Sub RotatePieces(ByVal lLayerNum As Long, ByVal dpP0 As Point2d, ByVal dAngle As Double)
		
		'   This routine rotates the pieces on a layer by dAngle degrees around dpP0
		
		gActiveCAD.SetPreviewMode(False)
		gActiveCAD.DeSelectAll()
		gActiveCAD.SetLayer(-1, lLayerNum)
		gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
		gActiveCAD.SetSelectionFilterActive(True)
		
		bReturnVal = gActiveCAD.SelectAll()
		If gActiveCAD.IsAnythingSelected = True Then
			RotateSelectedBP(dpP0, DEG2RAD(dAngle))
		End If
		
		gActiveCAD.ClearSelectionFilter()
		gActiveCAD.SetSelectionFilterActive(False)
		
		gActiveCAD.DeSelectAll()
		gActiveCAD.RedrawTool()
		gActiveCAD.SetPreviewMode(True)
		
	End Sub
	
	''' <summary>
	''' Colour colDartLeg with line type 41, the same pair DrawBoningCenterCurve uses for arcs.
	''' </summary>
	Friend Sub DrawBoningCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		'   Draws the centerline as a dashed line
		Dim EntityH As Long
		Dim iLineType As Integer
		
		EntityH = -1
		
		iLineType = 41
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colDartLeg)
			gActiveCAD.SetLineType(EntityH, iLineType)
		End If
		
	End Sub
	
	Friend Sub DrawBoningCenterCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
		'   Draws the centerline as a line with the linetype
		Dim EntityH As Long
		Dim iLineType As Integer
		
		EntityH = -1
		
		iLineType = 41
		
		AddArcBP(dpP0, dpP1, dpP2)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colDartLeg)
			gActiveCAD.SetLineType(EntityH, iLineType)
		End If
		
	End Sub
	
	''' <summary>
	''' Places a 1/8 circle at X = -BustPoint and Y = Cf + 11/4 - BustDepth + BustAdj. Example: Cf
	''' 14, BustDepth 9 and BustAdj 0 give Y 7.75.
	''' </summary>
	Friend Sub DrawSloperBustPt(ByVal BustAdj As Double)
		' draws a bust point notch
		
		Dim dpP0, dpP1 As Point2d
		Dim EntityH As Long
		
		EntityH = -1
		
		dpP1 = New Point2d
		
		dpP0.X = -udtShell.BustPoint
		dpP0.Y = udtMeas.Cf + (11 / 4) - udtShell.BustDepth + BustAdj
		
		dpP1.X = dpP0.X
		dpP1.Y = dpP0.Y - 1 / 8
		
		AddCircleBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Draws a front side vent: a line from the vent top dp4 across to the facing edge, the facing
	''' edge down to the hem, a marking line, the hem segment and, with no hem treatment, a
	''' seam-allowance corner. Nothing is drawn unless giFBodySide is 0. FSideHem is ByVal, so the
	''' HemShape 100 adjustment is local.
	''' </summary>
	Friend Sub DrawFrontSideVent(ByVal FinLength As Double, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		
		'   .  Draws a Vent
		'   1) Connect Side Hem to Corner Hem
		'   2) Draw Facing for Vent
		
		Dim dp0, dp1, dp2, dp3, dp4, dpNew0, dpNew1 As Point2d
		Dim Slope, dSeamAll, FacingDepth As Double
		
		If udtStyle.HemShape = 100 Then
			FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth
		End If
		
		If giFBodySide = 0 Then
			' Any hem treatment, centre-front extension or tummy adjustment makes the facing
			' corner SeamAll deep; otherwise it takes the hem width.
			If udtStyle.HemlineTreatment > 0 Or udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
				dSeamAll = udtSetting.SeamAll
			Else
				dSeamAll = udtSetting.HemWidth
			End If
			If udtStyleText.UStyle = "Side Placket" Then
				' Example: ButtonWidth 0.5 and SeamAll 0.625 give FacingDepth 1 + 0.375 + 0.625 =
				' 2.
				FacingDepth = (udtSetting.ButtonWidth * 2) + (3 / 8) + udtSetting.SeamAll
			Else
				FacingDepth = udtSetting.PleatWidth
			End If
			
			gActiveCAD.SetLayer(-1, iLayerNum)
			gActiveCAD.SetColor(-1, LayerColor)
			
			' dp4 is the vent top. WaistFit 3 puts it at the hip X, at waist level for side
			' plackets and at FinLength + KickPleatHeight otherwise. For other fits, when that
			' level lies beyond the hip in Y, a side placket starts at Y 0 and other styles take a
			' point from LocatePtArc through hip and waist; otherwise it starts at the hem X at
			' that level.
			Select Case udtStyle.WaistFit
				Case 3
					If udtStyleText.UStyle = "Side Placket" Then
						dp4.X = FSideHip.X
						dp4.Y = FSideWaist.Y
					Else
						dp4.X = FSideHip.X
						dp4.Y = FinLength + udtSetting.KickPleatHeight
					End If
				Case Else
					If FinLength + udtSetting.KickPleatHeight > FSideHip.Y Then
						If udtStyleText.UStyle = "Side Placket" Then
							dp4.X = FSideHip.X
							dp4.Y = 0
						Else
							Slope = (FinLength + udtSetting.KickPleatHeight) - FSideHip.Y
							dp0.X = FSideHip.X
							dp0.Y = FSideHip.Y + 1 / 4
							LocatePtArc(FSideHip, dp0, FSideWaist, Slope, dp4)
						End If
					Else
						dp4.X = FSideHem.X
						dp4.Y = FinLength + udtSetting.KickPleatHeight
					End If
			End Select
			
			'draw vent and facing
			dpNew0.X = FSideHem.X - FacingDepth
			' The facing lies FacingDepth toward -X from the hem; for example hem X 10 and depth 2
			' put the facing edge at X 8.
			dpNew0.Y = dp4.Y
			dpNew1.X = dpNew0.X
			dpNew1.Y = FSideHem.Y
			AddLineBP(dp4, dpNew0)
			AddLineBP(dpNew0, dpNew1)
			If udtStyleText.UStyle = "Side Placket" Then
				LocateMid(dp4, dpNew0, dp2)
				LocateMid(FSideHem, dpNew1, dp3)
				DrawMarkings(dp2, dp3)
			Else
				dp0.X = FSideHip.X
				dp0.Y = FSideHem.Y + udtSetting.KickPleatHeight
				DrawMarkings(dp0, FSideHem)
			End If
			' Only a plain hem of shape 1 with no treatment, tummy adjustment or extension gets
			' the hemline routine; other cases get a plain line.
			If udtStyle.HemlineTreatment = 0 And udtStyle.HemShape = 1 And udtSetting.TummyAdj = 0 And udtSetting.CfExtension = 0 Then
				' Then draw hemline
				DrawHemline(dpNew1, FSideHem)
			Else
				AddLineBP(dpNew1, FSideHem)
			End If
			
			'   add the back facing seam allowance
			Select Case udtStyle.HemlineTreatment
				Case 0
					If udtSetting.SeamAll > 0 And udtStyle.HemShape = 1 Then
						dp0.X = dpNew1.X - udtSetting.SeamAll
						dp0.Y = dpNew1.Y
						dp1.X = dp0.X
						dp1.Y = dpNew1.Y - dSeamAll
						DrawHemlineSeam(dp0, dp1)
						dp0.X = FSideHem.X
						dp0.Y = FSideHem.Y - dSeamAll
						dp1.X = dpNew1.X - udtSetting.SeamAll
						dp1.Y = dp0.Y
						DrawHemlineSeam(dp0, dp1)
					End If
				Case Else
			End Select
			
		End If
		
	End Sub
	
	''' <summary>
	''' Back vent, mirrored to +X. Unlike the front version it has no body-side check, HemShapes 3
	''' and 4 also force SeamAll depth, and the side placket facing uses one button width instead of
	''' two.
	''' </summary>
	Friend Sub DrawBackSideVent(ByVal FinLength As Double, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByVal BSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
		
		'   .  Draws a Vent
		'   1) Connect Side Hem to Corner Hem
		'   2) Draw Facing for Vent
		
		Dim dp0, dp1, dp2, dp3, dp4, dpNew0, dpNew1 As Point2d
		Dim dSeamAll, FacingDepth As Double
		
		
		If udtStyle.HemShape = 100 Then
			BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth
		End If
		
		If udtStyle.HemlineTreatment > 0 Or udtSetting.CbExtension <> 0 Or udtSetting.TummyAdj > 0 Then
			dSeamAll = udtSetting.SeamAll
		Else
			dSeamAll = udtSetting.HemWidth
		End If
		
		If udtStyle.HemShape = 3 Or udtStyle.HemShape = 4 Then
			dSeamAll = udtSetting.SeamAll
		End If
		
		If udtStyleText.UStyle = "Side Placket" Then
			FacingDepth = udtSetting.ButtonWidth + (3 / 8) + udtSetting.SeamAll
		Else
			FacingDepth = udtSetting.PleatWidth
		End If
		
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
		Select Case udtStyle.WaistFit
			Case 3
				If udtStyleText.UStyle = "Side Placket" Then
					dp4.X = BSideHip.X
					dp4.Y = BSideWaist.Y
				Else
					dp4.X = BSideHip.X
					dp4.Y = FinLength + udtSetting.KickPleatHeight
				End If
			Case Else
				' For fits other than 3, a vent top beyond the hip in Y starts at the hip X at Y
				' 0; there is no LocatePtArc step on this side.
				If FinLength + udtSetting.KickPleatHeight > BSideHip.Y Then
					dp4.X = BSideHip.X
					dp4.Y = 0
				Else
					dp4.X = BSideHem.X
					dp4.Y = FinLength + udtSetting.KickPleatHeight
				End If
		End Select
		
		dpNew0.X = BSideHem.X + FacingDepth
		dpNew0.Y = dp4.Y
		dpNew1.X = dpNew0.X
		dpNew1.Y = BSideHem.Y
		AddLineBP(dp4, dpNew0)
		AddLineBP(dpNew0, dpNew1)
		If udtStyleText.UStyle = "Side Placket" Then
			LocateMid(dp4, dpNew0, dp2)
			LocateMid(BSideHem, dpNew1, dp3)
			DrawMarkings(dp2, dp3)
		Else
			dp0.X = BSideHip.X
			dp0.Y = BSideHem.Y + udtSetting.KickPleatHeight
			DrawMarkings(dp0, BSideHem)
		End If
		' And binds tighter than Or, so this reads (treatment 0 and shape 1) or (shape 3 with no
		' tummy adjustment and no extension).
		If udtStyle.HemlineTreatment = 0 And udtStyle.HemShape = 1 Or udtStyle.HemShape = 3 And udtSetting.TummyAdj = 0 And udtSetting.CbExtension = 0 Then
			' Then draw hemline
			DrawHemline(dpNew1, BSideHem)
		Else
			AddLineBP(dpNew1, BSideHem)
		End If
		
		'   add the back facing seam allowance
		Select Case udtStyle.HemlineTreatment
			Case 0
				' Likewise this reads (SeamAll > 0 and shape 1) or shape 3.
				If udtSetting.SeamAll > 0 And udtStyle.HemShape = 1 Or udtStyle.HemShape = 3 Then
					dp0.X = dpNew1.X + udtSetting.SeamAll
					dp0.Y = dpNew1.Y
					dp1.X = dp0.X
					dp1.Y = dpNew1.Y - dSeamAll
					DrawHemlineSeam(dp0, dp1)
					dp0.X = BSideHem.X
					dp0.Y = BSideHem.Y - dSeamAll
					dp1.X = dpNew1.X + udtSetting.SeamAll
					dp1.Y = dp0.Y
					DrawHemlineSeam(dp0, dp1)
				End If
			Case Else
		End Select
		
	End Sub
	
	''' <summary>
	''' Draws darts 1 unit wide at the centre back, for seated figures only. Each dart points to
	''' TorsoDartPosition in X, with legs from CbNeckPt.X at ±1/2 around its level and a centre
	''' line. Levels are 3/4 and 1/2 of CbNeckPt.Y, plus 1/4 when NumBTorsoDarts is 0, and BClosure
	''' 4 repeats them mirrored to -X.
	''' </summary>
	Friend Sub DrawCenterBackDarts(ByVal CbNeckPt As Point2d)
		'   draw the center back and side back darts
		
		Dim dpP0, dpP1, dpP2, dpP3 As Point2d
		Dim TorsoDartPosition As Double
		
		Select Case udtStyle.BNeckline
			Case 100 'V Neckline
			Case Else
				Select Case udtStyleText.UStyle
					' These styles return before any dart is drawn.
					Case "Strapless", "Victorian", "Corset 3", "Strapped", "Capelet"
						Exit Sub
					Case Else
						' Example: CbNeckPt (0, 16), BWidth 16 and BDarts not 100 give
						' TorsoDartPosition 4, so the first dart points to (4, 12) with legs from
						' (0, 12.5) and (0, 11.5).
						If udtMeas.SeatedFigure = True Then
							'	draw the center back darts
							Select Case udtStyle.BDarts
								Case 100
									TorsoDartPosition = udtSetting.BTorsoDartPosition
								Case Else
									TorsoDartPosition = (udtMeas.BWidth / 2) / 2
							End Select
							
							dpP1.X = CbNeckPt.X + TorsoDartPosition
							dpP1.Y = CbNeckPt.Y * 3 / 4
							dpP0.X = CbNeckPt.X
							dpP0.Y = dpP1.Y
							dpP2.X = CbNeckPt.X
							dpP2.Y = dpP1.Y + 1 / 2
							dpP3.X = dpP2.X
							dpP3.Y = dpP1.Y - 1 / 2
							DrawDartLeg(dpP2, dpP1)
							DrawDartLeg(dpP3, dpP1)
							DrawDartCenter(dpP0, dpP1)
							
							dpP1.Y = CbNeckPt.Y * 1 / 2
							dpP0.X = CbNeckPt.X
							dpP0.Y = dpP1.Y
							dpP2.X = CbNeckPt.X
							dpP2.Y = dpP1.Y + 1 / 2
							dpP3.X = dpP2.X
							dpP3.Y = dpP1.Y - 1 / 2
							DrawDartLeg(dpP2, dpP1)
							DrawDartLeg(dpP3, dpP1)
							DrawDartCenter(dpP0, dpP1)
							
							If udtStyle.NumBTorsoDarts = 0 Then
								dpP1.Y = CbNeckPt.Y * 1 / 4
								dpP0.X = CbNeckPt.X
								dpP0.Y = dpP1.Y
								dpP2.X = CbNeckPt.X
								dpP2.Y = dpP1.Y + 1 / 2
								dpP3.X = dpP2.X
								dpP3.Y = dpP1.Y - 1 / 2
								DrawDartLeg(dpP2, dpP1)
								DrawDartLeg(dpP3, dpP1)
								DrawDartCenter(dpP0, dpP1)
							End If
							
							If udtStyle.BClosure = 4 Then
								dpP1.X = CbNeckPt.X - TorsoDartPosition
								dpP1.Y = CbNeckPt.Y * 3 / 4
								dpP0.X = CbNeckPt.X
								dpP0.Y = dpP1.Y
								dpP2.X = CbNeckPt.X
								dpP2.Y = dpP1.Y + 1 / 2
								dpP3.X = dpP2.X
								dpP3.Y = dpP1.Y - 1 / 2
								DrawDartLeg(dpP2, dpP1)
								DrawDartLeg(dpP3, dpP1)
								DrawDartCenter(dpP0, dpP1)
								
								dpP1.Y = CbNeckPt.Y * 1 / 2
								dpP0.X = CbNeckPt.X
								dpP0.Y = dpP1.Y
								dpP2.X = CbNeckPt.X
								dpP2.Y = dpP1.Y + 1 / 2
								dpP3.X = dpP2.X
								dpP3.Y = dpP1.Y - 1 / 2
								DrawDartLeg(dpP2, dpP1)
								DrawDartLeg(dpP3, dpP1)
								DrawDartCenter(dpP0, dpP1)
								
								If udtStyle.NumBTorsoDarts = 0 Then
									dpP1.Y = CbNeckPt.Y * 1 / 4
									dpP0.X = CbNeckPt.X
									dpP0.Y = dpP1.Y
									dpP2.X = CbNeckPt.X
									dpP2.Y = dpP1.Y + 1 / 2
									dpP3.X = dpP2.X
									dpP3.Y = dpP1.Y - 1 / 2
									DrawDartLeg(dpP2, dpP1)
									DrawDartLeg(dpP3, dpP1)
									DrawDartCenter(dpP0, dpP1)
								End If
							End If
							
						End If
				End Select
		End Select
		
	End Sub
	
	''' <summary>
	''' Adds a marking line and labels it with gsPieceName, which the caller must set first; the
	''' label sits at X dTextPlace, 1/8 beyond the start point in Y.
	''' </summary>
	Friend Sub DrawSloperMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dTextPlace As Double)
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = dTextPlace
		dpP0.Y = dpP0.Y + 1 / 8
		
		AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
		
	End Sub
	
	''' <summary>
	''' Same steps as DrawMarkings.
	''' </summary>
	Friend Sub DrawKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		
		Dim EntityH As Long
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Adds the kneeline and, for three lower styles on seated figures, two arcs from dpP0 guided
	''' by points around the line's midpoint.
	''' </summary>
	Friend Sub DrawBackKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
		
		Dim EntityH As Long
		Dim dpP2 As Point2d
		
		EntityH = -1
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		Select Case udtStyleText.LStyle
			Case "Side Panel", "Panel", "Convertible"
				If udtMeas.SeatedFigure = True Then
					Dim dpP3 As Point2d
					LocateMid(dpP0, dpP1, dpP2)
					' Example for the two-point form with dpP0 (0, 20) and dpP1 (8, 20): the first
					' arc passes (4, 19.5) to (8, 20); the second change brings dpP2 back to (4,
					' 20), so the second arc runs through the midpoint itself. The three-point
					' form also moves the arc's end to dpP1.Y - 1/2 and then + 1/2.
					Select Case giGarmentType
						Case 5
							' For garment type 5, BDarts 100 chooses the form with shifted arc
							' ends.
							If udtStyleText.LStyle = "Princess" Or udtStyle.BDarts = 100 Or udtStyle.BDarts = 100 Or udtStyle.BDarts = 100 Then
								dpP3.X = dpP1.X
								dpP3.Y = dpP1.Y - 1 / 2
								
								dpP2.X = dpP2.X
								dpP2.Y = dpP2.Y - 1 / 2
								
								DrawArcMarkings(dpP0, dpP2, dpP3)
								
								dpP3.Y = dpP1.Y + 1 / 2
								
								dpP2.X = dpP2.X
								dpP2.Y = dpP2.Y + 1 / 2
								
								DrawArcMarkings(dpP0, dpP2, dpP3)
							Else
								dpP2.X = dpP2.X
								dpP2.Y = dpP2.Y - 1 / 2
								DrawArcMarkings(dpP0, dpP2, dpP1)
								dpP2.X = dpP2.X
								dpP2.Y = dpP2.Y + 1 / 2
								DrawArcMarkings(dpP0, dpP2, dpP1)
							End If
						Case Else
							Select Case udtStyleText.LDarts
								Case "Princess"
									dpP3.X = dpP1.X
									dpP3.Y = dpP1.Y - 1 / 2
									
									dpP2.X = dpP2.X
									dpP2.Y = dpP2.Y - 1 / 2
									
									DrawArcMarkings(dpP0, dpP2, dpP3)
									
									dpP3.Y = dpP1.Y + 1 / 2
									
									dpP2.X = dpP2.X
									dpP2.Y = dpP2.Y + 1 / 2
									
									DrawArcMarkings(dpP0, dpP2, dpP3)
								Case Else
									dpP2.X = dpP2.X
									dpP2.Y = dpP2.Y - 1 / 2
									DrawArcMarkings(dpP0, dpP2, dpP1)
									dpP2.X = dpP2.X
									dpP2.Y = dpP2.Y + 1 / 2
									DrawArcMarkings(dpP0, dpP2, dpP1)
							End Select
					End Select
				End If
		End Select
		
	End Sub
	
	''' <summary>
	''' Draws guide lines on layers 108 and 112 around CenterPt, then moves layer 112 by (-25, 0)
	''' through SeparatePieces, which also records that move in the sloper offsets.
	''' </summary>
	Friend Sub TestRectangle(ByVal CenterPt As Point2d)
		
		Dim dpP0, dpP1 As Point2d
		
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, colLFront)
		
		'   draw a 20 in reference rectangle
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 10
		dpP1.X = CenterPt.X + 10
		dpP1.Y = CenterPt.Y + 10
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 10
		dpP1.X = CenterPt.X - 10
		dpP1.Y = CenterPt.Y - 10
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = CenterPt.X + 10
		dpP0.Y = CenterPt.Y + 10
		dpP1.X = CenterPt.X + 10
		dpP1.Y = CenterPt.Y - 10
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = CenterPt.X - 10
		dpP0.Y = CenterPt.Y - 10
		dpP1.X = CenterPt.X + 10
		dpP1.Y = CenterPt.Y - 10
		AddLineBP(dpP0, dpP1)
		
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		
		'   draw a 20 in reference rectangle
		dpP0.X = CenterPt.X + 10
		dpP0.Y = CenterPt.Y + 10
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y + 10
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = CenterPt.X
		dpP0.Y = CenterPt.Y + 10
		dpP1.X = CenterPt.X - 10
		dpP1.Y = CenterPt.Y - 10
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = CenterPt.X + 10
		dpP0.Y = CenterPt.Y + 10
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 10
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = CenterPt.X - 10
		dpP0.Y = CenterPt.Y - 10
		dpP1.X = CenterPt.X
		dpP1.Y = CenterPt.Y - 10
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = -25
		dpP0.Y = 0
		SeparatePieces(112, dpP0)
		
	End Sub
	
	''' <summary>
	''' A 1/8 square plus both diagonals.
	''' </summary>
	Friend Sub SmallFilledRectangleMarking(ByVal CenterPt As Point2d)
		'   draws a rectangle marking  with the length 1/8 in and an width of 1/8 in 's
		Dim EntityH As Long
		Dim dpP0 As Point2d
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		dpP0.X = CenterPt.X - 1 / 16
		dpP0.Y = CenterPt.Y + 1 / 16
		dpP1.X = CenterPt.X + 1 / 16
		dpP1.Y = CenterPt.Y + 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 16
		dpP0.Y = CenterPt.Y + 1 / 16
		dpP1.X = CenterPt.X - 1 / 16
		dpP1.Y = CenterPt.Y - 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 16
		dpP0.Y = CenterPt.Y + 1 / 16
		dpP1.X = CenterPt.X + 1 / 16
		dpP1.Y = CenterPt.Y - 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 16
		dpP0.Y = CenterPt.Y - 1 / 16
		dpP1.X = CenterPt.X + 1 / 16
		dpP1.Y = CenterPt.Y - 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X - 1 / 16
		dpP0.Y = CenterPt.Y - 1 / 16
		dpP1.X = CenterPt.X + 1 / 16
		dpP1.Y = CenterPt.Y + 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
		dpP0.X = CenterPt.X + 1 / 16
		dpP0.Y = CenterPt.Y - 1 / 16
		dpP1.X = CenterPt.X - 1 / 16
		dpP1.Y = CenterPt.Y + 1 / 16
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
	End Sub
	
	''' <summary>
	''' Re-layers and recolours like ChangeLayers, but it does not make the source layer current,
	''' tests the SelectAll result, has no error handler and ends with ZoomAllTool.
	''' </summary>
	Friend Sub ChangeSelectedLayer(ByVal lLayerNum As Integer, ByVal lNewLayer As Integer, ByVal lNewColor As Color)
		'   Selects all entities of a given layer
		' and changes them to the new layer
		
		Dim EntityH As Long
		
		EntityH = -1
		
		gActiveCAD.SetPreviewMode(False)
		
		gActiveCAD.DeSelectAll()
		gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
		gActiveCAD.SetSelectionFilterActive(True)
		
		bReturnVal = gActiveCAD.SelectAll()
		If bReturnVal = True Then
			bReturnVal = gActiveCAD.FirstSelected(EntityH)
			Do While bReturnVal = True
				gActiveCAD.SetLayer(EntityH, lNewLayer)
				gActiveCAD.SetColor(EntityH, lNewColor)
				bReturnVal = gActiveCAD.NextSelected(EntityH)
			Loop
		End If
		
		gActiveCAD.ClearSelectionFilter()
		gActiveCAD.SetSelectionFilterActive(False)
		gActiveCAD.DeSelectAll()
		gActiveCAD.ZoomAllTool()
		
		gActiveCAD.SetPreviewMode(True)
		
	End Sub
	
	''' <summary>
	''' Maps a piece code iPattern to a layer number and colour, using garment type and
	''' giComponentFlag to choose upper layers (100 to 107, or facings) or lower layers (108 to
	''' 115), then makes both current; codes 9 to 16 map directly. A combination that matches no
	''' case leaves the ByRef arguments as passed, and those values are still made current. Example:
	''' iPattern 2, type 3, component 5 give 112 and colLBack.
	''' </summary>
	Friend Sub GetLayer(ByRef iLayerNum As Integer, ByRef LayerColor As Color, ByVal iPattern As Integer)
		
		Select Case iPattern
			Case 1
				Select Case giGarmentType
					Case 1
						Select Case udtStyleText.UStyle
							Case "Fitting Skirt", "Fitting Pants"
								iLayerNum = 108
								LayerColor = colLFront
							Case Else
								iLayerNum = 100
								LayerColor = colUFront
						End Select
					Case 2, 7, 4, 14, 5
						' Component flag 2 sends most upper styles to the front facing layer 129,
						' while Strapless stays on 100.
						Select Case giComponentFlag
							Case 2
								Select Case udtStyleText.UStyle
									Case "Strapless"
										iLayerNum = 100
										LayerColor = colUFront
									Case Else
										iLayerNum = 129
										LayerColor = colFacingFront
								End Select
							Case Else
								iLayerNum = 100
								LayerColor = colUFront
						End Select
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 108
								LayerColor = colLFront
							Case Else
								' Only component flags 1, 2, 3 and 5 are mapped here; other flags
								' leave the arguments unchanged.
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 100
										LayerColor = colUFront
									Case 5
										iLayerNum = 108
										LayerColor = colLFront
								End Select
						End Select
					Case 3, gtPMB05, gtPMB07
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 100
								LayerColor = colUFront
							Case 5
								iLayerNum = 108
								LayerColor = colLFront
						End Select
					Case 8, gtPMB06
						iLayerNum = 108
						LayerColor = colLFront
				End Select
			Case 2
				Select Case giGarmentType
					Case 1
						Select Case udtStyleText.UStyle
							Case "Fitting Skirt", "Fitting Pants"
								iLayerNum = 112
								LayerColor = colLBack
							Case Else
								iLayerNum = 104
								LayerColor = colUBack
						End Select
					Case 2, 7, 4, 14, 5
						iLayerNum = 104
						LayerColor = colUBack
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 112
								LayerColor = colLBack
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 104
										LayerColor = colUBack
									Case 5
										iLayerNum = 112
										LayerColor = colLBack
								End Select
						End Select
					Case 3, gtPMB05, gtPMB07
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 104
								LayerColor = colUBack
							Case 5
								iLayerNum = 112
								LayerColor = colLBack
						End Select
					Case 8, gtPMB06
						iLayerNum = 112
						LayerColor = colLBack
				End Select
			Case 7
				Select Case giGarmentType
					Case 2, 7, 4, 1, 14, 5
						Select Case giComponentFlag
							Case 2
								Select Case udtStyleText.UStyle
									Case "Strapless"
										iLayerNum = 102
										LayerColor = colUSFront
									Case Else
										iLayerNum = 177
										LayerColor = colFacingSideFront
								End Select
							Case Else
								iLayerNum = 102
								LayerColor = colUSFront
						End Select
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 109
								LayerColor = colLSFront
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 102
										LayerColor = colUSFront
									Case 5
										iLayerNum = 109
										LayerColor = colLSFront
								End Select
						End Select
					Case 3, gtPMB05, gtPMB07
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 102
								LayerColor = colUSFront
							Case 5
								iLayerNum = 109
								LayerColor = colLSFront
						End Select
					Case 8, gtPMB06
						iLayerNum = 109
						LayerColor = colLSFront
				End Select
			Case 8
				Select Case giGarmentType
					Case 2, 7, 4, 1, 14, 5
						iLayerNum = 105
						LayerColor = colUSBack
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 113
								LayerColor = colLSBack
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 105
										LayerColor = colUSBack
									Case 5
										iLayerNum = 113
										LayerColor = colLSBack
								End Select
						End Select
					Case 3, gtPMB05, gtPMB07
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 105
								LayerColor = colUSBack
							Case 5
								iLayerNum = 113
								LayerColor = colLSBack
						End Select
					Case 8, gtPMB06
						iLayerNum = 113
						LayerColor = colLSBack
				End Select
			Case 3
				Select Case giGarmentType
					Case 2, 7, 4, 1, 14, 5
						iLayerNum = 101
						LayerColor = colUCFront
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 111
								LayerColor = colLCFront
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 101
										LayerColor = colUCFront
									Case 5
										iLayerNum = 111
										LayerColor = colLCFront
								End Select
						End Select
					Case 3, gtPMB05, gtPMB07
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 101
								LayerColor = colUCFront
							Case 5
								iLayerNum = 111
								LayerColor = colLCFront
						End Select
					Case 8, gtPMB06
						iLayerNum = 111
						LayerColor = colLCFront
				End Select
			Case 4
				Select Case giGarmentType
					Case 2, 7, 4, 1, 14, 5
						iLayerNum = 107
						LayerColor = colUCBack
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 115
								LayerColor = colLCBack
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 107
										LayerColor = colUCBack
									Case 5
										iLayerNum = 115
										LayerColor = colLCBack
								End Select
						End Select
					Case 3, gtPMB05, gtPMB07
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 107
								LayerColor = colUCBack
							Case 5
								iLayerNum = 115
								LayerColor = colLCBack
						End Select
					Case 8, gtPMB06
						iLayerNum = 115
						LayerColor = colLCBack
				End Select
			Case 5
				Select Case giGarmentType
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 110
								LayerColor = colLSSFront
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 103
										LayerColor = colUSSFront
									Case 5
										iLayerNum = 110
										LayerColor = colLSSFront
								End Select
						End Select
					Case 2, 7, 4, 1, 14, 3, gtPMB05, gtPMB07, 5
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 103
								LayerColor = colUSSFront
							Case 5
								iLayerNum = 110
								LayerColor = colLSSFront
						End Select
					Case 8, gtPMB06
						iLayerNum = 110
						LayerColor = colLSSFront
				End Select
			Case 6
				Select Case giGarmentType
					Case gtPMB08
						Select Case udtStyleText.UStyle
							Case "Lehenga Skirt"
								iLayerNum = 114
								LayerColor = colLSSBack
							Case Else
								Select Case giComponentFlag
									Case 1, 2, 3
										iLayerNum = 106
										LayerColor = colUSSBack
									Case 5
										iLayerNum = 114
										LayerColor = colLSSBack
								End Select
						End Select
					Case 2, 7, 4, 1, 14, 3, gtPMB05, gtPMB07, 5
						Select Case giComponentFlag
							Case 1, 2, 3
								iLayerNum = 106
								LayerColor = colUSSBack
							Case 5
								iLayerNum = 114
								LayerColor = colLSSBack
						End Select
					Case 8, gtPMB06
						iLayerNum = 114
						LayerColor = colLSSBack
				End Select
			Case 9
				iLayerNum = 131
				LayerColor = colYFront
			Case 10
				iLayerNum = 132
				LayerColor = colYBack
			Case 11
				iLayerNum = 133
				LayerColor = colYSFront
			Case 12
				iLayerNum = 134
				LayerColor = colYSBack
			Case 13
				iLayerNum = 129
				LayerColor = colFacingFront
			Case 15
				iLayerNum = 139
				LayerColor = colFacingBack
			Case 14
				iLayerNum = 177
				LayerColor = colFacingSideFront
			Case 16
				iLayerNum = 178
				LayerColor = colFacingSideBack
		End Select
		
		' Runs after every branch, so later AddLineBP calls go on this layer in this colour.
		gActiveCAD.SetLayer(-1, iLayerNum)
		gActiveCAD.SetColor(-1, LayerColor)
		
	End Sub
	
	''' <summary>
	''' Draws a vertical stub of length dSeamAll × iIncrement, in +Y when bAdd is True and in -Y
	''' otherwise. Example: 0.625 × 2 gives 1.25.
	''' </summary>
	Friend Sub DrawVerticalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		Select Case bAdd
			Case True
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + (dSeamAll * iIncrement)
			Case Else
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y - (dSeamAll * iIncrement)
		End Select
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Builds a vertical guide point as DrawVerticalCenterSeams does, then LinePt turns from it by
	''' dAngle degrees (negated when bAdd is False) at distance dSeamAll. dpP1 is passed both as the
	''' guide and as the output, so the guide is overwritten by the result.
	''' </summary>
	Friend Sub DrawDiagonalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal dAngle As Double, ByVal iIncrement As Double)
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		ClearPoint(dpP1)
		
		Select Case bAdd
			Case True
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y + (dSeamAll * iIncrement)
				LinePt(dpP0, dpP1, dSeamAll, DEG2RAD(dAngle), dpP1)
			Case Else
				dpP1.X = dpP0.X
				dpP1.Y = dpP0.Y - (dSeamAll * iIncrement)
				LinePt(dpP0, dpP1, dSeamAll, -DEG2RAD(dAngle), dpP1)
		End Select
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Horizontal counterpart of DrawVerticalCenterSeams: +X when bAdd is True, -X otherwise.
	''' </summary>
	Friend Sub DrawHorzCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
		
		Dim EntityH As Long
		Dim dpP1 As Point2d
		
		EntityH = -1
		
		Select Case bAdd
			Case True
				dpP1.X = dpP0.X + (dSeamAll * iIncrement)
				dpP1.Y = dpP0.Y
			Case Else
				dpP1.X = dpP0.X - (dSeamAll * iIncrement)
				dpP1.Y = dpP0.Y
		End Select
		
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(EntityH)
		If bReturnVal = True Then
			gActiveCAD.SetCurrentEntity(EntityH)
			gActiveCAD.SetColor(EntityH, colMarking)
		End If
		
	End Sub
	
	''' <summary>
	''' Same as FlipSelected: the axis from dpT0 to dpT0 + (0, 1) is vertical.
	''' </summary>
	Friend Sub FlipSelectedVertical(ByVal lLayerNum As Integer)
		
		Dim dpP0, dpP1, dpT0, dpT1 As Point2d
		
		Try
			gActiveCAD.SetPreviewMode(False)
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If bReturnVal = True Then
				gActiveCAD.ZoomSelectedTool()
				GetCurrentZoomBP(dpP0, dpP1)
				dpT0.X = dpP0.X + (dpP1.X - dpP0.X) / 2
				dpT0.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
				dpT1.X = dpT0.X
				dpT1.Y = dpT0.Y + 1
				MirrorSelectedBP(dpT0, dpT1, False)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.ZoomPreviousTool()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			
			glCurrUserTool = 0
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' The axis from dpT0 to dpT0 + (1, 0) is horizontal, so the pieces are mirrored across Y about
	''' the centre of their extents.
	''' </summary>
	Friend Sub FlipSelectedHorizontal(ByVal lLayerNum As Integer)
		
		Dim dpP0, dpP1, dpT0, dpT1 As Point2d
		
		Try
			gActiveCAD.SetPreviewMode(False)
			gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If bReturnVal = True Then
				gActiveCAD.ZoomSelectedTool()
				GetCurrentZoomBP(dpP0, dpP1)
				dpT0.X = dpP0.X + (dpP1.X - dpP0.X) / 2
				dpT0.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
				dpT1.X = dpT0.X + 1
				dpT1.Y = dpT0.Y
				MirrorSelectedBP(dpT0, dpT1, False)
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			gActiveCAD.DeSelectAll()
			gActiveCAD.ZoomPreviousTool()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			
			glCurrUserTool = 0
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' The local bReturnVal hides the module field, so this routine leaves the shared flag
	''' unchanged.
	''' </summary>
	Friend Sub ChangeLayersAndColors(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As Color)
		Dim bReturnVal As Boolean
		Dim EntityH As Long
		
		EntityH = -1
		
		Try
			gActiveCAD.SetPreviewMode(False)
			
			bReturnVal = gActiveCAD.DeSelectAll()
			gActiveCAD.SetLayer(-1, lLayerNum)
			bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
			gActiveCAD.SetSelectionFilterActive(True)
			
			bReturnVal = gActiveCAD.SelectAll()
			If bReturnVal = True Then
				bReturnVal = gActiveCAD.FirstSelected(EntityH)
				Do While bReturnVal = True
					gActiveCAD.SetLayer(EntityH, lNewLayer)
					gActiveCAD.SetColor(EntityH, lNewColor)
					bReturnVal = gActiveCAD.NextSelected(EntityH)
				Loop
				
			End If
			
			gActiveCAD.ClearSelectionFilter()
			gActiveCAD.SetSelectionFilterActive(False)
			
			bReturnVal = gActiveCAD.DeSelectAll()
			gActiveCAD.RedrawTool()
			gActiveCAD.SetPreviewMode(True)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
	''' <summary>
	''' Front offsets for the four collection types. Gathered Side under gtPMB05, gtPMB07 and
	''' gtPMB08 shifts by (-3, 3); otherwise the sweep gives -3 or -(3 + HemFlare). The box-pleat
	''' shift is applied after the selection whatever the type.
	''' </summary>
	Friend Sub GetCollectionsSeparatePiecesFrontOffset(ByRef dpOffset As Point2d)
		
		
		Select Case giGarmentType
			
			Case gtPMB06
				Select Case udtStyle.HemlineSweep
					Case 1, 100
						dpOffset.X = -3
						dpOffset.Y = 0
					Case 2
						dpOffset.X = 0 - (3 + udtSetting.HemFlare)
						dpOffset.Y = 0
				End Select
			Case gtPMB05, gtPMB07, gtPMB08
				Select Case udtStyleText.UStyle
					
					Case "Gathered Side"
						dpOffset.X = -3
						dpOffset.Y = 3
					Case Else
						Select Case udtStyle.HemlineSweep
							Case 1, 100
								dpOffset.X = -3
								dpOffset.Y = 0
							Case 2
								dpOffset.X = 0 - (3 + udtSetting.HemFlare)
								dpOffset.Y = 0
						End Select
				End Select
				
			Case Else
				Select Case udtStyle.HemlineSweep
					Case 1, 100
						dpOffset.X = -3
						dpOffset.Y = 0
					Case 2
						dpOffset.X = 0 - (3 + udtSetting.HemFlare)
						dpOffset.Y = 0
				End Select
		End Select
		
		If udtStyle.SsBoxPleat = True Then
			dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)
		End If
	End Sub
	
	''' <summary>
	''' Back offsets for the collection types, all based on the hip value read once at the start.
	''' Types outside the three cases leave dpOffset untouched.
	''' </summary>
	Friend Sub GetCollectionsSeparatePiecesBackOffset(ByRef dpOffset As Point2d)
		
		Dim dHip, dTorsoAngle As Double
		
		GetHip(dHip, dTorsoAngle)
		
		Select Case giGarmentType
			Case gtPMB08
				Select Case udtStyle.HemlineSweep
					Case 2
						Select Case udtStyleText.LStyle
							Case "Gored"
								Select Case udtStyle.NumGores
									Case 2 'is symmetrical gore
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 4))
										dpOffset.Y = 0
									Case Else
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 1.5))
										dpOffset.Y = 0
								End Select
							Case Else
								dpOffset.X = -(dHip + (udtSetting.HemFlare))
								dpOffset.Y = 0
						End Select
					Case Else
						Select Case udtStyleText.LStyle
							Case "Gathered"
								dpOffset.X = -((udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase)) / 3)
								dpOffset.Y = 0
							Case Else
								dpOffset.X = -(dHip)
								dpOffset.Y = 0
						End Select
				End Select
			Case gtPMB05, gtPMB07
				Select Case udtStyle.HemlineSweep
					Case 2
						' For gtPMB05 and gtPMB07 the Gored test reads the upper style text,
						' unlike the lower-style test used for gtPMB08 and gtPMB06.
						Select Case udtStyleText.UStyle
							Case "Gored"
								Select Case udtStyle.NumGores
									Case 2 'is symmetrical gore
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 4))
										dpOffset.Y = 0
									Case Else
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 1.5))
										dpOffset.Y = 0
								End Select
							Case Else
								dpOffset.X = -(dHip + (udtSetting.HemFlare))
								dpOffset.Y = 0
						End Select
					Case Else
						Select Case udtStyleText.UStyle
							Case "Diamond Chemise"
								dpOffset.X = -(dHip * 1.5)
								dpOffset.Y = 0
							Case "Crossover 1"
								dpOffset.X = -(dHip * 1.2)
								dpOffset.Y = 0
							Case "Stepped Inset Panel"
								dpOffset.X = -6
								dpOffset.Y = 0
							Case "Princess Pleats"
								dpOffset.X = -(dHip + (udtSetting.PleatWidth * 4))
								dpOffset.Y = 0
							' FDarts does not change the result here; only BDarts 100 adds Y 3.
							' Example: SkirtGathers 1.5 gives X -18.
							Case "Gathered Side"
								Select Case udtStyle.FDarts
									Case 100
										Select Case udtStyle.BDarts
											Case 100
												dpOffset.X = -(udtSetting.SkirtGathers * 12)
												dpOffset.Y = 3
											Case Else
												dpOffset.X = -(udtSetting.SkirtGathers * 12)
												dpOffset.Y = 0
										End Select
									Case Else
										Select Case udtStyle.BDarts
											Case 100
												dpOffset.X = -(udtSetting.SkirtGathers * 12)
												dpOffset.Y = 3
											Case Else
												dpOffset.X = -(udtSetting.SkirtGathers * 12)
												dpOffset.Y = 0
										End Select
								End Select
							Case Else
								Select Case udtStyleText.LStyle
									Case "Side Drape"
										dpOffset.X = -(dHip * 2)
										dpOffset.Y = 0
									' The lower-style Gathered Side multiplies by 14 instead of
									' 12; for example SkirtGathers 1.5 gives X -21.
									Case "Gathered Side"
										Select Case udtStyle.FDarts
											Case 100
												Select Case udtStyle.BDarts
													Case 100
														dpOffset.X = -(udtSetting.SkirtGathers * 14)
														dpOffset.Y = 3
													Case Else
														dpOffset.X = -(udtSetting.SkirtGathers * 14)
														dpOffset.Y = 0
												End Select
											Case Else
												Select Case udtStyle.BDarts
													Case 100
														dpOffset.X = -(udtSetting.SkirtGathers * 14)
														dpOffset.Y = 3
													Case Else
														dpOffset.X = -(udtSetting.SkirtGathers * 14)
														dpOffset.Y = 0
												End Select
										End Select
									Case "Yoked with Side Train", "Yoked with Side Pleats", "Side Pleats", "Side Train"
										dpOffset.X = -(dHip * 3)
										dpOffset.Y = 0
									Case Else
										Select Case udtStyle.FDarts
											Case 100
												dpOffset.X = -(dHip)
												dpOffset.Y = 0
											Case Else
												dpOffset.X = -(dHip)
												dpOffset.Y = 0
										End Select
								End Select
						End Select
				End Select
			Case gtPMB06
				Select Case udtStyle.HemlineSweep
					Case 2
						Select Case udtStyleText.LStyle
							Case "Gored"
								Select Case udtStyle.NumGores
									Case 2 'is symmetrical gore
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 4))
										dpOffset.Y = 0
									Case Else
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 1.5))
										dpOffset.Y = 0
								End Select
							Case Else
								Select Case udtStyleText.LStyle
									Case "X Yoke"
										dpOffset.X = -(dHip * 1.5)
										dpOffset.Y = 0
									Case "Double U Yoke"
										dpOffset.X = -(dHip + (udtSetting.HemFlare * 4))
										dpOffset.Y = 0
									Case Else
										dpOffset.X = -(dHip + (udtSetting.HemFlare))
										dpOffset.Y = 0
								End Select
						End Select
					Case Else
						Select Case udtStyleText.LStyle
							Case "Sunburst", "Double U Yoke", "U Yoke with Pleat"
								dpOffset.X = -(dHip * 1.5)
								dpOffset.Y = 0
							Case Else
								dpOffset.X = -(dHip)
								dpOffset.Y = 0
						End Select
				End Select
			Case Else
		End Select
		
	End Sub
End Module
