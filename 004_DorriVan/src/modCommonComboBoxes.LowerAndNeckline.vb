' Fills the drop-down lists of the lower-body and neckline adjustment combo boxes with stepped
' numeric choices, then shows each stored udtSetting value as the box's text. The lists depend on
' the unit mode in udtGlobal.iUnits and, for several boxes, on gdSideseam, gdCrotchDepth,
' udtMeas.WaistCir, udtMeas.Cf, udtMeas.ShLth and giGarmentType, all read at call time. Each box
' is skipped when its reference is Nothing; otherwise it is cleared and refilled, so calling
' either method again after measurements or units change rebuilds its lists from scratch. In inch
' mode the stored value is multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits
' digits for display, while centimeter mode shows it unchanged. An exception stops the remaining
' boxes of that method and is reported to GeneralError under the method's name.
Partial Module modCommonComboBoxes
#Region "Blouse/Dress/Pants/Skirts 2.1"
        ''' <summary>
        ''' Loads the combo items in the Lower group: PantsHemMove, KneeDepth, KneeWidth, LowWaist
        '''  HipShape, SsMove, CfDrop, CbDrop, SsDrop, Waistband, HipDepth
        ''' </summary>
        Friend Sub LoadLowerComboBoxes()
            '*************************************************************************
            '
            '   Parameters:   None
            '
            '   Returns:      Nothing
            '
            '   Description:  Load the LOWER group combo box so the user can make
            '                 adjustment specific to the lower.
            '
            '*************************************************************************
            Try ' 4/20
#Region "PantsHemMove"
                ' Every group below follows one pattern: skip a missing box, clear it, add a
                ' stepped range for the active unit mode, then set Text from udtSetting. Only
                ' Centimeters and Inches have branches, so any other udtGlobal.iUnits value leaves
                ' the box cleared with its text untouched. Because everything sits in one Try, an
                ' exception in one group leaves the later groups unloaded and may leave the
                ' failing box partly filled.
                If Not cmbPantHemMove Is Nothing Then
                    ' Clearing first makes a repeated call replace the list rather than append to
                    ' it.
                    cmbPantHemMove.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' Centimeter steps of 0.25, 0.125 and 0.5 are exact in binary, so
                            ' repeated addition lands exactly on 0 and on the end value; from -2
                            ' to 2 in steps of 0.25 this gives 17 items with no rounding needed.
                            Dim dHem As Double = -2
                            Do While (dHem <= 2)
                                cmbPantHemMove.Properties.Items.Add(dHem)
                                dHem += 0.25
                            Loop
                            ' Centimeter mode writes the stored value with a plain ToString, so it
                            ' is not rounded and uses the current culture's number format.
                            cmbPantHemMove.Text = udtSetting.PantHemMove.ToString
                        Case MeasureType.Inches
                            ' The 0.6 inch step is not exact in binary, so after nine additions
                            ' from -5.4 the running value is a tiny residue rather than 0; the
                            ' snap below replaces it with exactly 0 so the list shows "0" and
                            ' later values continue from a clean base. Each value is also rounded
                            ' to udtGlobal.RoundUnits digits to hide the remaining drift.
                            Dim dHem As Double = -5.4
                            Do While (dHem <= 5.4)
                                If dHem > -0.1 And dHem < 0.1 Then
                                    dHem = 0
                                End If
                                cmbPantHemMove.Properties.Items.Add(Math.Round(dHem, udtGlobal.RoundUnits))
                                dHem += 0.6
                            Loop
                            ' The stored setting is converted with udtGlobal.dUnits before
                            ' display; for example, with dUnits of 2 and RoundUnits of 1, a stored
                            ' 0.75 shows as "1.5".
                            cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If '4/06/2010
