' Fills the accessory tab's DevExpress combo lists and works out a default bust cup adjustment
' from body measurements. Each measurement combo is cleared and then refilled with a list that
' depends on udtGlobal.iUnits. Its Text is then set from the udtAccess, udtSetting or udtStyleText
' records, so those records must be loaded before the lists are built. Values are shown either
' raw, converted by udtGlobal.dUnits and rounded to RoundUnits places, or cut to whole numbers
' with CInt. DefaultBustCupAdjustment hands its result back to the caller and also stores it in
' udtSetting.
Imports DevExpress.XtraEditors  'Required for TextEdit
Imports DevExpress.XtraEditors.Controls   'Required for ComboBoxItemCollection

Partial Module modCommonComboBoxes

    ''' <summary>
    ''' Rebuilds every accessory list on each call. Combos that are Nothing are skipped, but the
    ''' pocket combos are not checked, so they must already exist.
    ''' </summary>
    Friend Sub LoadAccessoriesComboBoxes()

        'Purpose: Loads ComboBoxes in the ATabPageEx

        'Modified: 12/21/05, 4/14/09, 5/9/09

        Dim dTemp As Double

        'Accessory Necklines

        'Load Combo Box Values

        Call LoadSeamsCombo()

        'If loading a file with no 'Seam' line in style.ds, the record will contain a null

        'value. When the style.ds line is read, this will be converted to zero. Change

        'it here.

        If udtSetting.SeamAll = 0# Then

            ' Only an exact zero is replaced. Negative or other nonzero seam values are kept as
            ' read.
            udtSetting.SeamAll = 0.5

        End If

        'Open Height and Open Width (Neckline)

        If cmbOpenHeight IsNot Nothing Then

            ' Clearing first means a repeated call replaces the entries instead of adding to them.
            cmbOpenHeight.Properties.Items.Clear()

            ' If iUnits is neither inch nor mm, no case matches, so the list stays empty and the
            ' Text is left as it was.
            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    For dTemp = 1 To 8 Step 0.5

                        cmbOpenHeight.Properties.Items.Add(dTemp)

                    Next dTemp

                    ' The inch branch shows the stored value directly, with no dUnits factor and
                    ' no rounding, while the mm branch below converts and rounds.
                    cmbOpenHeight.Text = udtAccess.OpenHeight.ToString

                Case eUnits.mm

                    ' The Double counter goes 3, 4.3, 5.6 … 19.9, giving fourteen entries. The
                    ' next step, 21.2, passes the limit of 20.
                    For dTemp = 3 To 20 Step 1.3

                        cmbOpenHeight.Properties.Items.Add(dTemp)

                    Next dTemp

                    ' Math.Round with a digit count rounds exact midpoints to even. For example,
                    ' 10.125 at two places gives 10.12.
                    cmbOpenHeight.Text = Math.Round(udtAccess.OpenHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            End Select

        End If

        If cmbOpenWidth IsNot Nothing Then

            cmbOpenWidth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    For dTemp = 1 To 8 Step 0.5

                        cmbOpenWidth.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbOpenWidth.Text = udtAccess.OpenWidth.ToString

                Case eUnits.mm

                    For dTemp = 3 To 20 Step 1.3

                        cmbOpenWidth.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbOpenWidth.Text = Math.Round(udtAccess.OpenWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            End Select

        End If

        'Main Belt

        If cmbADepth IsNot Nothing Then

            cmbADepth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    For dTemp = 1 To 20

                        cmbADepth.Properties.Items.Add(dTemp)

                    Next dTemp

                    ' CInt rounds to the nearest whole number, with ties to even, so a product of
                    ' 2.5 shows as 2 and 3.5 shows as 4.
                    cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

                Case eUnits.mm

                    ' 3 to 60 in steps of 3 gives twenty entries, the same count as the inch list.
                    For dTemp = 3 To 60 Step 3

                        cmbADepth.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            End Select

        End If

        If cmbADiameter IsNot Nothing Then

            cmbADiameter.Properties.Items.Clear()

            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    For dTemp = 1 To 20

                        cmbADiameter.Properties.Items.Add(dTemp)

                    Next dTemp

                    ' In the inch case the diameter is shown without the dUnits factor, while
                    ' depth and height above do use it.
                    cmbADiameter.Text = CInt(udtAccess.Diameter).ToString

                Case eUnits.mm

                    For dTemp = 3 To 60 Step 3

                        cmbADiameter.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbADiameter.Text = CInt(udtAccess.Diameter * udtGlobal.dUnits).ToString

            End Select

        End If

        If cmbAHeight IsNot Nothing Then

            cmbAHeight.Properties.Items.Clear()

            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    For dTemp = 1 To 40

                        cmbAHeight.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

                Case eUnits.mm

                    ' 3 to 99 in steps of 3 gives thirty-three entries, while the inch list has
                    ' forty.
                    For dTemp = 3 To 99 Step 3

                        cmbAHeight.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

            End Select

        End If

        If cmbAWidth IsNot Nothing Then

            cmbAWidth.Properties.Items.Clear()

            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    For dTemp = 1 To 30

                        cmbAWidth.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbAWidth.Text = CInt(udtAccess.Width).ToString

                Case eUnits.mm

                    For dTemp = 3 To 75 Step 3

                        cmbAWidth.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            End Select

        End If

        'Belt Closures

        If cmbACircum IsNot Nothing Then

            cmbACircum.Properties.Items.Clear()

            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    ' Gives 47 half-unit entries from 7 to 30. The Text below is cut to a whole
                    ' number, so a circumference of 12.5 shows as 12.
                    For dTemp = 7 To 30 Step 0.5

                        cmbACircum.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbACircum.Text = CInt(udtAccess.Circum).ToString

                Case eUnits.mm

                    ' 18 plus 44 steps of 1.3 reaches 75.2, giving 45 entries. One more step would
                    ' pass 76.
                    For dTemp = 18 To 76 Step 1.3

                        cmbACircum.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString

            End Select

        End If

        If cmbALength IsNot Nothing Then

            cmbALength.Properties.Items.Clear()

            Select Case udtGlobal.iUnits

                Case eUnits.inch

                    For dTemp = 5 To 50

                        cmbALength.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbALength.Text = CInt(udtAccess.Length).ToString

                Case eUnits.mm

                    ' 12, 15 … 126 gives 39 entries. 129 would pass the limit of 127.
                    For dTemp = 12 To 127 Step 3

                        cmbALength.Properties.Items.Add(dTemp)

                    Next dTemp

                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString

            End Select

        End If

        'Pockets

        cmbPocket(PocketNum.Upper).Properties.Items.Clear()

        cmbPocket(PocketNum.Flap).Properties.Items.Clear()

        ' The first entry of each list, "No Pocket" for the upper combo and "No Flap" for the flap
        ' combo, is the choice for having none.
        cmbPocket(PocketNum.Upper).Properties.Items.Add("No Pocket")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Accordion")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Angled")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Banded")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Baseball")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Bellows")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Box")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Cargo")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Chevron")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Diamond")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Gathered")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Gusset")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Hoodie")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Jeans")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Patch")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Pleated Horizontal")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Pleated Vertical")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Pointed")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Round")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Scalloped")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Tab")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Tucked")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Tulip")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Vee Patch")

        cmbPocket(PocketNum.Upper).Properties.Items.Add("Zip Patch")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("No Flap")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Angled")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Bellows")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Chevron")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Diamond")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Round")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Pleated")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Pointed")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Rectangle")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Scalloped")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Tab")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Triangle")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Tucked")

        cmbPocket(PocketNum.Flap).Properties.Items.Add("Tulip")

        ' The selection is restored from the stored style strings, not by index, so it matches by
        ' text.
        cmbPocket(PocketNum.Upper).Text = udtStyleText.Pocket1

        cmbPocket(PocketNum.Flap).Text = udtStyleText.Pocket5

        'Pocket Height and Pocket Width

        dTemp = 0

        'Upper

        cmbPocketHeight(PocketNum.Upper).Properties.Items.Clear()

        cmbPocketWidth(PocketNum.Upper).Properties.Items.Clear()

        Select Case udtGlobal.iUnits

            Case eUnits.inch

                ' Half steps from 2 to 15 give 27 values. The height and width lists are filled in
                ' the same loop, so they always hold the same entries.
                For dTemp = 2 To 15 Step 0.5

                    cmbPocketHeight(PocketNum.Upper).Properties.Items.Add(dTemp)

                    cmbPocketWidth(PocketNum.Upper).Properties.Items.Add(dTemp)

                Next dTemp

            Case eUnits.mm

                ' 5 plus 25 steps of 1.3 reaches 37.5, giving 26 entries.
                For dTemp = 5 To 38 Step 1.3

                    cmbPocketHeight(PocketNum.Upper).Properties.Items.Add(dTemp)

                    cmbPocketWidth(PocketNum.Upper).Properties.Items.Add(dTemp)

                Next dTemp

        End Select

        ' The upper pocket sizes come from PktHeight1 and PktWidth1. In both unit systems they are
        ' multiplied by dUnits and rounded to RoundUnits places.
        cmbPocketHeight(PocketNum.Upper).Text = _
         Math.Round(udtSetting.PktHeight1 * udtGlobal.dUnits, udtGlobal.RoundUnits).
         ToString

        cmbPocketWidth(PocketNum.Upper).Text = _
         Math.Round(udtSetting.PktWidth1 * udtGlobal.dUnits, udtGlobal.RoundUnits).
         ToString

        'Flap

        cmbPocketHeight(PocketNum.Flap).Properties.Items.Clear()

        cmbPocketWidth(PocketNum.Flap).Properties.Items.Clear()

        Select Case udtGlobal.iUnits

            Case eUnits.inch

                For dTemp = 2 To 15 Step 0.5

                    cmbPocketHeight(PocketNum.Flap).Properties.Items.Add(dTemp)

                    cmbPocketWidth(PocketNum.Flap).Properties.Items.Add(dTemp)

                Next dTemp

            Case eUnits.mm

                For dTemp = 5 To 38 Step 1.3

                    cmbPocketHeight(PocketNum.Flap).Properties.Items.Add(dTemp)

                    cmbPocketWidth(PocketNum.Flap).Properties.Items.Add(dTemp)

                Next dTemp

        End Select

        ' Flap sizes come from PktHeight5 and PktWidth5, kept apart from the upper pocket
        ' values.
        cmbPocketHeight(PocketNum.Flap).Text = _
         Math.Round(udtSetting.PktHeight5 * udtGlobal.dUnits, udtGlobal.RoundUnits).
         ToString

        cmbPocketWidth(PocketNum.Flap).Text = _
         Math.Round(udtSetting.PktWidth5 * udtGlobal.dUnits, udtGlobal.RoundUnits).
         ToString

    End Sub

    ''' <summary>
    ''' The result is returned through BustAdj and also written to udtSetting.BustCupAdj, so the
    ''' caller's variable and the setting end up holding the same value.
    ''' </summary>
    Friend Sub DefaultBustCupAdjustment(ByRef BustAdj As Double)

        'Purpose: Sets default to value of 'Cup Adjustment For Default Bust Size'

        Dim holdmeas As Double
        Dim meas As Integer


        ' Takes the under-bust measurement plus 4 as the base, which is compared with the chest
        ' circumference below.
        holdmeas = udtMeas.UnderBust + 4

        ' CInt rounds ties to even. With UnderBust 32 and ChestCir 38.5 the difference is 2.5, so
        ' meas is 2. With ChestCir 39.5 the difference is 3.5, so meas is 4.
        meas = CInt(udtMeas.ChestCir - holdmeas)

        'if you change order person cup value reset order person default

        'Note uniqueness of folling equation, both UnderBust and CupSize

        Select Case meas

            ' Only differences -1 through 2 use fixed values. For 1 and 2 these equal what the
            ' formula below would give (-0.1875 and 0). For -1 and 0 they are less negative than
            ' the formula's -0.5 and -0.375.
            Case -1

                BustAdj = -0.375

            Case 0

                BustAdj = -0.25

            Case 1

                BustAdj = -0.1875

            Case 2

                BustAdj = 0

            Case Else

                ' Each unit away from 2 changes the adjustment by 0.1875. A meas of 4 gives 2 ×
                ' 0.375 / 2 = 0.375, and a meas of -3 gives -0.9375.
                BustAdj = ((meas - 2) * (3 / 8)) / 2

        End Select

        ' Storing the value here means that later reads of udtSetting see the new default even if
        ' the caller throws away its copy.
        udtSetting.BustCupAdj = BustAdj

    End Sub

End Module
