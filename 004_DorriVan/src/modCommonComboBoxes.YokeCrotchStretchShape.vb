' Fills the garment settings dropdowns and spin editors from the shared udtSetting, udtStyle and
' udtGlobal state. The option lists depend on the current unit system and on the garment type in
' giGarmentType. Each numeric list is cleared and rebuilt on every call by stepping through fixed
' or measurement-derived ranges. Each combo's text is then set from the stored setting, multiplied
' by udtGlobal.dUnits and rounded in the US case. Most blocks skip a control that is Nothing, and
' only the yoke and crotch loaders catch exceptions, reporting them through GeneralError.
Option Strict Off
Option Explicit On

Imports CADEngine
Imports System.Reflection
Imports System.Math
Imports DorriVan.Constants
Imports DorriVan.Units
Imports DorriVan.modGlobals
Imports DorriVan.modGlobalControls
Imports DorriVan.BalanceImpression
Imports DorriVan.GarmentParts
Imports DorriVan.BalanceUnits
Imports DorriVan.ProgramFlags
Imports DorriVan.modConstantsPMB

Partial Module modCommonComboBoxes
    ''' <summary>
    ''' Rebuilds the four yoke lists in turn, clearing each before adding so repeated calls do not
    ''' duplicate entries. The displayed text is taken from udtSetting rather than picked from the
    ''' list, so a stored value need not match any offered item.
    ''' </summary>
    Friend Sub LoadYokeComboBoxes()

        Try

            If cmbYokeGathers IsNot Nothing Then

                cmbYokeGathers.Properties.Items.Clear()

                ' Under cMetric the stored setting is shown unchanged, while under cUS it is
                ' multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits places. Any
                ' other iUnits value leaves the list empty and the text untouched.
                Select Case udtGlobal.iUnits

                    Case BothUnits.cMetric

                        ' Metric gathers run 0, 0.5 and so on up to 3, seven entries.
                        For dVar As Double = 0 To 3 Step 0.5
                            cmbYokeGathers.Properties.Items.Add(dVar)
                        Next

                        cmbYokeGathers.Text = udtSetting.YokeGathers.ToString()

                    Case BothUnits.cUS

                        ' The US list steps 0, 1.3, 2.6 and onward, and 7.8 is the last entry
                        ' because the next step, 9.1, passes 8.
                        For dVar As Double = 0 To 8 Step 1.3
                            cmbYokeGathers.Properties.Items.Add(dVar)
                        Next

                        cmbYokeGathers.Text = Round(udtSetting.YokeGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                End Select

            End If

            '//yoke depth
            If cmbFYokeDepth IsNot Nothing Then

                cmbFYokeDepth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case BothUnits.cMetric

                        ' Seven entries from 2 to 5 in halves; the back depth below uses the same
                        ' range.
                        For dVar As Double = 2 To 5 Step 0.5
                            cmbFYokeDepth.Properties.Items.Add(dVar)
                        Next

                        cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString()

                    Case BothUnits.cUS

                        ' Stops at 12.8, since the next step of 14.1 would exceed 13.
                        For dVar As Double = 5 To 13 Step 1.3
                            cmbFYokeDepth.Properties.Items.Add(dVar)
                        Next

                        cmbFYokeDepth.Text = Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                End Select

            End If

            '//yoke depth
            If cmbBYokeDepth IsNot Nothing Then

                cmbBYokeDepth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case BothUnits.cMetric

                        For dVar As Double = 2 To 5 Step 0.5
                            cmbBYokeDepth.Properties.Items.Add(dVar)
                        Next

                        cmbBYokeDepth.Text = udtSetting.BYokeDepth.ToString()

                    Case BothUnits.cUS

                        For dVar As Double = 5 To 13 Step 1.3
                            cmbBYokeDepth.Properties.Items.Add(dVar)
                        Next

                        cmbBYokeDepth.Text = Round(udtSetting.BYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                End Select

            End If

            ' The leg yoke list is built from body measurements rather than fixed bounds, and
            ' holds whole numbers only.
            If cmbLYokeDepth IsNot Nothing Then

                cmbLYokeDepth.Properties.Items.Clear()
                Select Case giGarmentType
                    ' Garment types 5 and 6 span half the hip depth to half the knee depth. If the
                    ' knee half is smaller than the hip half, the loop adds nothing and only the
                    ' text is set.
                    Case 5, 6
                        Select Case udtGlobal.iUnits

                            Case BothUnits.cMetric

                                ' CInt rounds halves to the nearest even integer, so a HipDepth of
                                ' 25 gives 12.5 and a start of 12, not 13.
                                Dim nStart As Integer = CInt(udtSetting.HipDepth / 2)
                                Dim nEnd As Integer = CInt(udtSetting.KneeDepth / 2)
                                For nCount As Integer = nStart To nEnd
                                    cmbLYokeDepth.Properties.Items.Add(nCount)
                                Next

                                cmbLYokeDepth.Text = udtSetting.LYokeDepth.ToString()

                            Case BothUnits.cUS

                                Dim nStart As Integer = CInt(udtSetting.HipDepth / 2 * udtGlobal.dUnits)
                                Dim nEnd As Integer = CInt(udtSetting.KneeDepth / 2 * udtGlobal.dUnits)
                                ' US entries step by 3 from the converted start, so the end value
                                ' is listed only when it lands on that stride.
                                For nCount As Integer = nStart To nEnd Step 3
                                    cmbLYokeDepth.Properties.Items.Add(nCount)
                                Next

                                cmbLYokeDepth.Text = Round(udtSetting.LYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                        End Select

                    ' All other garment types span a quarter of the hip depth up to the full hip
                    ' depth. With a metric HipDepth of 20, this lists 5 through 20, sixteen
                    ' entries.
                    Case Else

                        Select Case udtGlobal.iUnits

                            Case BothUnits.cMetric

                                Dim nStart As Integer = CInt(udtSetting.HipDepth / 4)
                                Dim nEnd As Integer = CInt(udtSetting.HipDepth)
                                For nCount As Integer = nStart To nEnd
                                    cmbLYokeDepth.Properties.Items.Add(nCount)
                                Next

                                cmbLYokeDepth.Text = udtSetting.LYokeDepth.ToString()

                            Case BothUnits.cUS

                                ' Example: if HipDepth times dUnits were 50, the start is
                                ' CInt(12.5) = 12, and the entries run 12, 15 and so on to 48,
                                ' leaving out 50.
                                Dim nStart As Integer = CInt(udtSetting.HipDepth / 4 * udtGlobal.dUnits)
                                Dim nEnd As Integer = CInt(udtSetting.HipDepth * udtGlobal.dUnits)
                                For nCount As Integer = nStart To nEnd Step 3
                                    cmbLYokeDepth.Properties.Items.Add(nCount)
                                Next

                                cmbLYokeDepth.Text = Round(udtSetting.LYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                        End Select

                End Select

            End If

        Catch ex As Exception
            ' Any exception ends the whole routine, so lists after the failing one keep their
            ' previous contents. The current method name is passed so the report identifies this
            ' loader.
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the front and back crotch extension lists and the crotch width list using the same
    ''' unit rules as the yoke loader. It then sets the wild-cut check box from udtStyle rather than
    ''' udtSetting.
    ''' </summary>
    Friend Sub LoadCrotchComboBoxes()

        Try

            If cmbFCrotchExt IsNot Nothing Then

                cmbFCrotchExt.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case BothUnits.cMetric

                        ' The metric extension runs from -1 to 3 in quarters, seventeen entries,
                        ' so negative values are offered too.
                        For dVar As Double = -1 To 3 Step 0.25
                            cmbFCrotchExt.Properties.Items.Add(dVar)
                        Next

                        cmbFCrotchExt.Text = udtSetting.FCrotchExt.ToString()

                    Case BothUnits.cUS

                        ' Repeated addition of 0.6 does not land exactly on zero in floating
                        ' point, so the step near zero would otherwise give a tiny residue instead
                        ' of 0.
                        For dVar As Double = -2.4 To 7.8 Step 0.6

                            ' Snapping to exactly 0 makes the list show 0 rather than a long
                            ' near-zero decimal. Because the loop variable itself is overwritten,
                            ' later entries continue from the exact 0 as 0.6, 1.2 and so on.
                            If dVar > -0.1 And dVar < 0.1 Then
                                dVar = 0
                            End If

                            cmbFCrotchExt.Properties.Items.Add(dVar)
                        Next

                        cmbFCrotchExt.Text = Round(udtSetting.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                End Select

            End If

            '//back crotch extension
            If cmbBCrotchExt IsNot Nothing Then

                cmbBCrotchExt.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case BothUnits.cMetric

                        For dVar As Double = -1 To 3 Step 0.25
                            cmbBCrotchExt.Properties.Items.Add(dVar)
                        Next

                        cmbBCrotchExt.Text = udtSetting.BCrotchExt.ToString()

                    Case BothUnits.cUS

                        For dVar As Double = -2.4 To 7.8 Step 0.6

                            ' Same near-zero snap as the front list, so both extension lists offer
                            ' identical values.
                            If dVar > -0.1 And dVar < 0.1 Then
                                dVar = 0
                            End If

                            cmbBCrotchExt.Properties.Items.Add(dVar)
                        Next

                        cmbBCrotchExt.Text = Round(udtSetting.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                End Select

            End If

            '//crotch width
            If cmbCrotchWidth IsNot Nothing Then

                cmbCrotchWidth.Properties.Items.Clear()

                Select Case udtGlobal.iUnits

                    Case BothUnits.cMetric

                        ' 0.125 is exact in binary, so this produces exactly 25 entries from 1 to
                        ' 4.
                        For dVar As Double = 1 To 4 Step 0.125
                            cmbCrotchWidth.Properties.Items.Add(dVar)
                        Next

                        cmbCrotchWidth.Text = udtSetting.CrotchWidth.ToString()

                    Case BothUnits.cUS

                        For dVar As Double = 2.3 To 9.2 Step 0.3
                            cmbCrotchWidth.Properties.Items.Add(dVar)
                        Next

                        cmbCrotchWidth.Text = Round(udtSetting.CrotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                End Select

            End If

            ' The check box has its own null test, so it is set even when none of the combos above
            ' exist.
            If chkWildCut IsNot Nothing Then chkWildCut.Checked = udtStyle.WildCut

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the numeric loaders, each stretch combo it fills is reset to "No Stretch" rather than
    ''' to a stored setting. It has no error handler, so exceptions reach the caller.
    ''' </summary>
    Friend Sub LoadStretchComboBoxes()

        'LoadStretchComboBoxes
        '*
        '* Purpose:
        '*   To fill the stretch combo box
        '*

        If cmbStretch IsNot Nothing Then

            cmbStretch.Properties.Items.Clear()

            Select Case giGarmentType

                ' gtPMB05 and gtPMB06 offer only the first four fabric types, while other garments
                ' get all eight in the same order. An item index therefore names the same type in
                ' both lists.
                Case gtPMB05, gtPMB06
                    cmbStretch.Properties.Items.Add("No Stretch")
                    cmbStretch.Properties.Items.Add("Stretch Woven")
                    cmbStretch.Properties.Items.Add("Stable")
                    cmbStretch.Properties.Items.Add("Moderate")

                Case Else

                    cmbStretch.Properties.Items.Add("No Stretch")
                    cmbStretch.Properties.Items.Add("Stretch Woven")
                    cmbStretch.Properties.Items.Add("Stable")
                    cmbStretch.Properties.Items.Add("Moderate")
                    cmbStretch.Properties.Items.Add("Stretch")
                    cmbStretch.Properties.Items.Add("Super Stretch")
                    cmbStretch.Properties.Items.Add("Two-Way Stretch")
                    cmbStretch.Properties.Items.Add("Four-Way Stretch")

            End Select
            cmbStretch.Text = "No Stretch"

        End If

        ' Select Case takes the first matching branch, so the empty branch keeps gtPMB05 and
        ' gtPMB06 from reaching the bra or panty cases below.
        Select Case giGarmentType

            Case gtPMB05, gtPMB06

            Case 10

                ' Only the array reference is tested, so the combos at indexes 0 through 4 must
                ' each exist. Each receives the full eight options and starts at "No Stretch".
                If cmbBraStretch IsNot Nothing Then

                    For nIndex As Integer = 0 To 4
                        cmbBraStretch(nIndex).Properties.Items.Clear()
                        cmbBraStretch(nIndex).Properties.Items.Add("No Stretch")
                        cmbBraStretch(nIndex).Properties.Items.Add("Stretch Woven")
                        cmbBraStretch(nIndex).Properties.Items.Add("Stable")
                        cmbBraStretch(nIndex).Properties.Items.Add("Moderate")
                        cmbBraStretch(nIndex).Properties.Items.Add("Stretch")
                        cmbBraStretch(nIndex).Properties.Items.Add("Super Stretch")
                        cmbBraStretch(nIndex).Properties.Items.Add("Two-Way Stretch")
                        cmbBraStretch(nIndex).Properties.Items.Add("Four-Way Stretch")

                        cmbBraStretch(nIndex).Text = "No Stretch"
                    Next

                End If

            Case 12

                ' The panty list is filled only when the program flag is cSP; otherwise it keeps
                ' whatever items it already had.
                If cmbPantyStretch IsNot Nothing AndAlso udtGlobal.ProgramFlag = ProgramFlags.cSP Then
                    cmbPantyStretch.Properties.Items.Clear()
                    cmbPantyStretch.Properties.Items.Add("No Stretch")
                    cmbPantyStretch.Properties.Items.Add("Stretch Woven")
                    cmbPantyStretch.Properties.Items.Add("Stable")
                    cmbPantyStretch.Properties.Items.Add("Moderate")
                    cmbPantyStretch.Properties.Items.Add("Stretch")
                    cmbPantyStretch.Properties.Items.Add("Super Stretch")
                    cmbPantyStretch.Properties.Items.Add("Two-Way Stretch")
                    cmbPantyStretch.Properties.Items.Add("Four-Way Stretch")

                    cmbPantyStretch.Text = "No Stretch"
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Copies stored crotch, neck and armhole shaping values into their spin editors through two
    ''' independent type checks. Types 1 and 5 receive both groups, 6 and 100 only the crotch group,
    ''' and 2, 3, 4 and 7 only the neck and arm group.
    ''' </summary>
    Friend Sub LoadShapeSettings()
        'Added the neck shaping stuff so it will
        'reset when the garment opens.

        Select Case giGarmentType

            Case 1, 5, 6, 100

                ' These values are written as plain text with no unit conversion or rounding,
                ' unlike the combo loaders.
                If seFPantUpDown IsNot Nothing Then
                    seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString()
                End If

                If seFPantLeftRight IsNot Nothing Then
                    seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString()
                End If

                If seBPantUpDown IsNot Nothing Then
                    seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString()
                End If

                If seBPantLeftRight IsNot Nothing Then
                    seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString()
                End If

        End Select

        Select Case giGarmentType

            Case 1 To 5, 7

                ' These eight editors are not null-checked, so they must exist whenever the
                ' garment type falls in this range.
                seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString()
                seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString()
                seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString()
                seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString()
                seFArmUpDown.Text = udtSetting.FChestLevel.ToString()
                seBArmUpDown.Text = udtSetting.BChestLevel.ToString()
                seFArmLeftRight.Text = udtSetting.FChestWidth.ToString()
                seBArmLeftRight.Text = udtSetting.BChestWidth.ToString()

        End Select

    End Sub

End Module
