' Fills each sleeve-related DevExpress combo box with a numeric list of choices and sets its
' displayed text from the current sleeve settings. The sections run in a fixed order, and each one
' works the same way: it skips a missing control, clears the old items, and then builds a range.
' That range is either fixed or bounded by body measures such as gdShWrist, gdWristCir and
' udtMeas.Bicep. Settings are held in unit-0 form; for udtGlobal.iUnits 1, bounds and shown text
' are multiplied by udtGlobal.dUnits and the step widens (usually 1.3 instead of 0.5). Any
' exception stops the remaining sections and goes to GeneralError.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Module modCommonComboBoxes

#Region "Combo Box Loading Routines"

#Region "Sleeve Combos"

    ''' <summary>
    ''' Reads the globals giGarmentType, udtGlobal, udtSetting, udtMeas and udtStyle, so these must
    ''' be set before the call. Clearing each list first means repeated calls replace items rather
    ''' than append them. The only setting this method changes is SleeveHemCir, and only when
    ''' giGarmentType is 100.
    ''' </summary>
    Friend Sub LoadSleeveComboBoxes()

        ' One Double loop variable shared by every range below, so each For or Do resets it before
        ' use.
        Dim SngVal As Double
        ' dInSeam and dMaxSleeve are only used for the cuff length range, where dMaxSleeve is the
        ' lower bound and dInSeam the upper.
        Dim dInSeam As Double
        Dim dMaxSleeve As Double

        Try

Sleeve_Length:

            ' Checks the button whose index is udtStyle.SleeveLenOption and skips it if that slot
            ' is Nothing; an index outside the array throws into the Catch.
            If SleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

            'Sleeve Length
            If cmbSleeveLength IsNot Nothing Then
                cmbSleeveLength.Properties.Items.Clear()

                ' Garment type 100 gets a shorter range (up to shoulder-to-wrist plus 2, starting
                ' at 3); every other type runs up to plus 5, starting at 2.
                Select Case giGarmentType
                    Case 100
                        Select Case udtGlobal.iUnits
                            Case 0
                                ' CInt rounds half to even, so the end point is a whole number.
                                ' For example, gdShWrist 23.7 gives CInt(25.7) = 26, and the list
                                ' is 3, 3.5 … 26.
                                For SngVal = 3 To CDbl(CInt(gdShWrist + 2)) Step 0.5
                                    cmbSleeveLength.Properties.Items.Add(SngVal)
                                Next
                                cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                            Case 1
                                With cmbSleeveLength
                                    For SngVal = 8 To CInt((gdShWrist + 2) * udtGlobal.dUnits) Step 1.3
                                        .Properties.Items.Add(SngVal)
                                    Next
                                    ' The shown text is the stored setting scaled and rounded to
                                    ' RoundUnits, so it need not match any item produced by the
                                    ' 1.3 step.
                                    .Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                End With
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case 0
                                For SngVal = 2 To CDbl(CInt(gdShWrist + 5)) Step 0.5
                                    cmbSleeveLength.Properties.Items.Add(SngVal)
                                Next
                                cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                            Case 1
                                With cmbSleeveLength
                                    For SngVal = 5 To CInt((gdShWrist + 5) * udtGlobal.dUnits) Step 1.3
                                        .Properties.Items.Add(SngVal)
                                    Next
                                    .Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                End With
                        End Select
                End Select
            End If

Sleeve_Hem_Cir:

            If cmbSleeveHemCir IsNot Nothing Then
                'Sleeve Hemline or Cuffline Circumference
                cmbSleeveHemCir.Properties.Items.Clear()

                Select Case giGarmentType
                    Case 100
                        ' Clamps the stored hem circumference for type 100. With a wrist of 7, a
                        ' setting of 9 is reset to 7 (the wrist itself, not wrist plus 1), while 8
                        ' is kept.
                        If udtSetting.SleeveHemCir > gdWristCir + 1 Then udtSetting.SleeveHemCir = gdWristCir

                        Select Case udtGlobal.iUnits
                            Case 0
                                ' Type 100 ranges from 2 to bicep plus 5; other types use 5 to
                                ' bicep plus 10 (13 in unit 1).
                                For SngVal = 2 To CDbl(CInt(udtMeas.Bicep + 5)) Step 0.5
                                    cmbSleeveHemCir.Properties.Items.Add(SngVal)
                                Next
                                cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                            Case 1
                                For SngVal = 5 To CDbl(CInt((udtMeas.Bicep + 5) * udtGlobal.dUnits)) Step 1.3
                                    ' Each item is rounded to RoundUnits because repeatedly adding
                                    ' 1.3 builds up binary rounding error in SngVal.
                                    cmbSleeveHemCir.Properties.Items.Add(Math.Round(SngVal, udtGlobal.RoundUnits))
                                Next
                                cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case 0
                                For SngVal = 5 To CDbl(CInt(udtMeas.Bicep + 10)) Step 0.5
                                    cmbSleeveHemCir.Properties.Items.Add(SngVal)
                                Next
                                cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
                            Case 1
                                For SngVal = 13 To CDbl(CInt((udtMeas.Bicep + 10) * udtGlobal.dUnits)) Step 1.3
                                    cmbSleeveHemCir.Properties.Items.Add(Math.Round(SngVal, udtGlobal.RoundUnits))
                                Next
                                cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                End Select
            End If

