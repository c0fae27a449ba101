' Fills the dart and shoulder DevExpress combo boxes with preset numeric choices and shows the
' current setting in each one. Both subs follow the same path for every box: skip it if it is
' Nothing, clear its items, pick a range by udtGlobal.iUnits (and for some boxes by
' udtGlobal.ProgramFlag), add values stepping from a start to an end, then set Text from
' udtSetting. Settings are read in the iUnits 0 scale; under iUnits 1 the shown value is the
' setting times udtGlobal.dUnits, rounded to udtGlobal.RoundUnits places, while the list uses its
' own start and step. Some ranges are built from udtSetting.HipDepth, gdFrontChest and
' udtMeas.ShLth, so those must hold their values before the subs run, and the subs must run again
' when they or the units change.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Module modCommonComboBoxes

#Region "Public And Private Declarations"

#End Region

#Region "Public And Private Functions"

    ''' <summary>
    ''' Each box is handled on its own, so any box left Nothing is skipped without affecting the
    ''' others. An iUnits value other than 0 or 1 matches no Case, so that box is cleared and left
    ''' empty with its Text unchanged.
    ''' </summary>
    Friend Sub LoadDartComboBoxes()

        ' One Try covers every box, so an exception in one block stops all the boxes after it from
        ' being loaded in this call.
        Try
            'This Sub loads the Dart Length Combo Box.

            If cmbFUDartLength Is Nothing = False Then
                ' Clearing first keeps repeated calls from appending a second copy of the list.
                cmbFUDartLength.Properties.Items.Clear()

                Select Case udtGlobal.ProgramFlag 'PM.Mode
                    ' ProgramFlag 2 offers half the upper limit that any other ProgramFlag value
                    ' gets below: 2 instead of 4 under iUnits 0, and 5 instead of 10 under iUnits
                    ' 1.
                    Case 2
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim dRatio As Double
                                ' A Double For loop includes the end value when the running sum
                                ' reaches it exactly, so 0, 0.25 … 2.0 gives 9 items; 0.25 is
                                ' exact in binary, so no drift builds up.
                                For dRatio = 0.0 To 2.0 Step 0.25
                                    cmbFUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                cmbFUDartLength.Text = udtSetting.UFDartLength.ToString
                            Case 1
                                Dim dRatio As Double
                                ' The loop stops at the last sum not above 5, giving 0, 0.6 …
                                ' about 4.8, 9 items. 0.6 has no exact binary form, so these items
                                ' are raw running sums and may carry tiny remainders.
                                For dRatio = 0.0 To 5 Step 0.6
                                    cmbFUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                ' The setting is kept in the iUnits 0 scale and only converted for
                                ' display. For example, a product of 3.81 with RoundUnits 1 shows
                                ' as 3.8. Math.Round rounds exact halves to the even digit by
                                ' default.
                                cmbFUDartLength.Text = Math.Round(udtSetting.UFDartLength * udtGlobal.dUnits,
                                                                  udtGlobal.RoundUnits).
                                                                  ToString
                        End Select

                    ' Every ProgramFlag value other than 2 lands here, including values that were
                    ' never set.
                    Case Else 'AutoMode
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim dRatio As Double
                                For dRatio = 0.0 To 4 Step 0.25
                                    cmbFUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                ' Under iUnits 0 the setting is shown as stored, with no rounding,
                                ' so its text may not match any list item exactly.
                                cmbFUDartLength.Text = udtSetting.UFDartLength.ToString
                            Case 1
                                Dim dRatio As Double
                                For dRatio = 0.0 To 10 Step 0.6
                                    cmbFUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                cmbFUDartLength.Text = Math.Round(udtSetting.UFDartLength * udtGlobal.dUnits,
                                                                  udtGlobal.RoundUnits).
                                                                  ToString
                        End Select

                End Select

            End If
            'Back Upper Dart Length
            If cmbBUDartLength Is Nothing = False Then
                ' The back upper list mirrors the front upper list item for item; only the setting
                ' it shows, UBDartLength, differs.
                cmbBUDartLength.Properties.Items.Clear()

                Select Case udtGlobal.ProgramFlag 'PM.Mode
                    Case 2
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim dRatio As Double
                                For dRatio = 0.0 To 2.0 Step 0.25
                                    cmbBUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                cmbBUDartLength.Text = udtSetting.UBDartLength.ToString
                            Case 1
                                Dim dRatio As Double
                                For dRatio = 0.0 To 5 Step 0.6
                                    cmbBUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                cmbBUDartLength.Text = Math.Round(udtSetting.UBDartLength * udtGlobal.dUnits,
                                                                   udtGlobal.RoundUnits).
                                                                   ToString

                        End Select

                    Case Else 'AutoMode
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim dRatio As Double
                                For dRatio = 0.0 To 4 Step 0.25
                                    cmbBUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                cmbBUDartLength.Text = udtSetting.UBDartLength.ToString
                            Case 1
                                Dim dRatio As Double
                                For dRatio = 0.0 To 10 Step 0.6
                                    cmbBUDartLength.Properties.Items.Add(dRatio)
                                Next dRatio
                                cmbBUDartLength.Text = Math.Round(udtSetting.UBDartLength * udtGlobal.dUnits,
                                                                  udtGlobal.RoundUnits).
                                                                  ToString

                        End Select

                End Select

            End If

            If cmbFLDartLength Is Nothing = False Then
                cmbFLDartLength.Properties.Items.Clear()

                ' Lower dart lengths do not depend on ProgramFlag. Their upper limit comes from
                ' the hip depth instead of a fixed number.
                Select Case udtGlobal.iUnits
                    Case 0
                        ' The end is rounded to a whole number once, when the loop starts. For
                        ' example, HipDepth 8.4 gives 8, so the items are 2 … 8, 25 of them. If
                        ' HipDepth rounds to less than 2, no items are added, but Text is still
                        ' set.
                        For dRatio As Double = 2 To CInt(udtSetting.HipDepth) Step 0.25
                            cmbFLDartLength.Properties.Items.Add(dRatio)
                        Next dRatio
                        cmbFLDartLength.Text = udtSetting.LFDartLength.ToString
                    Case 1
                        ' Hip depth is converted with dUnits before CInt, so the upper end is a
                        ' whole number in the iUnits 1 scale, while the list starts at 5 and steps
                        ' by 0.6.
                        For dRatio As Double = 5 To CInt(udtSetting.HipDepth * udtGlobal.dUnits) Step 0.6
                            cmbFLDartLength.Properties.Items.Add(dRatio)
                        Next dRatio
                        cmbFLDartLength.Text = Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits,
                                                          udtGlobal.RoundUnits).
                                                          ToString
                End Select

            End If

            If cmbBLDartLength Is Nothing = False Then
                cmbBLDartLength.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        For dRatio As Double = 2 To CInt(udtSetting.HipDepth) Step 0.25
                            cmbBLDartLength.Properties.Items.Add(dRatio)
                        Next dRatio
                        cmbBLDartLength.Text = udtSetting.LBDartLength.ToString
                    Case 1
                        ' This uses the same hip-depth bound as the front lower list, so both
                        ' lower lists always have the same range.
                        For dRatio As Double = 5 To CInt(udtSetting.HipDepth * udtGlobal.dUnits) Step 0.6
                            cmbBLDartLength.Properties.Items.Add(dRatio)
                        Next dRatio
                        cmbBLDartLength.Text = Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits,
                                                          udtGlobal.RoundUnits).
                                                          ToString

                End Select

            End If

            If cmbFDartPosition Is Nothing = False Then
                cmbFDartPosition.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 1.0
                        ' The Do Until loop tests before adding, so the end is included when it is
                        ' reached: 1 … 8 in quarter steps gives 29 items.
                        Do Until dRatio > 8
                            cmbFDartPosition.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop
                        cmbFDartPosition.Text = udtSetting.FDartPosition.ToString
                    Case 1
                        ' The iUnits 1 list runs 2.3, 2.9 … up to about 19.7, the last sum not
                        ' above 20, which is 30 items.
                        Dim dRatio As Double = 2.3
                        Do Until dRatio > 20
                            cmbFDartPosition.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop
                        cmbFDartPosition.Text = Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits,
                                                           udtGlobal.RoundUnits).
                                                           ToString

                End Select

            End If

            If cmbBDartPosition Is Nothing = False Then
                cmbBDartPosition.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 1.0
                        Do Until dRatio > 8
                            cmbBDartPosition.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop
                        cmbBDartPosition.Text = udtSetting.BDartPosition.ToString
                    Case 1
                        Dim dRatio As Double = 2.3
                        Do Until dRatio > 20
                            ' Each item is rounded to RoundUnits places before it is added, unlike
                            ' the front position list, so these items show the same number of
                            ' decimals as the Text.
                            cmbBDartPosition.Properties.Items.Add(Math.Round(dRatio, udtGlobal.RoundUnits))
                            dRatio += 0.6
                        Loop
                        cmbBDartPosition.Text = Math.Round(udtSetting.BDartPosition * udtGlobal.dUnits,
                                                           udtGlobal.RoundUnits).
                                                           ToString

                End Select

            End If

            If cmbDartOverride Is Nothing = False Then
                cmbDartOverride.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        ' Eighth steps from -1 to 1 give 17 items, with 0 reached exactly, because
                        ' 0.125 is exact in binary.
                        Dim dRatio As Double = -1.0
                        Do Until dRatio > 1
                            cmbDartOverride.Properties.Items.Add(dRatio)
                            dRatio += 0.125
                        Loop
                        cmbDartOverride.Text = udtSetting.DartOverride.ToString

                    Case 1
                        Dim dRatio As Double = -2.4
                        Do Until dRatio > 2.4
                            ' After eight steps of 0.3 from -2.4 the sum sits a tiny distance from
                            ' 0 rather than on it. Snapping any value within 0.1 of zero to exact
                            ' 0 lists a clean 0, and the following items are summed from that
                            ' exact 0.
                            If dRatio > -0.1 And dRatio < 0.1 Then dRatio = 0
                            cmbDartOverride.Properties.Items.Add(Math.Round(dRatio, udtGlobal.RoundUnits))
                            dRatio += 0.3
                        Loop
                        cmbDartOverride.Text = Math.Round(udtSetting.DartOverride * udtGlobal.dUnits,
                                                          udtGlobal.RoundUnits).
                                                          ToString

                End Select

            End If

            If cmbBShoulderDartLen Is Nothing = False Then
                cmbBShoulderDartLen.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 2.0
                        Do Until dRatio > 5
                            cmbBShoulderDartLen.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop
                        cmbBShoulderDartLen.Text = udtSetting.BShoulderDartLength.ToString

                    Case 1
                        Dim dRatio As Double = 5.0
                        Do Until dRatio > 13
                            cmbBShoulderDartLen.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop
                        cmbBShoulderDartLen.Text = Math.Round(udtSetting.BShoulderDartLength * udtGlobal.dUnits,
                                                              udtGlobal.RoundUnits).
                                                              ToString

                End Select

            End If

            If cmbBustCupAdj Is Nothing = False Then
                ' The default step runs before the list is filled and Text is set, so any value it
                ' leaves in udtSetting.BustCupAdj is the value the box shows. Under iUnits 0 the
                ' list runs -0.5 … 1 in eighths, which is 13 items.
                If gbLoadStyle = False Then 'Only set defaults if we aren't loading a style
                    DefaultBustCupAdjustment(udtSetting.BustCupAdj)
                End If
                cmbBustCupAdj.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = -0.5
                        Do Until dRatio > 1
                            cmbBustCupAdj.Properties.Items.Add(dRatio)
                            dRatio += 0.125
                        Loop
                        cmbBustCupAdj.Text = udtSetting.BustCupAdj.ToString

                    Case 1
                        Dim dRatio As Double = -1.2
                        Do Until dRatio > 2.4
                            ' -1.2 plus four steps of 0.3 lands near zero, and this line sets it
                            ' to exact 0.
                            If dRatio > -0.1 And dRatio < 0.1 Then dRatio = 0
                            cmbBustCupAdj.Properties.Items.Add(dRatio)
                            dRatio += 0.3
                        Loop
                        cmbBustCupAdj.Text = Math.Round(udtSetting.BustCupAdj * udtGlobal.dUnits, udtGlobal.RoundUnits).
                                                        ToString

                End Select

            End If

            If cmbDartPtVert Is Nothing = False Then
                cmbDartPtVert.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 6.0
                        ' The list runs 6 … 15 in quarter steps, which is 37 items.
                        Do Until dRatio > 15
                            cmbDartPtVert.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop
                        cmbDartPtVert.Text = udtSetting.DartPtVert.ToString
                    Case 1
                        Dim dRatio As Double = 15.0
                        Do Until dRatio > 38
                            cmbDartPtVert.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop
                        cmbDartPtVert.Text = Math.Round(udtSetting.DartPtVert * udtGlobal.dUnits,
                                                        udtGlobal.RoundUnits).
                                                        ToString

                End Select

            End If

            If cmbDartPtHorz Is Nothing = False Then
                cmbDartPtHorz.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 2.0
                        ' The list runs 2 … 8 in quarter steps, which is 25 items.
                        Do Until dRatio > 8
                            cmbDartPtHorz.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop
                        cmbDartPtHorz.Text = udtSetting.DartPtHorz.ToString
                    Case 1
                        Dim dRatio As Double = 5.0
                        Do Until dRatio > 20
                            cmbDartPtHorz.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop
                        cmbDartPtHorz.Text = Math.Round(udtSetting.DartPtHorz * udtGlobal.dUnits,
                                                        udtGlobal.RoundUnits).
                                                        ToString

                End Select

            End If

            'Front Torso Dart Position
            If cmbFTorsoDartPosition Is Nothing = False Then
                cmbFTorsoDartPosition.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 1.0
                        ' The bound is half of gdFrontChest, rounded with CInt, which rounds an
                        ' exact half to the even number. So gdFrontChest 15 gives 7.5, which
                        ' rounds to 8, and gdFrontChest 13 gives 6.5, which rounds to 6. Do Until
                        ' evaluates the bound again on every pass, but its value does not change
                        ' inside the loop.
                        Do Until dRatio > CInt(gdFrontChest / 2)
                            cmbFTorsoDartPosition.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop
                        cmbFTorsoDartPosition.Text = udtSetting.FTorsoDartPosition.ToString
                    Case 1
                        Dim dRatio As Double = 2.3
                        ' Half the front chest is converted with dUnits before rounding, so the
                        ' bound is a whole number in the iUnits 1 scale.
                        Do Until dRatio > CInt((gdFrontChest / 2) * udtGlobal.dUnits)
                            cmbFTorsoDartPosition.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop
                        cmbFTorsoDartPosition.Text = Math.Round(udtSetting.FTorsoDartPosition * udtGlobal.dUnits,
                                                                udtGlobal.RoundUnits).
                                                                ToString

                End Select

            End If

            If cmbBTorsoDartPosition Is Nothing = False Then
                cmbBTorsoDartPosition.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 1.0

                        ' The back torso list uses the same gdFrontChest bound as the front torso
                        ' list, so both lists always cover the same range.
                        Do Until dRatio > CInt(gdFrontChest / 2)
                            cmbBTorsoDartPosition.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop

                        cmbBTorsoDartPosition.Text = udtSetting.BTorsoDartPosition.ToString

                    Case 1
                        Dim dRatio As Double = 2.3

                        Do Until dRatio > CInt((gdFrontChest / 2) * udtGlobal.dUnits)
                            cmbBTorsoDartPosition.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop

                        cmbBTorsoDartPosition.Text = Math.Round(udtSetting.BTorsoDartPosition * udtGlobal.dUnits,
                                                                udtGlobal.RoundUnits).
                                                                ToString

                End Select

            End If

            If cmbSideDartPos Is Nothing = False Then
                cmbSideDartPos.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        ' The list starts at the negated hip depth rounded to a whole number. For
                        ' example, HipDepth 8.4 gives -8, so the items run -8 … 3, which is 45
                        ' items. The start is whole, so 0 is reached exactly in quarter steps.
                        Dim dRatio As Double = CInt(-udtSetting.HipDepth)

                        Do Until dRatio > 3
                            cmbSideDartPos.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop


                        cmbSideDartPos.Text = udtSetting.SideDartPos.ToString

                    Case 1
                        ' Starting from a whole number and stepping by 0.6, the sums are not
                        ' snapped, so the list may pass near 0 without holding 0.
                        Dim dRatio As Double = CInt(-udtSetting.HipDepth * udtGlobal.dUnits)

                        Do Until dRatio > 8
                            cmbSideDartPos.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop

                        cmbSideDartPos.Text = Math.Round(udtSetting.SideDartPos * udtGlobal.dUnits,
                                                         udtGlobal.RoundUnits).
                                                         ToString

                End Select

            End If

            If cmbShoulderDartPos Is Nothing = False Then
                cmbShoulderDartPos.Properties.Items.Clear()

                ' Under ProgramFlag 2 the shoulder dart range is fixed. Any other ProgramFlag
                ' value gets a range built from the shoulder length measurement.
                Select Case udtGlobal.ProgramFlag 'PM.Mode
                    Case 2
                        Select Case udtGlobal.iUnits
                            Case 0
                                Dim dRatio As Double = -1.0

                                Do Until dRatio > 3
                                    cmbShoulderDartPos.Properties.Items.Add(dRatio)
                                    dRatio += 0.25
                                Loop


                                cmbShoulderDartPos.Text = udtSetting.ShoulderDartPos.ToString

                            Case 1
                                Dim dRatio As Double = -2.4

                                Do Until dRatio > 8
                                    ' -2.4 plus four steps of 0.6 lands near zero and is snapped
                                    ' to exact 0, which keeps the later items clear of the drift.
                                    If dRatio > -0.1 And dRatio < 0.1 Then dRatio = 0
                                    cmbShoulderDartPos.Properties.Items.Add(dRatio)
                                    dRatio += 0.6
                                Loop

                                cmbShoulderDartPos.Text = Math.Round(udtSetting.ShoulderDartPos * udtGlobal.dUnits,
                                                                     udtGlobal.RoundUnits).
                                                                     ToString

                        End Select

                    Case Else 'AutoMode
                        Select Case udtGlobal.iUnits
                            Case 0
                                ' The range is centred on zero, using half of (ShLth − 0.25)
                                ' rounded with CInt. For example, ShLth 5.25 gives ±2.5, which
                                ' rounds to −2 and 2 (halves go to even), so the list is −2 … 2,
                                ' 17 items. Any ShLth below 1.25 gives a start and stop of 0, so
                                ' the list is just 0.
                                Dim dRatio As Double = CInt(-(udtMeas.ShLth - 0.25) / 2)
                                Dim dStop As Double = CInt((udtMeas.ShLth - 0.25) / 2)

                                Do Until dRatio > dStop
                                    cmbShoulderDartPos.Properties.Items.Add(dRatio)
                                    dRatio += 0.25
                                Loop

                                cmbShoulderDartPos.Text = udtSetting.ShoulderDartPos.ToString

                            Case 1
                                ' Here the half-length is scaled by dUnits before rounding, so the
                                ' start and stop are whole numbers in the iUnits 1 scale. The list
                                ' then steps up by 0.6 from the start and is not snapped at zero.
                                Dim dRatio As Double = CInt(-((udtMeas.ShLth - 0.25) / 2) * udtGlobal.dUnits)
                                Dim dStop As Double = CInt(((udtMeas.ShLth - 0.25) / 2) * udtGlobal.dUnits)

                                Do Until dRatio > dStop
                                    cmbShoulderDartPos.Properties.Items.Add(dRatio)
                                    dRatio += 0.6
                                Loop

                                cmbShoulderDartPos.Text = Math.Round(udtSetting.ShoulderDartPos * udtGlobal.dUnits,
                                                                     udtGlobal.RoundUnits).
                                                                     ToString

                        End Select

                End Select

            End If

            If cmbDartWidth Is Nothing = False Then
                cmbDartWidth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = 0.25

                        ' The list starts at 0.25 rather than 0, so a zero width is never offered:
                        ' 0.25 … 3 is 12 items.
                        Do Until dRatio > 3
                            cmbDartWidth.Properties.Items.Add(dRatio)
                            dRatio += 0.25
                        Loop


                        cmbDartWidth.Text = udtSetting.DartWidth.ToString

                    Case 1
                        Dim dRatio As Double = 1.3

                        ' The iUnits 1 list runs 1.3, 1.9 … up to about 7.9, the last sum not
                        ' above 8.
                        Do Until dRatio > 8
                            cmbDartWidth.Properties.Items.Add(dRatio)
                            dRatio += 0.6
                        Loop

                        cmbDartWidth.Text = Math.Round(udtSetting.DartWidth * udtGlobal.dUnits,
                                                       udtGlobal.RoundUnits).
                                                       ToString

                End Select

            End If

        Catch ex As Exception
            ' The name read by reflection is the name of the sub that is running, so GeneralError
            ' can report which loader failed without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This sub uses the same pattern as LoadDartComboBoxes for the shoulder height, length and
    ''' point boxes. All three ranges are centred on zero and do not depend on ProgramFlag or on any
    ''' measurement.
    ''' </summary>
    Friend Sub LoadShoulderComboBoxes()

        Try
            'This Sub loads the Shoulder Height Combo Box.

            If cmbShoulderHeight Is Nothing = False Then
                cmbShoulderHeight.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = -1.0

                        ' Eighth steps from -1 to 1 give 17 items, including an exact 0.
                        Do Until dRatio > 1
                            cmbShoulderHeight.Properties.Items.Add(dRatio)
                            dRatio += 0.125
                        Loop
                        cmbShoulderHeight.Text = udtSetting.ShoulderHeight.ToString

                    Case 1
                        Dim dRatio As Double = -2.4

                        Do Until dRatio > 2.4
                            ' -2.4 plus eight steps of 0.3 drifts close to zero, and this line
                            ' sets it to exact 0 before it is added.
                            If dRatio > -0.1 And dRatio < 0.1 Then dRatio = 0
                            cmbShoulderHeight.Properties.Items.Add(dRatio)
                            dRatio += 0.3
                        Loop

                        cmbShoulderHeight.Text = Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits,
                                                            udtGlobal.RoundUnits).
                                                            ToString

                End Select

            End If

            'Shoulder Length
            If cmbShoulderLength Is Nothing = False Then
                cmbShoulderLength.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = -2.0

                        ' Eighth steps from -2 to 2 give 33 items; under iUnits 1 the same span is
                        ' covered in steps of 0.3.
                        Do Until dRatio > 2
                            cmbShoulderLength.Properties.Items.Add(dRatio)
                            dRatio += 0.125
                        Loop

                        cmbShoulderLength.Text = udtSetting.ShoulderLength.ToString

                    Case 1
                        Dim dRatio As Double = -5.1

                        Do Until dRatio > 5.1
                            ' -5.1 plus seventeen steps of 0.3 lands near zero and is snapped to
                            ' 0. The half-step width of 0.1 stays well under the 0.3 step, so only
                            ' that one item is ever snapped.
                            If dRatio > -0.1 And dRatio < 0.1 Then dRatio = 0
                            cmbShoulderLength.Properties.Items.Add(dRatio)
                            dRatio += 0.3
                        Loop

                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits,
                                                            udtGlobal.RoundUnits).
                                                            ToString

                End Select

            End If

            'Shoulder Point
            If cmbShoulderPoint Is Nothing = False Then
                cmbShoulderPoint.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    Case 0
                        Dim dRatio As Double = -2.0

                        Do Until dRatio > 2
                            cmbShoulderPoint.Properties.Items.Add(dRatio)
                            dRatio += 0.125
                        Loop

                        cmbShoulderPoint.Text = udtSetting.ShoulderPoint.ToString

                    Case 1
                        Dim dRatio As Double = -5.1

                        Do Until dRatio > 5.1
                            ' The shoulder point list uses the same range, and the same snap at
                            ' zero, as the shoulder length list.
                            If dRatio > -0.1 And dRatio < 0.1 Then dRatio = 0
                            cmbShoulderPoint.Properties.Items.Add(dRatio)
                            dRatio += 0.3
                        Loop

                        cmbShoulderPoint.Text = Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits,
                                                            udtGlobal.RoundUnits).
                                                            ToString

                End Select

            End If

        Catch ex As Exception
            ' As in the dart loader, one Try covers all three boxes, so a failure stops the boxes
            ' after it and is reported under this sub's name.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

End Module
