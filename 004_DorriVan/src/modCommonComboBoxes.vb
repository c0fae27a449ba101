''' <summary>
''' Fills the pattern-option combo boxes with their allowed values and then shows the current stored
''' setting in each one, in inches or centimetres depending on udtGlobal.iUnits. Each block follows
''' the same order: clear the list, add a range of values from a stepped loop, then set Text from
''' the matching udtSetting field. The inch branches show the stored value as it is, while the
''' centimetre branches multiply it by udtGlobal.dUnits and round it to udtGlobal.RoundUnits
''' decimals. The centimetre lists step by 0.3, 0.6 and 1.3, which are close to the metric sizes of
''' 1/8, 1/4 and 1/2 inch. All of the combos, the settings, the garment type and the measurements
''' are shared module-level state that is read directly, and the ease and upper loaders skip any
''' combo that is Nothing.
''' </summary>
Module modCommonComboBoxes
#Region "Seams"
    ''' <summary>
    ''' Rebuilds the seam allowance list. There is no Nothing check and no Try block here, so
    ''' cmbSeams must be assigned and any exception goes to the caller.
    ''' </summary>
    Friend Sub LoadSeamsCombo()

        Dim iIndexIn As Double

        ' Clearing first means a repeat call, such as after a unit change, replaces the list
        ' instead of appending to it. If iUnits matches neither case, the list stays empty and
        ' Text is left untouched.
        cmbSeams.Properties.Items.Clear()

        Select Case udtGlobal.iUnits

            Case Is = giINCHES
                ' 0.125 is exact in binary, so the Double counter reaches 1.25 exactly and gives
                ' 11 entries: 0, 0.125 ... 1.25.
                For iIndexIn = 0 To 1.25 Step 0.125
                    cmbSeams.Properties.Items.Add(iIndexIn)
                Next

                cmbSeams.Text = udtSetting.SeamAll.ToString

            Case Is = giCENT
                ' The centimetre entries are added as strings, unlike the inch list, which adds
                ' Doubles. The values 0.3 to 3 roughly cover the 1/8 to 1.25 inch range.
                cmbSeams.Properties.Items.Add(0.ToString)
                cmbSeams.Properties.Items.Add(0.3.ToString)
                cmbSeams.Properties.Items.Add(0.6.ToString)
                cmbSeams.Properties.Items.Add(1.ToString)
                cmbSeams.Properties.Items.Add(1.3.ToString)
                cmbSeams.Properties.Items.Add(1.6.ToString)
                cmbSeams.Properties.Items.Add(2.ToString)
                cmbSeams.Properties.Items.Add(2.3.ToString)
                cmbSeams.Properties.Items.Add(3.ToString)

                ' This is the only combo in the module that converts with ConvertINCM instead of
                ' the dUnits multiply-and-round, so its display precision follows that function.
                cmbSeams.Text = ConvertINCM(udtSetting.SeamAll).ToString

        End Select

    End Sub

#End Region


#Region "Ease"
    ''' <summary>
    ''' Loads the chest, waist, hip, crotch, hem and facing lists, and each block runs only if its
    ''' combo is assigned. An exception is logged through GeneralError, and every block after the
    ''' failing one is skipped.
    ''' </summary>
    Friend Sub LoadEaseComboBoxes()
        Try
            Dim dIndex As Double

            'Tailored & PMB
            If IsNothing(cmbChestEase) = False Then
                ' Garment types 1 and 100 get narrower ease ranges, and every other value falls to
                ' Case Else.
                Select Case giGarmentType
                    Case 1, 100 'Trouser

                        cmbChestEase.Properties.Items.Clear()

                        Select Case udtGlobal.iUnits
                            Case Is = giINCHES
                                ' 0 to 3 in half inches gives 7 entries.
                                For dIndex = 0 To 3 Step 0.5
                                    cmbChestEase.Properties.Items.Add(dIndex)
                                Next

                                cmbChestEase.Text = udtSetting.ChestEase.ToString

                            Case Is = giCENT
                                ' 1.3 cm steps mirror the half-inch steps: 0, 1.3 ... 7.8 gives
                                ' the same 7 entries as the inch list.
                                For dIndex = 0 To 8 Step 1.3
                                    cmbChestEase.Properties.Items.Add(dIndex)
                                Next

                                ' Example: a stored ease of 2 with a dUnits of 2.54 gives 5.08,
                                ' which shows as "5.1" when RoundUnits is 1.
                                cmbChestEase.Text = Math.Round(udtSetting.ChestEase *
                                                         udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select

                    Case Else 'everthing else

                        cmbChestEase.Properties.Items.Clear()

                        Select Case udtGlobal.iUnits
                            Case Is = giINCHES
                                ' 0 to 10 in half inches gives 21 entries.
                                For dIndex = 0 To 10 Step 0.5
                                    cmbChestEase.Properties.Items.Add(dIndex)
                                Next

                                cmbChestEase.Text = udtSetting.ChestEase.ToString

                            Case Is = giCENT
                                ' The last entry is about 24.7 (19 × 1.3) because the next step
                                ' would pass 25, which gives 20 entries.
                                For dIndex = 0 To 25 Step 1.3
                                    cmbChestEase.Properties.Items.Add(dIndex)
                                Next

                                cmbChestEase.Text = Math.Round(udtSetting.ChestEase *
                                                         udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select

                End Select

            End If

            If IsNothing(cmbWaistEase) = False Then
                ' The list is cleared once before the garment switch, so every branch starts from
                ' an empty list.
                cmbWaistEase.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 1, 100 'Trouser
                        Select Case udtGlobal.iUnits
                            Case Is = giINCHES
                                ' 0 to 1 in quarter inches gives 5 entries, and the cm branch, 0
                                ' to 2.4 in 0.6 steps, also gives 5.
                                For dIndex = 0 To 1 Step 0.25
                                    cmbWaistEase.Properties.Items.Add(dIndex)
                                Next

                                cmbWaistEase.Text = udtSetting.WaistEase.ToString

                            Case Is = giCENT
                                For dIndex = 0 To 2.5 Step 0.6
                                    cmbWaistEase.Properties.Items.Add(dIndex)
                                Next

                                cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select

                    Case Else 'everthing else
                        Select Case udtGlobal.iUnits
                            Case Is = giINCHES
                                ' 0 to 5 in quarters gives 21 entries, and the cm list, 0 to 12 in
                                ' 0.6 steps, also gives 21.
                                For dIndex = 0 To 5 Step 0.25
                                    cmbWaistEase.Properties.Items.Add(dIndex)
                                Next

                                cmbWaistEase.Text = udtSetting.WaistEase.ToString

                            Case Is = giCENT
                                For dIndex = 0 To 12.5 Step 0.6
                                    cmbWaistEase.Properties.Items.Add(dIndex)
                                Next

                                cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select

                End Select

            End If

            If IsNothing(cmbHipEase) = False Then
                cmbHipEase.Properties.Items.Clear()
                Select Case giGarmentType
                    Case 1, 100 'Trouser

                        Select Case udtGlobal.iUnits
                            Case Is = giINCHES
                                ' 0 to 6 in half inches gives 13 entries, while the cm list stops
                                ' at about 14.3 with 12 entries.
                                For dIndex = 0 To 6 Step 0.5
                                    cmbHipEase.Properties.Items.Add(dIndex)
                                Next

                                cmbHipEase.Text = udtSetting.HipEase.ToString

                            Case Is = giCENT
                                For dIndex = 0 To 15 Step 1.3
                                    cmbHipEase.Properties.Items.Add(dIndex)
                                Next

                                cmbHipEase.Text = Math.Round(udtSetting.HipEase *
                                                       udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select

                    Case Else 'everthing else

                        Select Case udtGlobal.iUnits
                            Case Is = giINCHES
                                For dIndex = 0 To 10 Step 0.5
                                    cmbHipEase.Properties.Items.Add(dIndex)
                                Next

                                cmbHipEase.Text = udtSetting.HipEase.ToString

                            Case Is = giCENT
                                For dIndex = 0 To 25 Step 1.3
                                    cmbHipEase.Properties.Items.Add(dIndex)
                                Next

                                cmbHipEase.Text = Math.Round(udtSetting.HipEase *
                                                       udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select

                End Select

            End If

            ' Crotch ease is loaded only for the listed garment types. For any other type the
            ' combo is neither cleared nor given new Text, so it keeps what it showed before.
            If IsNothing(cmbCrotchEase) = False Then
                Select Case giGarmentType
                    Case 1, 6, 5, 11, 100, gtPMB08, 14  'These all close below crotch

                        cmbCrotchEase.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case Is = giINCHES
                                ' 0 to 2 in quarters gives 9 entries, and the cm list, 0 to about
                                ' 4.8 in 0.6 steps, also gives 9.
                                For dIndex = 0 To 2 Step 0.25
                                    cmbCrotchEase.Properties.Items.Add(dIndex)
                                Next

                                cmbCrotchEase.Text = udtSetting.CrotchEase.ToString

                            Case Is = giCENT
                                For dIndex = 0 To 5 Step 0.6
                                    cmbCrotchEase.Properties.Items.Add(dIndex)
                                Next

                                cmbCrotchEase.Text = Math.Round(udtSetting.CrotchEase *
                                                          udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End Select
                End Select

            End If

            If IsNothing(cmbHemWidth) = False Then

                cmbHemWidth.Properties.Items.Clear()

                ' A zero hem width is treated as unset and replaced with 2 in the shared settings,
                ' so this default outlasts the call and is what later readers see.
                If udtSetting.HemWidth = 0 Then
                    udtSetting.HemWidth = 2
                End If

                Select Case udtGlobal.iUnits
                    Case Is = giINCHES

                        ' 0.5 to 3 in half inches gives 6 entries, and the cm list uses the same
                        ' step count from 1.3.
                        For dIndex = 0.5 To 3 Step 0.5
                            cmbHemWidth.Properties.Items.Add(dIndex)
                        Next

                        cmbHemWidth.Text = udtSetting.HemWidth.ToString

                    Case Is = giCENT

                        For dIndex = 1.3 To 7.8 Step 1.3
                            cmbHemWidth.Properties.Items.Add(dIndex)
                        Next

                        cmbHemWidth.Text = Math.Round(udtSetting.HemWidth *
                                                    udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If

            If IsNothing(cmbFacings) = False Then
                cmbFacings.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case Is = giINCHES
                        ' 1.5 to 6 in half inches gives 10 entries. The cm start of 3.8 is 1.5
                        ' inches in metric, rounded.
                        For dIndex = 1.5 To 6 Step 0.5
                            cmbFacings.Properties.Items.Add(dIndex)
                        Next

                        cmbFacings.Text = udtSetting.FacingWidth.ToString

                    Case Is = giCENT
                        ' Each cm entry adds 1.3 to the 3.8 start, and the 15.5 bound is nine
                        ' steps on, in line with the inch list's ten entries.
                        For dIndex = 3.8 To 15.5 Step 1.3
                            cmbFacings.Properties.Items.Add(dIndex)
                        Next
                        cmbFacings.Text = Math.Round(udtSetting.FacingWidth *
                                                udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                End Select
            End If


        Catch ex As Exception
            ' The method name comes from reflection so that GeneralError reports which loader
            ' failed.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub
#End Region

#Region "PMB Tailor Loads"

    ''' <summary>
    ''' Loads the bodice, waist-shaping and torso lists, using the same Nothing checks and error
    ''' logging as LoadEaseComboBoxes. The signed offset lists, armhole through side hip, are built
    ''' with Do While loops and a zero snap. The hip depth list depends on gdCrotchDepth, and the
    ''' torso list depends on udtMeas.WaistCir.
    ''' </summary>
    Friend Sub LoadUpperComboBoxes()

        Try
            Dim dIndex As Double

            If IsNothing(cmbArmhole) = False Then
                cmbArmhole.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' -2 to 4 by 0.25 gives 25 entries, all exact in binary, so zero is
                        ' reached exactly and needs no snap.
                        dIndex = -2
                        Do While dIndex <= 4
                            cmbArmhole.Properties.Items.Add(dIndex)
                            dIndex += 0.25
                        Loop

                        cmbArmhole.Text = udtSetting.ArmDropSetting.ToString

                    Case Is = giCENT
                        cmbArmhole.Properties.Items.Clear()
                        ' -5.4 is nine 0.6 steps below zero.
                        dIndex = -5.4

                        Do While dIndex <= 10.8

                            ' Adding 0.6 to -5.4 over and over may not land on exactly 0 in binary
                            ' floating point, so a tiny leftover near zero is set to a true 0 and
                            ' the list shows "0". Later entries then build from that exact 0.
                            ' Since entries are 0.6 apart, only one entry can fall inside the ±0.1
                            ' window.
                            If dIndex > -0.1 And dIndex < 0.1 Then dIndex = 0

                            cmbArmhole.Properties.Items.Add(dIndex)

                            dIndex += 0.6

                        Loop

                        ' The display value uses the same multiply-and-round as the ease lists, so
                        ' it may fall between list entries.
                        cmbArmhole.Text = Math.Round(udtSetting.ArmDropSetting *
                                            udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select

            End If

            If IsNothing(cmbCfLength) = False Then
                cmbCfLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' -1 to 2 in eighth inches gives 25 entries.
                        dIndex = -1
                        Do While dIndex <= 2
                            cmbCfLength.Properties.Items.Add(dIndex)
                            dIndex += 0.125
                        Loop


                        cmbCfLength.Text = udtSetting.CfLength.ToString

                    Case Is = giCENT
                        ' -2.4 plus eight 0.3 steps reaches about zero, where the snap applies,
                        ' and the list then runs up to about 5.1.
                        dIndex = -2.4
                        Do While dIndex <= 5.1

                            ' With 0.3 spacing, only the near-zero entry falls inside the window.
                            If dIndex > -0.1 And dIndex < 0.1 Then dIndex = 0

                            cmbCfLength.Properties.Items.Add(dIndex)

                            dIndex += 0.3

                        Loop

                        cmbCfLength.Text = Math.Round(udtSetting.CfLength *
                                                 udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            If IsNothing(cmbSideArmPoint) = False Then
                cmbSideArmPoint.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' -2 to 2 in quarters gives 17 entries, and the cm list, -5.4 to 5.4 by
                        ' 0.6, gives 19.
                        dIndex = -2
                        Do While dIndex <= 2
                            cmbSideArmPoint.Properties.Items.Add(dIndex)
                            dIndex += 0.25
                        Loop

                        cmbSideArmPoint.Text = udtSetting.SideArmPoint.ToString

                    Case Is = giCENT
                        dIndex = -5.4

                        Do While dIndex <= 5.4

                            If dIndex > -0.1 And dIndex < 0.1 Then dIndex = 0

                            cmbSideArmPoint.Properties.Items.Add(dIndex)

                            dIndex += 0.6

                        Loop

                        cmbSideArmPoint.Text = Math.Round(udtSetting.SideArmPoint *
                                                    udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select

            End If


            If IsNothing(cmbSideWaistPoint) = False Then
                cmbSideWaistPoint.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' -1 to 1 in quarters gives 9 entries, and the cm list, -2.4 to 2.4 by
                        ' 0.6, also gives 9, with the fifth one snapped to 0.
                        dIndex = -1
                        Do While dIndex <= 1
                            cmbSideWaistPoint.Properties.Items.Add(dIndex)
                            dIndex += 0.25
                        Loop


                        cmbSideWaistPoint.Text = udtSetting.SideWaistPoint.ToString

                    Case Is = giCENT
                        dIndex = -2.4

                        Do While dIndex <= 2.4

                            If dIndex > -0.1 And dIndex < 0.1 Then dIndex = 0
                            cmbSideWaistPoint.Properties.Items.Add(dIndex)

                            dIndex += 0.6

                        Loop

                        cmbSideWaistPoint.Text = Math.Round(udtSetting.SideWaistPoint *
                                                        udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If


            If IsNothing(cmbSideHipPoint) = False Then
                cmbSideHipPoint.Properties.Items.Clear()
                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' Uses the same ranges as the side waist point list.
                        dIndex = -1
                        Do While dIndex <= 1
                            cmbSideHipPoint.Properties.Items.Add(dIndex)
                            dIndex += 0.25
                        Loop

                        cmbSideHipPoint.Text = udtSetting.SideHipPoint.ToString

                    Case Is = giCENT
                        dIndex = -2.4
                        Do While dIndex <= 2.4

                            If dIndex > -0.1 And dIndex < 0.1 Then dIndex = 0
                            cmbSideHipPoint.Properties.Items.Add(dIndex)

                            dIndex += 0.6

                        Loop

                        cmbSideHipPoint.Text = Math.Round(udtSetting.SideHipPoint *
                                                    udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            ' The hip depth list is not rebuilt for garment type 5, so its combo keeps any earlier
            ' contents.
            If giGarmentType <> 5 Then

                If IsNothing(cmbHipDepth) = False Then
                    cmbHipDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case Is = giINCHES
                            ' The upper bound is gdCrotchDepth converted to Integer, which rounds
                            ' half to even instead of truncating. For example, 10.6 becomes 11, so
                            ' the list runs 2, 2.25 ... 11 (37 entries). If the depth rounds below
                            ' 2, nothing is added.
                            For dIndex = 2 To CType(gdCrotchDepth, Integer) Step 0.25
                                cmbHipDepth.Properties.Items.Add(dIndex)
                            Next

                            cmbHipDepth.Text = udtSetting.HipDepth.ToString

                        Case Is = giCENT
                            ' The cm bound is rounded the same way. For example, a product of 25.4
                            ' becomes 25, so the list runs 5, 5.6 ... 24.8 (34 entries).
                            For dIndex = 5 To CType((gdCrotchDepth * udtGlobal.dUnits), Integer) Step 0.6
                                cmbHipDepth.Properties.Items.Add(dIndex)
                            Next

                            cmbHipDepth.Text = Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select
                End If

            End If

            If IsNothing(cmbBlousing) = False Then
                cmbBlousing.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case Is = giINCHES

                        ' The items are added as Integer, so they show with no decimals: 0 to 4
                        ' here and 0, 3 ... 12 in cm, with 5 entries each.
                        For dIndex = 0 To 4 Step 1
                            cmbBlousing.Properties.Items.Add(CInt(dIndex))
                        Next

                        cmbBlousing.Text = udtSetting.Blousing.ToString

                    Case Is = giCENT

                        For dIndex = 0 To 12 Step 3
                            cmbBlousing.Properties.Items.Add(CInt(dIndex))
                        Next

                        ' Blousing is shown in whole centimetres through CInt instead of
                        ' Math.Round to RoundUnits. For example, a product of 7.62 shows "8".
                        cmbBlousing.Text = CInt(udtSetting.Blousing *
                                                    udtGlobal.dUnits).ToString

                End Select
            End If

            If IsNothing(cmbRaiseWaist) = False Then
                cmbRaiseWaist.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES

                        ' 0 to 4 in quarters gives 17 entries, and the cm list, 0 to 9.6 by 0.6,
                        ' also gives 17.
                        For dIndex = 0 To 4 Step 0.25
                            cmbRaiseWaist.Properties.Items.Add(dIndex)
                        Next

                        cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString

                    Case Is = giCENT

                        For dIndex = 0 To 10 Step 0.6
                            cmbRaiseWaist.Properties.Items.Add(dIndex)
                        Next

                        cmbRaiseWaist.Text = Math.Round(udtSetting.RaiseWaist *
                                                    udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            If IsNothing(cmbCfWaistDepth) = False Then
                cmbCfWaistDepth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' 1 to 5 in quarters gives 17 entries, but the cm list, 2.3 to 9.5 by 0.6,
                        ' gives only 13, so the two lists differ in length.
                        For dIndex = 1 To 5 Step 0.25
                            cmbCfWaistDepth.Properties.Items.Add(dIndex)
                        Next

                        cmbCfWaistDepth.Text = udtSetting.CfWaistDepth.ToString

                    Case Is = giCENT
                        For dIndex = 2.3 To 10 Step 0.6
                            cmbCfWaistDepth.Properties.Items.Add(dIndex)
                        Next

                        cmbCfWaistDepth.Text = Math.Round(udtSetting.CfWaistDepth *
                                                    udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            If IsNothing(cmbCbWaistDepth) = False Then
                cmbCbWaistDepth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' Uses the same ranges as the centre-front waist depth list.
                        For dIndex = 1 To 5 Step 0.25
                            cmbCbWaistDepth.Properties.Items.Add(dIndex)
                        Next

                        cmbCbWaistDepth.Text = udtSetting.CbWaistDepth.ToString

                    Case Is = giCENT
                        For dIndex = 2.3 To 10 Step 0.6
                            cmbCbWaistDepth.Properties.Items.Add(dIndex)
                        Next

                        cmbCbWaistDepth.Text = Math.Round(udtSetting.CbWaistDepth *
                                                    udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            If IsNothing(cmbTummyAdj) = False Then

                cmbTummyAdj.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES

                        ' 0 to 15 in half inches gives 31 entries, and the cm list, 0 to 39 by
                        ' 1.3, also gives 31.
                        For dIndex = 0 To 15 Step 0.5
                            cmbTummyAdj.Properties.Items.Add(dIndex)
                        Next

                        cmbTummyAdj.Text = udtSetting.TummyAdj.ToString

                    Case Is = giCENT
                        For dIndex = 0 To 40 Step 1.3
                            cmbTummyAdj.Properties.Items.Add(dIndex)
                        Next

                        cmbTummyAdj.Text = Math.Round(udtSetting.TummyAdj *
                                                udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            If IsNothing(cmbBodiceGathers) = False Then
                cmbBodiceGathers.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES

                        ' 1 to 10 in half inches gives 19 entries, while the cm list, 2.3 to 24.4
                        ' by 1.3, gives 18.
                        For dIndex = 1 To 10 Step 0.5
                            cmbBodiceGathers.Properties.Items.Add(dIndex)
                        Next

                        cmbBodiceGathers.Text = udtSetting.BodiceGathers.ToString

                    Case Is = giCENT

                        For dIndex = 2.3 To 25 Step 1.3
                            cmbBodiceGathers.Properties.Items.Add(dIndex)
                        Next

                        cmbBodiceGathers.Text = Math.Round(udtSetting.BodiceGathers *
                                                        udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            If IsNothing(cmbStrapWidth) = False Then
                cmbStrapWidth.Properties.Items.Clear()

                ' A width below 1 is raised to 1 in the shared settings, so the shown inch value
                ' is never below the first list entry, and later readers of udtSetting see the
                ' raised value.
                If udtSetting.StrapWidth < 1 Then udtSetting.StrapWidth = 1

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES

                        ' 1 to 3 in half inches gives 5 entries, and the cm list, 2.3 to 7.5 by
                        ' 1.3, also gives 5.
                        For dIndex = 1 To 3 Step 0.5
                            cmbStrapWidth.Properties.Items.Add(dIndex)
                        Next

                        cmbStrapWidth.Text = udtSetting.StrapWidth.ToString

                    Case Is = giCENT

                        For dIndex = 2.3 To 8 Step 1.3
                            cmbStrapWidth.Properties.Items.Add(dIndex)
                        Next

                        cmbStrapWidth.Text = Math.Round(udtSetting.StrapWidth *
                                                    udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

            If IsNothing(cmbTorsoCir) = False Then
                cmbTorsoCir.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case Is = giINCHES
                        ' The list is centred on the measured waist, 10 inches either side in
                        ' quarter steps (81 entries). For example, a waist of 30 gives 20 to 40.
                        ' dStart and dEnd can be declared again in the other Case because each
                        ' Case block is its own scope.
                        Dim dStart As Double = udtMeas.WaistCir - 10
                        Dim dEnd As Double = udtMeas.WaistCir + 10

                        For dIndex = dStart To dEnd Step 0.25
                            cmbTorsoCir.Properties.Items.Add(dIndex)
                        Next

                        cmbTorsoCir.Text = udtSetting.TorsoCir.ToString

                    Case Is = giCENT

                        ' Both cm bounds are converted and then rounded to whole numbers before
                        ' the 0.6 stepping. For example, a start of 50.8 becomes 51, giving 51,
                        ' 51.6 ... up to the largest value not above the rounded end.
                        Dim dStart As Double = CType(((udtMeas.WaistCir - 10) * udtGlobal.dUnits), Integer)
                        Dim dEnd As Double = CType(((udtMeas.WaistCir + 10) * udtGlobal.dUnits), Integer)

                        For dIndex = dStart To dEnd Step 0.6
                            cmbTorsoCir.Properties.Items.Add(dIndex)
                        Next

                        ' The Text comes from the stored TorsoCir and not from the waist
                        ' measurement, so it can lie outside the list or between its entries.
                        cmbTorsoCir.Text = Math.Round(udtSetting.TorsoCir *
                                                udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select
            End If

        Catch ex As Exception
            ' As in the ease loader, the failing method's name is passed to GeneralError, and the
            ' remaining combos are left as they were.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try

    End Sub


#End Region

End Module