Sleeve_Cap_Height:

            'Sleeve Cap Height	(-3 to 1.5 inches)
            If cmbSleeveCapHeight IsNot Nothing Then
                cmbSleeveCapHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Do…Loop Until tests after the body, so the first value is always added.
                        ' Quarter steps are exact in binary, giving 19 items from -3 to 1.5.
                        SngVal = -3
                        Do
                            cmbSleeveCapHeight.Properties.Items.Add(SngVal)
                            SngVal += 0.25
                        Loop Until SngVal > 1.5
                        cmbSleeveCapHeight.Text = udtSetting.SleeveCapHeight.ToString
                    Case 1
                        SngVal = -7.8
                        Do
                            ' Adding 0.6 thirteen times to -7.8 lands near zero but not exactly on
                            ' it, so values within 0.1 of zero are snapped to 0. The last item is
                            ' about 4.2, depending on the rounding built up.
                            If SngVal > -0.1 And SngVal < 0.1 Then SngVal = 0
                            cmbSleeveCapHeight.Properties.Items.Add(Math.Round(SngVal, udtGlobal.RoundUnits))
                            SngVal += 0.6
                        Loop Until SngVal > 4.2
                        cmbSleeveCapHeight.Text = Math.Round(udtSetting.SleeveCapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            'Elbow Circumference 
            '(typically 1/2  bicep, greater than 1/2 biceps and 
            '3 inches greater than biceps)
            If cmbSleeveElbowCir IsNot Nothing Then
                cmbSleeveElbowCir.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The range runs from half the bicep, rounded to a whole number, to bicep
                        ' plus 3. A bicep of 11 gives CInt(5.5) = 6 (half to even), so the list is
                        ' 6, 6.5 … 14.
                        For SngVal = CDbl(CInt(udtMeas.Bicep / 2)) To CDbl(CInt(udtMeas.Bicep + 3)) Step 0.5
                            cmbSleeveElbowCir.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveElbowCir.Text = udtSetting.SleeveElbowCir.ToString
                    Case 1
                        For SngVal = CDbl(CInt(udtMeas.Bicep / 2 * udtGlobal.dUnits)) To CDbl(CInt((udtMeas.Bicep + 3) * udtGlobal.dUnits)) Step 1.3
                            ' Unit-1 items are stored as whole numbers. Because the 1.3 step is
                            ' greater than 1, neighbouring values never round to the same integer.
                            cmbSleeveElbowCir.Properties.Items.Add(CInt(SngVal))
                        Next
                        cmbSleeveElbowCir.Text = Math.Round(udtSetting.SleeveElbowCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            'Elbow Position
            If cmbSleeveElbowDepth IsNot Nothing Then
                cmbSleeveElbowDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' If shoulder-to-wrist minus 10 is below 3, the loop adds nothing and the
                        ' list stays empty, but the text is still set.
                        For SngVal = 3 To CDbl(CInt(gdShWrist - 10)) Step 1
                            cmbSleeveElbowDepth.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveElbowDepth.Text = udtSetting.SleeveElbowDepth.ToString
                    Case 1
                        For SngVal = 8 To CDbl(CInt((gdShWrist - 10) * udtGlobal.dUnits)) Step 3
                            cmbSleeveElbowDepth.Properties.Items.Add(CInt(SngVal))
                        Next
                        ' Unlike most sections, the unit-1 text here is truncated by CInt to a
                        ' whole number rather than rounded to RoundUnits, matching the
                        ' whole-number items.
                        cmbSleeveElbowDepth.Text = CInt(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                End Select
            End If

            'Sleeve Flare
            If cmbSleeveFlare IsNot Nothing Then

                cmbSleeveFlare.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Flare uses fixed lists in both unit modes: 1 to 10, or 3 to 24 in steps
                        ' of 3. Only the shown text depends on dUnits.
                        For SngVal = 1 To 10
                            cmbSleeveFlare.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveFlare.Text = udtSetting.SleeveFlare.ToString
                    Case 1
                        For SngVal = 3 To 24 Step 3
                            cmbSleeveFlare.Properties.Items.Add(CInt(SngVal))
                        Next
                        cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString
                End Select
            End If

            'Sleeve Pleat Width
            If cmbSleevePleatWidth IsNot Nothing Then

                cmbSleevePleatWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Quarter steps from 0.25 to 4 give 16 items.
                        For SngVal = 0.25 To 4 Step 0.25
                            cmbSleevePleatWidth.Properties.Items.Add(SngVal)
                        Next
                        cmbSleevePleatWidth.Text = udtSetting.SleevePleatWidth.ToString
                    Case 1
                        ' Items are added without rounding, unlike the hem circumference list.
                        For SngVal = 0.6 To 10 Step 0.6
                            cmbSleevePleatWidth.Properties.Items.Add(SngVal)
                        Next
                        cmbSleevePleatWidth.Text = Math.Round(udtSetting.SleevePleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            'Sleeve Hem Width
            '(minimum is 1/2 inch, maximum is 3 inches)
            If cmbSleeveHemWidth IsNot Nothing Then

                cmbSleeveHemWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Six items: 0.5 to 3 in half steps.
                        For SngVal = 0.5 To 3 Step 0.5
                            cmbSleeveHemWidth.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveHemWidth.Text = udtSetting.SleeveHemWidth.ToString
                    Case 1
                        For SngVal = 1.3 To 8 Step 1.3
                            cmbSleeveHemWidth.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveHemWidth.Text = Math.Round(udtSetting.SleeveHemWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            'Sleeve Cuff Width
            '(minimum is 1/2 inch, maximum is 5 inches)
            If cmbSleeveCuffWidth IsNot Nothing Then

                cmbSleeveCuffWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Ten items from 0.5 to 5; unit 1 steps 1.3 from 1.3 up to at most 13.
                        For SngVal = 0.5 To 5 Step 0.5
                            cmbSleeveCuffWidth.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveCuffWidth.Text = udtSetting.SleeveCuffWidth.ToString
                    Case 1
                        For SngVal = 1.3 To 13 Step 1.3
                            cmbSleeveCuffWidth.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveCuffWidth.Text = Math.Round(udtSetting.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

Sleeve_Cuff_Width:

            'Sleeve Cuff Length
            '(typical is barely longer than wrist, maximum is 5 inches longer than bicep)
            If cmbSleeveCuffLength IsNot Nothing Then
                ' The lower bound is wrist minus 2 and the upper is bicep plus 5, both computed
                ' from the current measures on every call.
                dMaxSleeve = gdWristCir - 2
                dInSeam = udtMeas.Bicep + 5

                cmbSleeveCuffLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' In unit 0 the start is not rounded, so a wrist of 6.75 gives 4.75, 5.25
                        ' … up to CInt(bicep + 5). The start of the unit-1 range is rounded.
                        For SngVal = dMaxSleeve To CDbl(CInt(dInSeam)) Step 0.5
                            cmbSleeveCuffLength.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveCuffLength.Text = udtSetting.SleeveCuffLength.ToString
                    Case 1
                        For SngVal = CDbl(CInt(dMaxSleeve * udtGlobal.dUnits)) To CDbl(CInt(dInSeam * udtGlobal.dUnits)) Step 1.3
                            cmbSleeveCuffLength.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveCuffLength.Text = Math.Round(udtSetting.SleeveCuffLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

Sleeve_Gathers:
            If cmbSleeveGathers IsNot Nothing Then
                cmbSleeveGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Fixed range of seven items, 2 to 5 in half steps, independent of body
                        ' measures.
                        For SngVal = 2 To 5 Step 0.5
                            cmbSleeveGathers.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveGathers.Text = udtSetting.SleeveGathers.ToString
                    Case 1
                        For SngVal = 5 To 13 Step 1.3
                            cmbSleeveGathers.Properties.Items.Add(SngVal)
                        Next
                        cmbSleeveGathers.Text = Math.Round(udtSetting.SleeveGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            Exit Sub

        Catch ex As Exception
            ' Passes the name of the current method, obtained through reflection, to GeneralError.
            ' Combos after the failing section are left as they were.
            Dim strCurrentProcedure As String = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(strCurrentProcedure, ex)

        End Try

    End Sub
#End Region

#End Region

End Module
