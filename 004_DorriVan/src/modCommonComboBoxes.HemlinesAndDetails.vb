' Fills the DevExpress combo boxes for hemline and detail settings with their lists of choices,
' and sets each box's text to the value currently stored for it. Both methods work through a fixed
' series of blocks. Each block skips a control that is Nothing, clears its items, builds a stepped
' series of values chosen by udtGlobal.iUnits, and then shows the stored value, scaled by
' udtGlobal.dUnits in the iUnits = 1 branch. Several ranges depend on shared measurements such as
' gdSideseam, giInseam, udtMeas and giGarmentType, so these must be set before either method is
' called. Some blocks also write corrected values back into udtSetting, so calling a method can
' change shared state as well as the controls.
Imports DevExpress.XtraEditors

Partial Module modCommonComboBoxes
    ''' <summary>
    ''' Fills the cutaway, ruffle, godet, flare, hem, pleat, train and pant hem combos in turn. It
    ''' reads the garment type and measurements at the moment of the call, so call it again after
    ''' any of those change to rebuild the lists.
    ''' </summary>
    Friend Sub LoadHemlineComboBoxes()
        ' load all combo control
        If giGarmentType = 14 Then udtSetting.GodetHeight = gdSideseam / 2
        If giGarmentType = 14 Then udtSetting.GodetWidth = 3.0
        ' One handler covers every block, so an exception in an early block stops all later combos
        ' from being filled on this call.
        Try

            ' cutaway extension
            If Not cmbCfExtension Is Nothing Then
                ' The items are cleared first so that calling the method again does not append a
                ' second copy of the series.
                cmbCfExtension.Properties.Items.Clear()
                ' Garment type 12 gets a narrower extension range than every other type.
                Select Case giGarmentType
                    Case 12
                        Select Case udtGlobal.iUnits
                            ' Only iUnits values 0 and 1 are handled. Any other value leaves the
                            ' list empty and the text unchanged.
                            Case 0
                                Dim kRef As Double = -3.0
                                ' The series runs from -3.0 to 3.0 in steps of 0.5, which gives 13
                                ' entries. A step of 0.5 is exact in binary, so the sum never
                                ' drifts and zero is hit exactly.
                                Do Until kRef > 3.0
                                    cmbCfExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 0.5
                                Loop
                                cmbCfExtension.Text = udtSetting.CfExtension.ToString

                            Case 1
                                ' In the scaled branch the step is 1.3, which is not exact in
                                ' binary. Six additions from -7.8 therefore land near zero but not
                                ' on it.
                                Dim kRef As Double = -7.8
                                Do Until kRef > 7.8
                                    ' A value within 0.1 of zero is snapped to exactly 0.0. This
                                    ' makes the list show a clean 0, and the later entries are
                                    ' counted from an exact zero instead of carrying the
                                    ' accumulated error.
                                    If kRef > -0.1 And kRef < 0.1 Then kRef = 0.0
                                    cmbCfExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 1.3
                                Loop
                                ' The stored value is multiplied by dUnits and rounded to
                                ' RoundUnits decimals for display. It does not have to match any
                                ' entry in the list.
                                cmbCfExtension.Text = Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case 0
                                ' For all other garment types the series is -10.0 to 10.0 in steps
                                ' of 0.5, which gives 41 entries.
                                Dim kRef As Double = -10.0
                                Do Until kRef > 10.0
                                    cmbCfExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 0.5
                                Loop
                                cmbCfExtension.Text = udtSetting.CfExtension.ToString

                            Case 1
                                ' Twenty steps of 1.3 from -26.0 reach zero, and that is where the
                                ' snap on the next lines applies.
                                Dim kRef As Double = -26.0
                                Do Until kRef > 26.0
                                    If kRef > -0.1 And kRef < 0.1 Then kRef = 0.0
                                    cmbCfExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 1.3
                                Loop
                                cmbCfExtension.Text = Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                End Select
            End If

            ' cutaway extension
            If Not cmbCbExtension Is Nothing Then
                ' The back extension block repeats the front block value for value, using
                ' CbExtension instead. Keep the two in step when changing ranges.
                cmbCbExtension.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 12
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim kRef As Double = -3.0
                                Do Until kRef > 3.0
                                    cmbCbExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 0.5
                                Loop
                                cmbCbExtension.Text = udtSetting.CbExtension.ToString

                            Case 1
                                Dim kRef As Double = -7.8
                                Do Until kRef > 7.8
                                    If kRef > -0.1 And kRef < 0.1 Then kRef = 0.0
                                    cmbCbExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 1.3
                                Loop
                                cmbCbExtension.Text = Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                    Case Else
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim kRef As Double = -10.0
                                Do Until kRef > 10.0
                                    cmbCbExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 0.5
                                Loop
                                cmbCbExtension.Text = udtSetting.CbExtension.ToString

                            Case 1
                                Dim kRef As Double = -26.0
                                Do Until kRef > 26.0
                                    If kRef > -0.1 And kRef < 0.1 Then kRef = 0.0
                                    cmbCbExtension.Properties.Items.Add(kRef)
                                    kRef = kRef + 1.3
                                Loop
                                cmbCbExtension.Text = Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                End Select
            End If

            ' ruffle width
            If Not cmbRuffleWidth Is Nothing Then
                Select Case giGarmentType
                    ' For garment types 5 and 6 the ruffle width range is limited by the inseam,
                    ' and every other type gets a fixed range.
                    Case 5, 6
                        cmbRuffleWidth.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim kRef, dStop As Double
                                ' An inseam of 30 gives choices from 3 to 26 in half steps, which
                                ' is 47 entries. An inseam under 7 puts the stop below the start,
                                ' so the list is empty.
                                dStop = giInseam - 4
                                kRef = 3
                                Do Until kRef > dStop
                                    cmbRuffleWidth.Properties.Items.Add(kRef)
                                    kRef = kRef + 0.5
                                Loop
                                cmbRuffleWidth.Text = udtSetting.RuffleWidth.ToString

                            Case 1
                                Dim kRef As Double = 8.0
                                Dim dStop As Double
                                ' The scaled stop uses the inseam minus 3, not minus 4, and CInt
                                ' rounds it to a whole number.
                                dStop = CInt((giInseam - 3) * udtGlobal.dUnits)
                                Do Until kRef > dStop
                                    cmbRuffleWidth.Properties.Items.Add(kRef)
                                    kRef = kRef + 1.3
                                Loop
                                cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                    Case Else
                        cmbRuffleWidth.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case 0
                                ' This gives a fixed range from 1.5 to 15.0 in half steps, which
                                ' is 28 entries.
                                Dim kRef As Double = 1.5
                                Do Until kRef > 15.0
                                    cmbRuffleWidth.Properties.Items.Add(kRef)
                                    kRef = kRef + 0.5
                                Loop
                                cmbRuffleWidth.Text = udtSetting.RuffleWidth.ToString

                            Case 1
                                Dim kRef As Double = 4.0
                                Do Until kRef > 38.0
                                    cmbRuffleWidth.Properties.Items.Add(kRef)
                                    kRef = kRef + 1.3
                                Loop
                                cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                End Select
            End If

            ' ruffle gahers
            If Not cmbRuffleGathers Is Nothing Then
                cmbRuffleGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 1.5
                        ' Ruffle gathers do not depend on garment type. The list runs from 1.5 to
                        ' 5.0 in half steps, which is 8 entries.
                        Do Until kRef > 5.0
                            cmbRuffleGathers.Properties.Items.Add(kRef)
                            kRef = kRef + 0.5
                        Loop
                        cmbRuffleGathers.Text = udtSetting.RuffleGathers.ToString

                    Case 1
                        Dim kRef As Double = 4.0
                        ' The entries are 4.0, 5.3 and so on up to 11.8. The next value, 13.1, is
                        ' past 13.0, so the list has 7 entries.
                        Do Until kRef > 13.0
                            cmbRuffleGathers.Properties.Items.Add(kRef)
                            kRef = kRef + 1.3
                        Loop
                        cmbRuffleGathers.Text = Math.Round(udtSetting.RuffleGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' godet width
            If Not cmbGodetWidth Is Nothing Then
                cmbGodetWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 3.0
                        ' Godet width runs from 3.0 to 15.0 in half steps, which is 25 entries.
                        ' For garment type 14 the forced value of 3.0 is the first entry.
                        Do Until kRef > 15.0
                            cmbGodetWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.5
                        Loop
                        cmbGodetWidth.Text = udtSetting.GodetWidth.ToString

                    Case 1
                        Dim kRef As Double = 8.0
                        Do Until kRef > 38.0
                            cmbGodetWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 1.3
                        Loop
                        cmbGodetWidth.Text = Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' godet height
            If Not cmbGodetHeight Is Nothing Then
                cmbGodetHeight.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' CInt rounds the side seam to the nearest whole number, with ties going
                        ' to the even number. A side seam of 24.6 gives a stop of 25, so the
                        ' choices run from 3 to 25 in half steps, which is 45 entries.
                        Dim dStop As Double = CInt(gdSideseam)
                        Dim kRef As Double = 3.0
                        Do Until kRef > dStop
                            cmbGodetHeight.Properties.Items.Add(kRef)
                            kRef = kRef + 0.5
                        Loop
                        cmbGodetHeight.Text = udtSetting.GodetHeight.ToString

                    Case 1
                        ' The scaled stop rounds the scaled side seam in the same way, and the
                        ' series starts at 8.0 in steps of 1.3.
                        Dim dStop As Double = CInt(gdSideseam * udtGlobal.dUnits)
                        Dim kRef As Double = 8.0
                        Do Until kRef > dStop
                            cmbGodetHeight.Properties.Items.Add(kRef)
                            kRef = kRef + 1.3
                        Loop
                        cmbGodetHeight.Text = Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' flare angle
            If Not cmbFlare Is Nothing Then
                cmbFlare.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Integer = 1
                        ' Flare values are whole numbers from 1 to 20.
                        Do Until kRef > 20
                            cmbFlare.Properties.Items.Add(kRef)
                            kRef = kRef + 1
                        Loop
                        cmbFlare.Text = udtSetting.HemFlare.ToString

                    Case 1
                        Dim kRef As Integer = 3
                        ' In the scaled branch the list runs 3, 6, ... up to 51, which is 17
                        ' entries.
                        Do Until kRef > 51
                            cmbFlare.Properties.Items.Add(kRef)
                            kRef = kRef + 3
                        Loop
                        ' CInt is used here instead of Math.Round, so the displayed flare is
                        ' always a whole number even when the stored value has a fraction.
                        cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                End Select
            End If

            ' hem flare depth
            If Not cmbFlareDepth Is Nothing Then
                cmbFlareDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The stop is the side seam without rounding. A side seam of 24.5 gives 0
                        ' to 24 in whole steps, which is 25 entries, and 0 is always the first
                        ' choice.
                        Dim dStop As Double = gdSideseam
                        Dim kref As Double = 0.0
                        Do Until kref > dStop
                            cmbFlareDepth.Properties.Items.Add(kref)
                            kref = kref + 1.0
                        Loop
                        cmbFlareDepth.Text = udtSetting.FlareDepth.ToString

                    Case 1
                        Dim dStop As Double = gdSideseam * udtGlobal.dUnits
                        Dim kref As Double = 0.0
                        Do Until kref > dStop
                            cmbFlareDepth.Properties.Items.Add(kref)
                            kref = kref + 1.0
                        Loop
                        ' The scaled text is rounded to a whole number with CInt, which matches
                        ' the whole-number steps of the list.
                        cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' front hem depth
            If Not cmbFHemDepth Is Nothing Then
                cmbFHemDepth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Integer = 1
                        ' Front hem depth is a whole number from 1 to 25.
                        Do Until kRef > 25
                            cmbFHemDepth.Properties.Items.Add(kRef)
                            kRef = kRef + 1
                        Loop
                        cmbFHemDepth.Text = udtSetting.FrontHemDepth.ToString

                    Case 1
                        Dim kRef As Integer = 3
                        ' The scaled list runs 3, 6, ... up to 63, which is 21 entries.
                        Do Until kRef > 63
                            cmbFHemDepth.Properties.Items.Add(kRef)
                            kRef = kRef + 3
                        Loop
                        cmbFHemDepth.Text = CInt(udtSetting.FrontHemDepth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' pleat width
            If Not cmbPleatWidth Is Nothing Then
                cmbPleatWidth.Properties.Items.Clear()
                ' A stored width under 0.5, including 0, is written back into udtSetting as 2.0.
                ' The change lasts after the call, not just on screen.
                If udtSetting.PleatWidth < 0.5 Then udtSetting.PleatWidth = 2.0
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 0.5
                        ' The list runs from 0.5 to 5.0 in half steps, which is 10 entries, so the
                        ' reset value 2.0 is always one of them.
                        Do Until kRef > 5.0
                            cmbPleatWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.5
                        Loop
                        cmbPleatWidth.Text = udtSetting.PleatWidth.ToString

                    Case 1
                        Dim kRef As Double = 1.3
                        Do Until kRef > 13.0
                            cmbPleatWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 1.3
                        Loop
                        cmbPleatWidth.Text = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' skirt pleat width
            If Not cmbSkirtPleatWidth Is Nothing Then
                cmbSkirtPleatWidth.Properties.Items.Clear()
                ' Skirt pleat width uses the same floor and reset as pleat width, and it is also
                ' written back to the shared settings.
                If udtSetting.SkirtPleatWidth < 0.5 Then udtSetting.SkirtPleatWidth = 2.0
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 0.5
                        Do Until kRef > 5.0
                            cmbSkirtPleatWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.5
                        Loop
                        cmbSkirtPleatWidth.Text = udtSetting.SkirtPleatWidth.ToString

                    Case 1
                        Dim kRef As Double = 1.3
                        Do Until kRef > 13.0
                            cmbSkirtPleatWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 1.3
                        Loop
                        cmbSkirtPleatWidth.Text = Math.Round(udtSetting.SkirtPleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' kick pleat
            If Not cmbKickPleat Is Nothing Then
                cmbKickPleat.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Kick pleat height is a whole number from 6 to 25, which is 20 entries.
                        Dim kRef As Integer = 6
                        Do Until kRef > 25
                            cmbKickPleat.Properties.Items.Add(kRef)
                            kRef = kRef + 1
                        Loop
                        cmbKickPleat.Text = udtSetting.KickPleatHeight.ToString

                    Case 1
                        Dim kRef As Integer = 15
                        ' The scaled list runs 15, 18, ... up to 63, which is 17 entries.
                        Do Until kRef > 63
                            cmbKickPleat.Properties.Items.Add(kRef)
                            kRef = kRef + 3
                        Loop
                        cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString
                End Select
            End If

            ' train length
            If Not cmbTrainLength Is Nothing Then
                cmbTrainLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The train starts at the rounded hip depth and ends at twice the side
                        ' seam. A hip depth of 8 and a side seam of 24 give 8 to 48, which is 41
                        ' entries. A hip depth above twice the side seam leaves the list empty.
                        Dim kRef As Integer = CInt(udtSetting.HipDepth)
                        Dim iStop As Integer = CInt(gdSideseam * 2.0)
                        Do Until kRef > iStop
                            cmbTrainLength.Properties.Items.Add(kRef)
                            kRef = kRef + 1
                        Loop
                        cmbTrainLength.Text = udtSetting.TrainLength.ToString

                    Case 1
                        ' Both ends are scaled and then rounded with CInt, and the list steps by
                        ' 3.
                        Dim kRef As Integer = CInt(udtSetting.HipDepth * udtGlobal.dUnits)
                        Dim iStop As Integer = CInt(gdSideseam * 2.0 * udtGlobal.dUnits)
                        Do Until kRef > iStop
                            cmbTrainLength.Properties.Items.Add(kRef)
                            kRef = kRef + 3
                        Loop
                        cmbTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                End Select
            End If

            ' pant cuff width
            If Not cmbCuffWidth Is Nothing Then
                cmbCuffWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 0.25
                        ' Cuff width goes in quarter steps from 0.25 to 3.0, which is 12 entries.
                        ' Quarters are exact in binary, so there is no drift.
                        Do Until kRef > 3.0
                            cmbCuffWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.25
                        Loop
                        cmbCuffWidth.Text = udtSetting.PantCuffWidth.ToString

                    Case 1
                        Dim kRef As Double = 0.6
                        ' The scaled list steps by 0.6 and stops at about 7.8, because the next
                        ' value would pass 8.0.
                        Do Until kRef > 8.0
                            cmbCuffWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.6
                        Loop
                        cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' pant flare
            If Not cmbPantFlare Is Nothing Then
                cmbPantFlare.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Integer = 3
                        ' Pant flare is a whole number from 3 to 10, which is 8 entries.
                        Do Until kRef > 10
                            cmbPantFlare.Properties.Items.Add(kRef)
                            kRef = kRef + 1
                        Loop
                        cmbPantFlare.Text = udtSetting.PantFlare.ToString

                    Case 1
                        Dim kRef As Integer = 6
                        ' The scaled list is 6, 9, 12, 15, 18, 21 and 24.
                        Do Until kRef > 24
                            cmbPantFlare.Properties.Items.Add(kRef)
                            kRef = kRef + 3
                        Loop
                        cmbPantFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
                End Select
            End If

            ' pant hem circumference
            If Not cmbHemCir Is Nothing Then
                ' iStop is half the hip circumference, rounded by CInt. A hip of 40 gives entries
                ' 10 through 20. A hip of 41 gives 20.5, which rounds to 20. A hip under 19 leaves
                ' the list empty.
                Dim iStop As Integer
                cmbHemCir.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        iStop = CInt(udtMeas.HipCir / 2)
                        Dim kRef As Integer = 10
                        Do Until kRef > iStop
                            cmbHemCir.Properties.Items.Add(kRef)
                            kRef = kRef + 1
                        Loop
                        cmbHemCir.Text = udtSetting.PantHemCir.ToString

                    Case 1
                        ' The scaled stop is half the hip times dUnits, rounded with CInt. The
                        ' list starts at 24 and steps by 3, so a scaled half hip of 50 gives 24
                        ' through 48.
                        iStop = CInt(udtMeas.HipCir * udtGlobal.dUnits / 2)
                        Dim kRef As Integer = 24
                        Do Until kRef > iStop
                            cmbHemCir.Properties.Items.Add(kRef)
                            kRef = kRef + 3
                        Loop
                        cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                End Select
            End If

        Catch ex As Exception
            ' The error is reported under this method's own name, found at run time. It is not
            ' rethrown, so the caller carries on with the combos that were filled before the
            ' failure.
            Dim stMethodName As String
            stMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(stMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the casing, belt, button, pleat count, panel and skirt gather combos. It follows the
    ''' same clear, fill and set-text pattern but does not depend on garment type. As above, a
    ''' failure in one block skips every block after it.
    ''' </summary>
    Friend Sub LoadDetailsComboBoxes()
        ' load all combo control
        Try

            ' casing width
            If Not cmbCasingWidth Is Nothing Then
                cmbCasingWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 0.5
                        ' Casing width runs from 0.5 to 2.0 in half steps, which is 4 entries.
                        Do Until kRef > 2.0
                            cmbCasingWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.5
                        Loop
                        cmbCasingWidth.Text = udtSetting.CasingWidth.ToString

                    Case 1
                        Dim kRef As Double = 1.3
                        ' The scaled list steps by 1.3 from 1.3 toward 5.2.
                        Do Until kRef > 5.2
                            cmbCasingWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 1.3
                        Loop
                        cmbCasingWidth.Text = Math.Round(udtSetting.CasingWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' beltband width
            If Not cmbBeltWidth Is Nothing Then
                cmbBeltWidth.Properties.Items.Clear()
                ' A stored belt width over 4.0 is written back as 2.0. This keeps the shared
                ' setting inside the unscaled list, whose top entry is 4.0.
                If udtSetting.BeltWidth > 4.0 Then udtSetting.BeltWidth = 2.0
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 0.5
                        ' The list runs from 0.5 to 4.0 in quarter steps, which is 15 entries.
                        Do Until kRef > 4.0
                            cmbBeltWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.25
                        Loop
                        cmbBeltWidth.Text = udtSetting.BeltWidth.ToString

                    Case 1
                        Dim kRef As Double = 1.3
                        ' The scaled list steps by 0.6 from 1.3 up to 10.0.
                        Do Until kRef > 10.0
                            cmbBeltWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 0.6
                        Loop
                        cmbBeltWidth.Text = Math.Round(udtSetting.BeltWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' standard button
            If Not cmbButton Is Nothing Then
                cmbButton.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 0.125
                        ' Button sizes go in eighths from 0.125 to 5.0, which is 40 entries.
                        ' Eighths are exact in binary, so the sum does not drift.
                        Do Until kRef > 5.0
                            cmbButton.Properties.Items.Add(kRef)
                            kRef = kRef + 0.125
                        Loop
                        cmbButton.Text = udtSetting.ButtonWidth.ToString

                    Case 1
                        Dim kRef As Double = 0.3
                        ' The scaled list steps by 0.3 from 0.3 up to 13.0.
                        Do Until kRef > 13.0
                            cmbButton.Properties.Items.Add(kRef)
                            kRef = kRef + 0.3
                        Loop
                        cmbButton.Text = Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            ' this make no difference because they all are standard sizes
            ' number of pleats
            If Not cmbNumPleats Is Nothing Then
                cmbNumPleats.Properties.Items.Clear()
                ' This list has no unit branch, so it is the same in every mode: 8 to 40 in steps
                ' of 4, which is 9 entries. Its text comes from udtStyle rather than udtSetting.
                Dim kRef As Integer = 8
                Do Until kRef > 40
                    cmbNumPleats.Properties.Items.Add(kRef)
                    kRef = kRef + 4
                Loop
                cmbNumPleats.Text = udtStyle.NumPleats.ToString
            End If

            ' panel width
            If Not cmbPanelWidth Is Nothing Then
                cmbPanelWidth.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The stop is a third of the waist, rounded with CInt. A waist of 30 gives
                        ' choices 2 through 10. A waist whose rounded third is below 2 leaves the
                        ' list empty.
                        Dim iStop As Integer = CInt(udtMeas.WaistCir / 3)
                        Dim kRef As Integer = 2
                        Do Until kRef > iStop
                            cmbPanelWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 1
                        Loop
                        cmbPanelWidth.Text = udtSetting.PantPanelWidth.ToString

                    Case 1
                        ' The scaled stop divides the waist by 3 before scaling, and the list
                        ' starts at 5 and steps by 3.
                        Dim iStop As Integer = CInt(udtMeas.WaistCir / 3 * udtGlobal.dUnits)
                        Dim kRef As Integer = 5
                        Do Until kRef > iStop
                            cmbPanelWidth.Properties.Items.Add(kRef)
                            kRef = kRef + 3
                        Loop
                        cmbPanelWidth.Text = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
                End Select
            End If

            ' skirt gathers
            If Not cmbSkirtGathers Is Nothing Then
                cmbSkirtGathers.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        Dim kRef As Double = 1.5
                        ' Skirt gathers use the same ranges as ruffle gathers: 1.5 to 5.0 in half
                        ' steps unscaled, and steps of 1.3 from 4.0 when scaled.
                        Do Until kRef > 5.0
                            cmbSkirtGathers.Properties.Items.Add(kRef)
                            kRef = kRef + 0.5
                        Loop
                        cmbSkirtGathers.Text = udtSetting.SkirtGathers.ToString

                    Case 1
                        Dim kRef As Double = 4.0
                        Do Until kRef > 13.0
                            cmbSkirtGathers.Properties.Items.Add(kRef)
                            kRef = kRef + 1.3
                        Loop
                        cmbSkirtGathers.Text = Math.Round(udtSetting.SkirtGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

        Catch ex As Exception
            ' The error is reported under this method's name and the exception is not rethrown.
            Dim stMethodName As String
            stMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(stMethodName, ex)

        End Try
    End Sub

End Module