#End Region
#Region "KneeDepth"
                If Not cmbKneeDepth Is Nothing Then '4/06/2010
                    cmbKneeDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' Bounds are one third and two thirds of gdSideseam, made whole by
                            ' CInt, which rounds halves to even; with gdSideseam = 100 the list
                            ' runs 33, 33.5, ... 67. A negative gdSideseam puts the end below the
                            ' start and leaves the list empty.
                            For nIndex1 As Double = CInt(gdSideseam / 3) To CInt(gdSideseam / 1.5) Step 0.5
                                cmbKneeDepth.Properties.Items.Add(nIndex1)
                            Next
                            cmbKneeDepth.Text = udtSetting.KneeDepth.ToString
                        Case MeasureType.Inches
                            ' Here the thirds are converted by udtGlobal.dUnits before CInt, so
                            ' the bounds are whole numbers in display units while the 1.3 step
                            ' produces fractional items, each rounded for display.
                            For nIndex As Double = CInt(gdSideseam / 3 * udtGlobal.dUnits) To CInt(gdSideseam / 1.5 * udtGlobal.dUnits) Step 1.3
                                cmbKneeDepth.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbKneeDepth.Text = Math.Round(udtSetting.KneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "KneeWidth"
                If Not cmbKneeWidth Is Nothing Then '4/06/2010
                    cmbKneeWidth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' The list does not depend on measurements: 0 to 5 in 0.25 steps, 21
                            ' items.
                            For nIndex As Double = 0 To 5 Step 0.25
                                cmbKneeWidth.Properties.Items.Add(nIndex)
                            Next
                            ' The text comes from udtSetting.KneeCir.
                            cmbKneeWidth.Text = udtSetting.KneeCir.ToString
                        Case MeasureType.Inches
                            ' The inch range is fixed at 0 to 13 and does not depend on
                            ' udtGlobal.dUnits; items are 0, 0.6, 1.2 and so on, each rounded.
                            For nIndex As Double = 0 To 13 * 1 Step 0.6
                                cmbKneeWidth.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbKneeWidth.Text = Math.Round(udtSetting.KneeCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "LowWaist"
                If Not cmbLowWaist Is Nothing Then
                    cmbLowWaist.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' The list is centred on the measured waist, ten units either side of
                            ' udtMeas.WaistCir and rounded by CInt; with WaistCir = 70.4 it runs
                            ' 60 to 80 in 0.25 steps, 81 items.
                            For nIndex As Double = CInt(udtMeas.WaistCir - 10) To CInt(udtMeas.WaistCir + 10) Step 0.25
                                cmbLowWaist.Properties.Items.Add(nIndex)
                            Next
                            cmbLowWaist.Text = udtSetting.LowWaist.ToString
                        Case MeasureType.Inches
                            ' The plus-or-minus 10 window is converted by udtGlobal.dUnits before
                            ' CInt makes the bounds whole.
                            For nIndex As Double = CInt((udtMeas.WaistCir - 10) * udtGlobal.dUnits) To CInt((udtMeas.WaistCir + 10) * udtGlobal.dUnits) Step 0.6
                                cmbLowWaist.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbLowWaist.Text = Math.Round(udtSetting.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "HipShape"
                If Not cmbHipShape Is Nothing Then
                    cmbHipShape.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' A fixed range of 0 to 10 in 0.25 steps, 41 items, independent of
                            ' measurements.
                            For nIndex As Double = 0 To 10 Step 0.25
                                cmbHipShape.Properties.Items.Add(nIndex)
                            Next
                            cmbHipShape.Text = udtSetting.HipShape.ToString
                        Case MeasureType.Inches
                            ' The upper bound of 25 is fixed rather than scaled by dUnits; items
                            ' step by 0.6 and are rounded.
                            For nIndex As Double = 0 To (10 * 2.5) Step 0.6
                                cmbHipShape.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbHipShape.Text = Math.Round(udtSetting.HipShape * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "SsMove"
                If Not cmbSsMove Is Nothing Then '4/06/2010
                    cmbSsMove.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' A finer list than the hem's: -2 to 2 in 0.125 steps, 33 items, all
                            ' exact, so 0 appears without snapping.
                            Dim dSSM As Double = -2
                            Do While (dSSM <= 2)
                                cmbSsMove.Properties.Items.Add(dSSM)
                                dSSM += 0.125
                            Loop
                            cmbSsMove.Text = udtSetting.SSMove.ToString
                        Case MeasureType.Inches
                            ' Inch steps of 0.3 from -5.1 reach the zero region after 17
                            ' additions; the snap forces that value to exactly 0, as in the hem
                            ' list.
                            Dim dSSM As Double = -5.1
                            Do While (dSSM <= 5.1)
                                If dSSM > -0.1 And dSSM < 0.1 Then
                                    dSSM = 0
                                End If
                                cmbSsMove.Properties.Items.Add(Math.Round(dSSM, udtGlobal.RoundUnits))
                                dSSM += 0.3
                            Loop
                            cmbSsMove.Text = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "CfDrop"
                If Not cmbCfDrop Is Nothing Then '4/06/2010
                    cmbCfDrop.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' CfDrop, CbDrop and SsDrop all use a lower bound of -3 and an upper
                            ' bound of two thirds of gdCrotchDepth, so the three boxes offer
                            ' identical lists; with gdCrotchDepth = 27 the list runs -3 to 18 in
                            ' 0.25 steps, 85 items.
                            For nIndex As Double = -3 To CInt(gdCrotchDepth / 1.5) Step 0.25
                                cmbCfDrop.Properties.Items.Add(nIndex)
                            Next
                            cmbCfDrop.Text = udtSetting.CfDrop.ToString
                        Case MeasureType.Inches
                            ' The For control variable itself is snapped to 0 when it comes near
                            ' zero, so the next pass continues from 0.6. The end bound is two
                            ' thirds of gdCrotchDepth converted by dUnits and made whole by CInt,
                            ' evaluated once when the loop starts.
                            For nIndex As Double = -7.2 To CInt((gdCrotchDepth / 1.5) * udtGlobal.dUnits) Step 0.6
                                If nIndex > -0.1 And nIndex < 0.1 Then
                                    nIndex = 0
                                End If
                                cmbCfDrop.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbCfDrop.Text = Math.Round(udtSetting.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "CbDrop"
                If Not cmbCbDrop Is Nothing Then '4/06/2010
                    cmbCbDrop.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' Same bounds as CfDrop; only the stored value shown differs
                            ' (udtSetting.CbDrop).
                            For nIndex As Double = -3 To CInt(gdCrotchDepth / 1.5) Step 0.25
                                cmbCbDrop.Properties.Items.Add(nIndex)
                            Next
                            cmbCbDrop.Text = udtSetting.CbDrop.ToString
                        Case MeasureType.Inches
                            ' Same near-zero snap of the control variable as in CfDrop.
                            For nIndex As Double = -7.2 To CInt((gdCrotchDepth / 1.5) * udtGlobal.dUnits) Step 0.6
                                If nIndex > -0.1 And nIndex < 0.1 Then
                                    nIndex = 0
                                End If
                                cmbCbDrop.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbCbDrop.Text = Math.Round(udtSetting.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "SsDrop"
                If Not cmbSsDrop Is Nothing Then '4/06/2010
                    cmbSsDrop.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' Third box with the CfDrop bounds, showing udtSetting.SsDrop.
                            For nIndex As Double = -3 To CInt(gdCrotchDepth / 1.5) Step 0.25
                                cmbSsDrop.Properties.Items.Add(nIndex)
                            Next
                            cmbSsDrop.Text = udtSetting.SsDrop.ToString
                        Case MeasureType.Inches
                            For nIndex As Double = -7.2 To CInt((gdCrotchDepth / 1.5) * udtGlobal.dUnits) Step 0.6
                                If nIndex > -0.1 And nIndex < 0.1 Then
                                    nIndex = 0
                                End If
                                cmbSsDrop.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbSsDrop.Text = Math.Round(udtSetting.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
#Region "Waistband" '8/13/2011
                If Not cmbWaistband Is Nothing Then '4/06/2010
                    cmbWaistband.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' Waistband width runs from 0.5 to 3 in 0.25 steps, 11 items.
                            Dim dWB As Double = 0.5
                            Do While (dWB <= 3)
                                cmbWaistband.Properties.Items.Add(dWB)
                                dWB += 0.25
                            Loop
                            cmbWaistband.Text = udtSetting.WaistbandWidth.ToString
                        Case MeasureType.Inches
                            ' Inch items are 1.3, 2.6, 3.9, 5.2, 6.5 and 7.8; the next sum, about
                            ' 9.1, exceeds 8 and ends the loop, and no zero snap is needed because
                            ' every value is positive.
                            Dim dWB As Double = 1.3
                            Do While (dWB <= 8)
                                cmbWaistband.Properties.Items.Add(Math.Round(dWB, udtGlobal.RoundUnits))
                                dWB += 1.3
                            Loop
                            cmbWaistband.Text = Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select 'ESP-18
                End If '8/13/2011
#End Region
#Region "HipDepth"
                If Not cmbHipDepth Is Nothing Then '4/06/2010
                    cmbHipDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' Hip depth runs from a fixed 2 up to gdCrotchDepth made whole by
                            ' CInt; with gdCrotchDepth = 27 that is 2 to 27 in 0.25 steps, 101
                            ' items. A crotch depth that rounds below 2 yields an empty list.
                            For nIndex As Double = 2 To CInt(gdCrotchDepth) Step 0.25
                                cmbHipDepth.Properties.Items.Add(nIndex)
                            Next
                            cmbHipDepth.Text = udtSetting.HipDepth.ToString
                        Case MeasureType.Inches
                            ' The inch list starts at a fixed 5 and ends at gdCrotchDepth
                            ' converted by dUnits and rounded; there is no snap because every
                            ' value is positive.
                            For nIndex As Double = 5 To CInt(gdCrotchDepth * udtGlobal.dUnits) Step 0.6
                                cmbHipDepth.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                            Next
                            cmbHipDepth.Text = Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
#End Region
            Catch ex As Exception
                ' Reflection returns the running method's name, so the report names
                ' LoadLowerComboBoxes without a hard-coded string.
                Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                GeneralError(sProcName, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Loads the combo items in the Neckline group: FNeckDepth, BNeckDepth, NeckSplit, NeckWidth, NeckPoint
        ''' </summary>
        Friend Sub LoadNecklineComboBoxes()
            '*************************************************************************
            '
            '   Parameters:   None
            '
            '   Returns:      Nothing
            '
            '   Description:  Load the NECKLINE group combo box so the user can make
            '                 adjustment specific to the Neckline.
            '
            '*************************************************************************
            Try ' 4/20
                ' nMax holds the NeckWidth upper bound chosen from giGarmentType further down; no
                ' other box uses it.
                Dim nMax As Double

                If Not cmbFNeckDepth Is Nothing Then '4/06/2010
                    cmbFNeckDepth.Properties.Items.Clear()
                    ' Only the Blouse program with giGarmentType 12 gets a distinct list; the
                    ' Blouse Case Else branch and the outer Case Else build identical ranges.
                    Select Case udtGlobal.ProgramFlag
                        Case ProgramType.Blouse
                            Select Case giGarmentType
                                Case 12
                                    ' The stored FNeckDepth is raised to at least 3 before the
                                    ' list is built, so the text is never below the first item.
                                    ' The change is written back to udtSetting and persists after
                                    ' the box is loaded.
                                    If udtSetting.FNeckDepth < 3 Then
                                        udtSetting.FNeckDepth = 3
                                    End If
                                    Select Case udtGlobal.iUnits
                                        Case MeasureType.Centimeters
                                            ' For this garment type the bounds are 3 up to three
                                            ' quarters of udtMeas.Cf, made whole by CInt; with Cf
                                            ' = 40 that is 3 to 30 in 0.25 steps, 109 items.
                                            For nIndex As Double = 3 To CInt(udtMeas.Cf * 0.75) Step 0.25
                                                cmbFNeckDepth.Properties.Items.Add(nIndex)
                                            Next
                                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                        Case MeasureType.Inches
                                            ' The inch list starts at a fixed 8 and ends at three
                                            ' quarters of udtMeas.Cf converted by dUnits and
                                            ' rounded; a small Cf can put the end below 8 and
                                            ' leave the list empty while Text is still set.
                                            For nIndex As Double = 8 To CInt((udtMeas.Cf * 0.75) * udtGlobal.dUnits) Step 0.6
                                                cmbFNeckDepth.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                                            Next
                                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                    End Select
                                Case Else
                                    Select Case udtGlobal.iUnits
                                        Case MeasureType.Centimeters
                                            ' Runs from -0.5 to 2 in 0.125 steps, 21 items, all
                                            ' exact in binary.
                                            Dim dFND1 As Double = -0.5
                                            Do While (dFND1 <= 2)
                                                cmbFNeckDepth.Properties.Items.Add(dFND1)
                                                dFND1 += 0.125
                                            Loop
                                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                        Case MeasureType.Inches
                                            ' Starting at -1.2, four additions of 0.3 reach the
                                            ' zero region; the snap makes that value exactly 0
                                            ' before the list continues with 0.3, 0.6 and so on up
                                            ' to about 5.1.
                                            Dim dFND1 As Double = -1.2
                                            Do While (dFND1 <= 5.1)
                                                If dFND1 > -0.1 And dFND1 < 0.1 Then
                                                    dFND1 = 0
                                                End If
                                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dFND1, udtGlobal.RoundUnits))
                                                dFND1 += 0.3
                                            Loop
                                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                    End Select
                            End Select
                        Case Else
                            Select Case udtGlobal.iUnits
                                Case MeasureType.Centimeters
                                    ' Same list as the non-12 Blouse branch, used for every other
                                    ' program.
                                    Dim dFND2 As Double = -0.5
                                    Do While (dFND2 <= 2)
                                        cmbFNeckDepth.Properties.Items.Add(dFND2)
                                        dFND2 += 0.125
                                    Loop
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                                Case MeasureType.Inches
                                    Dim dFND2 As Double = -1.2
                                    Do While (dFND2 <= 5.1)
                                        If dFND2 > -0.1 And dFND2 < 0.1 Then
                                            dFND2 = 0
                                        End If
                                        cmbFNeckDepth.Properties.Items.Add(Math.Round(dFND2, udtGlobal.RoundUnits))
                                        dFND2 += 0.3
                                    Loop
                                    cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                    End Select
                End If '4/06/2010

                ' The back neck depth mirrors the front: the same Blouse and giGarmentType 12
                ' split, the same raise to at least 3, and an upper bound also taken from
                ' udtMeas.Cf.
                If Not cmbBNeckDepth Is Nothing Then '4/06/2010
                    cmbBNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.ProgramFlag
                        Case ProgramType.Blouse
                            Select Case giGarmentType
                                Case 12
                                    ' As with the front, this permanently raises
                                    ' udtSetting.BNeckDepth to 3 when it is lower.
                                    If udtSetting.BNeckDepth < 3 Then
                                        udtSetting.BNeckDepth = 3
                                    End If
                                    Select Case udtGlobal.iUnits
                                        Case MeasureType.Centimeters
                                            For nIndex As Double = 3 To CInt(udtMeas.Cf * 0.75) Step 0.25
                                                cmbBNeckDepth.Properties.Items.Add(nIndex)
                                            Next
                                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                        Case MeasureType.Inches
                                            For nIndex As Double = 8 To CInt((udtMeas.Cf * 0.75) * udtGlobal.dUnits) Step 0.6
                                                cmbBNeckDepth.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                                            Next
                                            cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                    End Select
                                Case Else
                                    Select Case udtGlobal.iUnits
                                        Case MeasureType.Centimeters
                                            Dim dBND As Double = -0.5
                                            Do While (dBND <= 2)
                                                cmbBNeckDepth.Properties.Items.Add(dBND)
                                                dBND += 0.125
                                            Loop
                                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                        Case MeasureType.Inches
                                            Dim dBND As Double = -1.2
                                            Do While (dBND <= 5.1)
                                                If dBND > -0.1 And dBND < 0.1 Then
                                                    dBND = 0
                                                End If
                                                cmbBNeckDepth.Properties.Items.Add(Math.Round(dBND, udtGlobal.RoundUnits))
                                                dBND += 0.3
                                            Loop

                                            cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                    End Select
                            End Select
                        Case Else
                            Select Case udtGlobal.iUnits
                                Case MeasureType.Centimeters
                                    Dim dBND As Double = -0.5
                                    Do While (dBND <= 2)
                                        cmbBNeckDepth.Properties.Items.Add(dBND)
                                        dBND += 0.125
                                    Loop
                                    cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString
                                Case MeasureType.Inches
                                    Dim dBND As Double = -1.2
                                    Do While (dBND <= 5.1)
                                        If dBND > -0.1 And dBND < 0.1 Then
                                            dBND = 0
                                        End If
                                        cmbBNeckDepth.Properties.Items.Add(Math.Round(dBND, udtGlobal.RoundUnits))
                                        dBND += 0.3
                                    Loop

                                    cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                    End Select
                End If '4/06/2010

                If Not cmbNeckSplit Is Nothing Then '4/06/2010
                    cmbNeckSplit.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' NeckSplit is symmetric around zero: -1 to 1 in 0.125 steps, 17
                            ' items.
                            Dim dNSP As Double = -1
                            Do While (dNSP <= 1)
                                cmbNeckSplit.Properties.Items.Add(dNSP)
                                dNSP += 0.125
                            Loop
                            cmbNeckSplit.Text = udtSetting.NeckSplit.ToString
                        Case MeasureType.Inches
                            ' Runs from -2.4 to 2.4 in 0.3 steps, with the ninth value snapped to
                            ' exactly 0.
                            Dim dNSP As Double = -2.4
                            Do While (dNSP <= 2.4)
                                If dNSP > -0.1 And dNSP < 0.1 Then
                                    dNSP = 0
                                End If
                                cmbNeckSplit.Properties.Items.Add(Math.Round(dNSP, udtGlobal.RoundUnits))
                                dNSP += 0.3
                            Loop
                            cmbNeckSplit.Text = Math.Round(udtSetting.NeckSplit * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If '4/06/2010

                If Not cmbNeckWidth Is Nothing Then '4/06/2010
                    cmbNeckWidth.Properties.Items.Clear()
                    ' nMax is 2 for giGarmentType 1 and 1 for giGarmentType 100. Any other type
                    ' takes udtMeas.ShLth minus 0.5 made whole by CInt, which rounds halves to
                    ' even, so ShLth 12.0 gives CInt(11.5) = 12 and ShLth 13.0 gives CInt(12.5) =
                    ' 12.
                    Select Case giGarmentType
                        Case 1
                            nMax = 2
                        Case 100
                            nMax = 1
                        Case Else
                            nMax = CInt(udtMeas.ShLth - 0.5)
                    End Select
                    Select Case udtGlobal.ProgramFlag
                        Case ProgramType.Blouse
                            Select Case udtGlobal.iUnits
                                Case MeasureType.Centimeters
                                    ' Blouse lists start above zero at 0.25 and step by 0.125 up
                                    ' to nMax; if nMax is below 0.25, for example when ShLth is 1
                                    ' or less, no items are added but Text is still set.
                                    For nIndex As Double = 0.25 To nMax Step 0.125
                                        cmbNeckWidth.Properties.Items.Add(nIndex)
                                    Next
                                    cmbNeckWidth.Text = udtSetting.NeckWidth.ToString
                                Case MeasureType.Inches
                                    ' The inch bound is nMax converted by dUnits and made whole; a
                                    ' start of 0.6 needs no zero snap.
                                    For nIndex As Double = 0.6 To CInt(nMax * udtGlobal.dUnits) Step 0.3
                                        cmbNeckWidth.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                                    Next
                                    cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                        Case Else
                            Select Case udtGlobal.iUnits
                                Case MeasureType.Centimeters
                                    ' Other programs also allow negative values, starting at
                                    ' -0.75; with nMax = 2 this gives -0.75 to 2 in 0.125 steps,
                                    ' 23 items.
                                    For nIndex As Double = -0.75 To nMax Step 0.125
                                        cmbNeckWidth.Properties.Items.Add(nIndex)
                                    Next
                                    cmbNeckWidth.Text = udtSetting.NeckWidth.ToString
                                Case MeasureType.Inches
                                    ' From -2.1 in 0.3 steps, the seventh addition comes near zero
                                    ' and the control variable is snapped to 0 before the loop
                                    ' continues.
                                    For nIndex As Double = -2.1 To CInt(nMax * udtGlobal.dUnits) Step 0.3
                                        If nIndex > -0.1 And nIndex < 0.1 Then
                                            nIndex = 0
                                        End If
                                        cmbNeckWidth.Properties.Items.Add(Math.Round(nIndex, udtGlobal.RoundUnits))
                                    Next
                                    cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            End Select
                    End Select
                End If
                If Not cmbNeckPoint Is Nothing Then '4/06/2010
                    cmbNeckPoint.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case MeasureType.Centimeters
                            ' NeckPoint uses the same ranges as NeckSplit: -1 to 1 by 0.125 in
                            ' centimeters.
                            Dim dNP As Double = -1
                            Do While (dNP <= 1)
                                cmbNeckPoint.Properties.Items.Add(dNP)
                                dNP += 0.125
                            Loop
                            cmbNeckPoint.Text = udtSetting.NeckPoint.ToString

                        Case MeasureType.Inches
                            ' Runs from -2.4 to 2.4 by 0.3 in inch mode, with the ninth value
                            ' snapped to 0.
                            Dim dNP As Double = -2.4
                            Do While (dNP <= 2.4)
                                If dNP > -0.1 And dNP < 0.1 Then
                                    dNP = 0
                                End If
                                cmbNeckPoint.Properties.Items.Add(Math.Round(dNP, udtGlobal.RoundUnits))
                                dNP += 0.3
                            Loop
                            cmbNeckPoint.Text = Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If '4/06/2010
            Catch ex As Exception
                ' As in the lower-group method, the report names LoadNecklineComboBoxes through
                ' reflection. An exception here also leaves any neckline boxes not yet reached
                ' unloaded.
                Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                GeneralError(sProcName, ex)
            End Try
        End Sub
#End Region
End Module
