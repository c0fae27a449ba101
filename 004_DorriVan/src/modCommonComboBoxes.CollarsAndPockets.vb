' Fills DevExpress drop-down lists with evenly stepped numeric choices for collar, lapel, notch
' and pocket sizes, fills the pocket and flap style lists with fixed names, and then shows the
' current setting in each box. Both methods read shared module state. udtGlobal.iUnits chooses
' between two sets of ranges and steps: 0 shows stored values as they are, and 1 shows them
' multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits digits. Collar ranges also
' depend on giGarmentType, and the pocket opening, depth and bag ranges are worked out from hip
' figures in udtMeas and udtSetting. Each list is cleared before it is filled, so calling again
' after a unit or garment change does not duplicate entries.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout
Imports DevExpress.XtraNavBar

Partial Module modCommonComboBoxes

  ''' <summary>
  ''' Every block is skipped when its combo is Nothing, so a form that hosts only some of these
  ''' controls can still call this. Each list adds its start value and keeps stepping until the
  ''' value passes the limit, so the limit itself is included when a step lands on it exactly. An
  ''' exception stops the method, and the lists after the failing one are left untouched.
  ''' </summary>
  Friend Sub LoadCollarComboBoxes()

    Try
      ' One running value serves every list, and each block resets it before its loop.
      Dim dVal As Double

      ' Out-of-range band sizes are reset before any list is built, so for ordinary garments the
      ' shown text falls inside the lists built below: width 0.5 to 2 and height 0 to 1 for units
      ' 0.
      If udtSetting.CollarBandWidth > 2 Then udtSetting.CollarBandWidth = 1
      If udtSetting.CollarBandHeight > 1 Then udtSetting.CollarBandHeight = 0.5

      If Not cmbCollar Is Nothing Then       'Collar comboboxes need to be separated by the type of garment as they depend on how the garment is worn
        cmbCollar.Properties.Items.Clear()
        Select Case giGarmentType
          ' Garment type 100 gets wider, coarser collar steps. Units 0 gives 0.5, 1.0 up to 3.0,
          ' which is six entries. Units 1 gives 1.3, 2.6 up to 7.8 and stops because 9.1 passes 8.
          Case Is = 100
            Select Case udtGlobal.iUnits
              Case Is = 0
                dVal = 0.5
                Do Until dVal > 3
                  cmbCollar.Properties.Items.Add(dVal)
                  dVal += 0.5
                Loop
                cmbCollar.Text = udtSetting.CollarWidth.ToString
              Case Is = 1
                dVal = 1.3
                Do Until dVal > 8
                  cmbCollar.Properties.Items.Add(dVal)
                  dVal += 1.3
                Loop
                cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End Select
          ' Other garments step in eighths. For units 0 that is 0.5 to 6 inclusive, 45 entries.
          ' Eighths are exact in binary, so the sum reaches 6 without drift.
          Case Else
            Select Case udtGlobal.iUnits
              Case Is = 0
                dVal = 0.5
                Do Until dVal > 6
                  cmbCollar.Properties.Items.Add(dVal)
                  dVal += 0.125
                Loop
                cmbCollar.Text = udtSetting.CollarWidth.ToString
              Case Is = 1
                dVal = 1.3
                Do Until dVal > 15
                  cmbCollar.Properties.Items.Add(dVal)
                  dVal += 0.3
                Loop
                cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End Select
        End Select
      End If

      If Not cmbCollarBandWidth Is Nothing Then
        cmbCollarBandWidth.Properties.Items.Clear()
        Select Case giGarmentType
          Case Is = 100
            ' For garment type 100 the shared setting itself is overwritten with 5, not just the
            ' display. This replaces the clamp at the top, so loading the lists changes udtSetting
            ' as a side effect.
            udtSetting.CollarBandWidth = 5
            Select Case udtGlobal.iUnits
              Case Is = 0
                dVal = 3
                Do Until dVal > 12
                  cmbCollarBandWidth.Properties.Items.Add(dVal)
                  dVal += 0.5
                Loop
                cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
              Case Is = 1
                dVal = 8
                Do Until dVal > 30
                  cmbCollarBandWidth.Properties.Items.Add(dVal)
                  dVal += 1.3
                Loop
                cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End Select
          Case Else
            Select Case udtGlobal.iUnits
              Case Is = 0
                ' Units 0 gives 0.5 to 2 in eighths, 13 entries, the same span the clamp at the
                ' top keeps the stored value within.
                dVal = 0.5
                Do Until dVal > 2
                  cmbCollarBandWidth.Properties.Items.Add(dVal)
                  dVal += 0.125
                Loop
                cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString
              Case Is = 1
                dVal = 1.3
                Do Until dVal > 5
                  cmbCollarBandWidth.Properties.Items.Add(dVal)
                  dVal += 0.6
                Loop
                cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End Select
        End Select
      End If

      If Not cmbCollarBandHeight Is Nothing Then
        cmbCollarBandHeight.Properties.Items.Clear()
        Select Case giGarmentType
          Case Is = 100
            ' Like the band width above, the shared height setting is forced to 7 for garment type
            ' 100 each time the lists load.
            udtSetting.CollarBandHeight = 7
            Select Case udtGlobal.iUnits
              Case Is = 0
                dVal = 4
                Do Until dVal > 12
                  cmbCollarBandHeight.Properties.Items.Add(dVal)
                  dVal += 0.5
                Loop
                cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
              Case Is = 1
                dVal = 10
                Do Until dVal > 30
                  cmbCollarBandHeight.Properties.Items.Add(dVal)
                  dVal += 1.3
                Loop
                cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End Select
          Case Else
            Select Case udtGlobal.iUnits
              Case Is = 0
                ' Band height starts at 0, so choosing no band height is possible. Units 0 gives 0
                ' to 1 in eighths, 9 entries.
                dVal = 0.0
                Do Until dVal > 1
                  cmbCollarBandHeight.Properties.Items.Add(dVal)
                  dVal += 0.125
                Loop
                cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString
              Case Is = 1
                dVal = 0.0
                ' Units 1 gives 0, 0.3 and so on up to about 2.1, eight entries, because the next
                ' value, about 2.4, passes 2.3.
                Do Until dVal > 2.3
                  cmbCollarBandHeight.Properties.Items.Add(dVal)
                  dVal += 0.3
                Loop
                cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            End Select
        End Select
      End If

      ' Collar point, spread, notch and lapel lists do not depend on garment type, only on units.
      If Not cmbCollarPoints Is Nothing Then
        cmbCollarPoints.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
          Case Is = 0
            dVal = 1
            Do Until dVal > 3
              cmbCollarPoints.Properties.Items.Add(dVal)
              dVal += 0.125
            Loop
            cmbCollarPoints.Text = udtSetting.CollarPoint.ToString
          Case Is = 1
            dVal = 2.3
            Do Until dVal > 8
              cmbCollarPoints.Properties.Items.Add(dVal)
              dVal += 0.3
            Loop
            cmbCollarPoints.Text = Math.Round(udtSetting.CollarPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
      End If

      If Not cmbCollarSpread Is Nothing Then
        cmbCollarSpread.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
          Case Is = 0
            ' Spread is symmetric around zero and may be negative. For units 0 it runs from -4 to
            ' 4 in eighths, 65 entries, with 0 among them.
            dVal = -4
            Do Until dVal > 4
              cmbCollarSpread.Properties.Items.Add(dVal)
              dVal += 0.125
            Loop
            cmbCollarSpread.Text = udtSetting.CollarSpread.ToString
          Case Is = 1
            dVal = -10.5
            Do Until dVal > 10.5
              ' After 35 additions of 0.3 from -10.5 the running sum lands close to zero but not
              ' exactly on it, so it is snapped to 0, and every later step builds on that exact
              ' value. This is the only list in the file that also rounds each item to RoundUnits,
              ' which hides the leftover drift in the displayed entries.
              If dVal > -0.1 And dVal < 0.1 Then dVal = 0
              cmbCollarSpread.Properties.Items.Add(Math.Round(dVal, udtGlobal.RoundUnits))
              dVal += 0.3
            Loop
            cmbCollarSpread.Text = Math.Round(udtSetting.CollarSpread * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
      End If

      If Not cmbNotchWidth Is Nothing Then
        cmbNotchWidth.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
          Case Is = 0
            dVal = 0.25
            Do Until dVal > 4
              cmbNotchWidth.Properties.Items.Add(dVal)
              dVal += 0.125
            Loop
            cmbNotchWidth.Text = udtSetting.NotchWidth.ToString
          Case Is = 1
            dVal = 0.6
            Do Until dVal > 10
              cmbNotchWidth.Properties.Items.Add(dVal)
              dVal += 0.3
            Loop
            cmbNotchWidth.Text = Math.Round(udtSetting.NotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
      End If

      If Not cmbNotchDepth Is Nothing Then
        cmbNotchDepth.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
          Case Is = 0
            dVal = 1
            Do Until dVal > 4
              cmbNotchDepth.Properties.Items.Add(dVal)
              dVal += 0.125
            Loop
            cmbNotchDepth.Text = udtSetting.NotchDepth.ToString
          Case Is = 1
            dVal = 2.3
            Do Until dVal > 10
              cmbNotchDepth.Properties.Items.Add(dVal)
              dVal += 0.3
            Loop
            cmbNotchDepth.Text = Math.Round(udtSetting.NotchDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
      End If

      If Not cmbNotchAngle Is Nothing Then
        cmbNotchAngle.Properties.Items.Clear()
        ' Angles use the same list in both unit systems: 0 to 90 in steps of 5, 19 entries. The
        ' text shows NotchAngle unscaled.
        dVal = 0
        Do Until dVal > 90
          cmbNotchAngle.Properties.Items.Add(dVal)
          dVal += 5
        Loop
        cmbNotchAngle.Text = udtSetting.NotchAngle.ToString
      End If

      If Not cmbLapelWidth Is Nothing Then
        cmbLapelWidth.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
          Case Is = 0
            dVal = 0.25
            Do Until dVal > 4
              cmbLapelWidth.Properties.Items.Add(dVal)
              dVal += 0.125
            Loop
            cmbLapelWidth.Text = udtSetting.LapelWidth.ToString
          Case Is = 1
            dVal = 0.6
            Do Until dVal > 10
              cmbLapelWidth.Properties.Items.Add(dVal)
              dVal += 0.3
            Loop
            cmbLapelWidth.Text = Math.Round(udtSetting.LapelWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
      End If

      If Not cmbLapelAngle Is Nothing Then
        cmbLapelAngle.Properties.Items.Clear()
        ' Lapel angle runs from -30 to 30 in steps of 5, 13 entries including 0, and is shown
        ' unscaled whatever the units.
        dVal = -30
        Do Until dVal > 30
          cmbLapelAngle.Properties.Items.Add(dVal)
          dVal += 5
        Loop
        cmbLapelAngle.Text = udtSetting.LapelAngle.ToString
      End If

      If Not cmbNotchPoint Is Nothing Then
        cmbNotchPoint.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
          Case Is = 0
            dVal = 0.25
            Do Until dVal > 4
              cmbNotchPoint.Properties.Items.Add(dVal)
              dVal += 0.125
            Loop
            cmbNotchPoint.Text = udtSetting.NotchPoint.ToString
          Case Is = 1
            dVal = 0.6
            Do Until dVal > 10
              cmbNotchPoint.Properties.Items.Add(dVal)
              dVal += 0.3
            Loop
            cmbNotchPoint.Text = Math.Round(udtSetting.NotchPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
      End If

      If Not cmbPeakDepth Is Nothing Then
        cmbPeakDepth.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
          Case Is = 0
            dVal = 0.25
            Do Until dVal > 4
              cmbPeakDepth.Properties.Items.Add(dVal)
              dVal += 0.125
            Loop
            cmbPeakDepth.Text = udtSetting.PeakDepth.ToString
          Case Is = 1
            dVal = 0.6
            Do Until dVal > 10
              cmbPeakDepth.Properties.Items.Add(dVal)
              dVal += 0.3
            Loop
            cmbPeakDepth.Text = Math.Round(udtSetting.PeakDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        End Select
      End If

    Catch ex As Exception
      ' The method name is read by reflection so GeneralError can report which loader failed.
      ' Execution then returns normally to the caller.
      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' cmbPocket, cmbPocketHeight and cmbPocketWidth are indexed 1 to 8, where 1 to 4 are pockets and
  ''' 5 to 8 are flaps. These and the other pocket controls are used with no Nothing check, so all
  ''' of them must exist before the call.
  ''' </summary>
  Friend Sub LoadPocketComboBoxes()

    Try
      Dim dVal As Double
      Dim i As Integer

      For i = 1 To 8
        cmbPocket(i).Properties.Items.Clear()
      Next

      ' The order of Add sets each entry's position. Selections are restored by text, so the
      ' stored style names must match these strings exactly, for example "Pleated Horizontal".
      For i = 1 To 4
        cmbPocket(i).Properties.Items.Add("No Pocket")
        cmbPocket(i).Properties.Items.Add("Accordion")
        cmbPocket(i).Properties.Items.Add("Angled")
        cmbPocket(i).Properties.Items.Add("Banded")
        cmbPocket(i).Properties.Items.Add("Baseball")
        cmbPocket(i).Properties.Items.Add("Bellows")
        cmbPocket(i).Properties.Items.Add("Box")
        cmbPocket(i).Properties.Items.Add("Cargo")
        cmbPocket(i).Properties.Items.Add("Chevron")
        cmbPocket(i).Properties.Items.Add("Diamond")
        cmbPocket(i).Properties.Items.Add("Gathered")
        cmbPocket(i).Properties.Items.Add("Gusset")
        cmbPocket(i).Properties.Items.Add("Hoodie")
        cmbPocket(i).Properties.Items.Add("Jeans")
        cmbPocket(i).Properties.Items.Add("Patch")
        cmbPocket(i).Properties.Items.Add("Pleated Horizontal")
        cmbPocket(i).Properties.Items.Add("Pleated Vertical")
        cmbPocket(i).Properties.Items.Add("Pointed")
        cmbPocket(i).Properties.Items.Add("Round")
        cmbPocket(i).Properties.Items.Add("Scalloped")
        cmbPocket(i).Properties.Items.Add("Tab")
        cmbPocket(i).Properties.Items.Add("Tucked")
        cmbPocket(i).Properties.Items.Add("Tulip")
        cmbPocket(i).Properties.Items.Add("Vee Patch")
        cmbPocket(i).Properties.Items.Add("Welt")
        cmbPocket(i).Properties.Items.Add("Zip Patch")
      Next
      ' The flap lists offer their own set of names, headed by "No Flap" instead of "No Pocket".
      For i = 5 To 8
        cmbPocket(i).Properties.Items.Add("No Flap")
        cmbPocket(i).Properties.Items.Add("Angled")
        cmbPocket(i).Properties.Items.Add("Bellows")
        cmbPocket(i).Properties.Items.Add("Chevron")
        cmbPocket(i).Properties.Items.Add("Diamond")
        cmbPocket(i).Properties.Items.Add("Round")
        cmbPocket(i).Properties.Items.Add("Pleated")
        cmbPocket(i).Properties.Items.Add("Pointed")
        cmbPocket(i).Properties.Items.Add("Rectangle")
        cmbPocket(i).Properties.Items.Add("Scalloped")
        cmbPocket(i).Properties.Items.Add("Tab")
        cmbPocket(i).Properties.Items.Add("Triangle")
        cmbPocket(i).Properties.Items.Add("Tucked")
        cmbPocket(i).Properties.Items.Add("Tulip")
      Next

      ' Each box is given the style name saved for its slot in udtStyleText, which restores the
      ' user's earlier choice.
      cmbPocket(1).Text = udtStyleText.Pocket1
      cmbPocket(2).Text = udtStyleText.Pocket2
      cmbPocket(3).Text = udtStyleText.Pocket3
      cmbPocket(4).Text = udtStyleText.Pocket4
      cmbPocket(5).Text = udtStyleText.Pocket5
      cmbPocket(6).Text = udtStyleText.Pocket6
      cmbPocket(7).Text = udtStyleText.Pocket7
      cmbPocket(8).Text = udtStyleText.Pocket8

      i = 0
      For i = 1 To 8
        cmbPocketHeight(i).Properties.Items.Clear()
        cmbPocketWidth(i).Properties.Items.Clear()
      Next

      ' Text is set after the Select for both unit branches, always through dUnits and RoundUnits,
      ' unlike the collar lists, which show the raw value for units 0. Each list shows its pocket's
      ' own size (PktHeight1 to PktHeight8, PktWidth1 to PktWidth8), the size DrawPocket draws.
      Dim adHeight() As Double = {0, udtSetting.PktHeight1, udtSetting.PktHeight2, udtSetting.PktHeight3, udtSetting.PktHeight4, udtSetting.PktHeight5, udtSetting.PktHeight6, udtSetting.PktHeight7, udtSetting.PktHeight8}
      ' Index 0 is filler so that adHeight(i) and adWidth(i) line up with control index i in the
      ' loops below.
      Dim adWidth() As Double = {0, udtSetting.PktWidth1, udtSetting.PktWidth2, udtSetting.PktWidth3, udtSetting.PktWidth4, udtSetting.PktWidth5, udtSetting.PktWidth6, udtSetting.PktWidth7, udtSetting.PktWidth8}
      For i = 1 To 4
        Select Case udtGlobal.iUnits
          Case Is = 0
            ' Height and width of a pocket share one list. Units 0 gives 1 to 15 in quarters, 57
            ' entries.
            dVal = 1
            Do Until dVal > 15
              cmbPocketHeight(i).Properties.Items.Add(dVal)
              cmbPocketWidth(i).Properties.Items.Add(dVal)
              dVal += 0.25
            Loop
          Case Is = 1
            ' Units 1 gives 5, 5.6 and so on, the last entry just under 38.
            dVal = 5
            Do Until dVal > 38
              cmbPocketHeight(i).Properties.Items.Add(dVal)
              cmbPocketWidth(i).Properties.Items.Add(dVal)
              dVal += 0.6
            Loop
        End Select
        cmbPocketHeight(i).Text = Math.Round(adHeight(i) * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        cmbPocketWidth(i).Text = Math.Round(adWidth(i) * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
      Next
      ' Flap lists start at 2 with coarser steps than pocket lists.
      For i = 5 To 8
        Select Case udtGlobal.iUnits
          Case Is = 0
            dVal = 2
            Do Until dVal > 15
              cmbPocketHeight(i).Properties.Items.Add(dVal)
              cmbPocketWidth(i).Properties.Items.Add(dVal)
              dVal += 0.5
            Loop
          Case Is = 1
            dVal = 5
            Do Until dVal > 38
              cmbPocketHeight(i).Properties.Items.Add(dVal)
              cmbPocketWidth(i).Properties.Items.Add(dVal)
              dVal += 1.3
            Loop
        End Select
        cmbPocketHeight(i).Text = Math.Round(adHeight(i) * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        cmbPocketWidth(i).Text = Math.Round(adWidth(i) * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
      Next

      ' The single L-pocket height control steps in halves for units 0, 1 to 15 with 29 entries,
      ' and in steps of 1.3 from 5 for units 1.
      cmbLPocketHeight.Properties.Items.Clear()
      Select Case udtGlobal.iUnits
        Case Is = 0
          dVal = 1
          Do Until dVal > 15
            cmbLPocketHeight.Properties.Items.Add(dVal)
            dVal += 0.5
          Loop
        Case Is = 1
          dVal = 5
          Do Until dVal > 38
            cmbLPocketHeight.Properties.Items.Add(dVal)
            dVal += 1.3
          Loop
      End Select
      ' Unlike the other pocket boxes, this text comes from one shared setting and is scaled by
      ' dUnits for both unit systems.
      cmbLPocketHeight.Text = Math.Round(udtSetting.LPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

      cmbPktOpen.Properties.Items.Clear()
      cmbPktDepth.Properties.Items.Clear()
      cmbPktBag.Properties.Items.Clear()

      Select Case udtGlobal.iUnits
        Case Is = 0
          ' Opening limit example: HipCir 38 with HipEase 2 gives 40 / 8 - 1 = 4, so the list
          ' holds 1, 1.5 up to 4, which is 7 entries. CInt rounds halves to even, so 4.5 becomes
          ' 4.
          Dim dPktMax As Double = CInt((udtMeas.HipCir + udtSetting.HipEase) / 8 - 1)
          dVal = 1
          Do Until dVal > dPktMax
            cmbPktOpen.Properties.Items.Add(dVal)
            dVal += 0.5
          Loop
          ' Depth example: HipDepth 8 gives a minimum of 8 / 4 = 2 and a maximum of 8 - 0.5 = 7.5,
          ' so the list holds 2 to 7.5 in quarters, 23 entries. The half is subtracted after CInt
          ' has rounded HipDepth.
          Dim dPktDepthMin As Double = CInt(udtSetting.HipDepth) / 4
          Dim dPktDepthMax As Double = CInt(udtSetting.HipDepth) - 1 / 2
          dVal = dPktDepthMin
          Do Until dVal > dPktDepthMax
            cmbPktDepth.Properties.Items.Add(dVal)
            dVal += 0.25
          Loop
          ' Bag example: HipDepth 8 gives CInt(6) = 6, so the list holds 1 to 6 in quarters, 21
          ' entries. A HipDepth of 13.5 or more makes the limit fall below 1, and the list stays
          ' empty.
          Dim dBagMax As Double = CInt(14 - udtSetting.HipDepth)
          dVal = 1
          Do Until dVal > dBagMax
            cmbPktBag.Properties.Items.Add(dVal)
            dVal += 0.25
          Loop
          ' For units 0 the stored values are shown as they are, and they need not be one of the
          ' listed steps.
          cmbPktOpen.Text = udtSetting.PktOpen.ToString
          cmbPktDepth.Text = udtSetting.PktDepth.ToString
          cmbPktBag.Text = udtSetting.BagDepth.ToString
        Case Is = 1
          ' For units 1 each limit is scaled by dUnits before CInt rounds it to a whole number,
          ' while the list values start at 2.3 and step by 1.3. The last entry is therefore the
          ' last step at or under that whole number.
          Dim dPktMax As Double = CInt(((udtMeas.HipCir + udtSetting.HipEase) / 8 - 1) * udtGlobal.dUnits)
          dVal = 2.3
          Do Until dVal > dPktMax
            cmbPktOpen.Properties.Items.Add(dVal)
            dVal += 1.3
          Loop
          ' The depth list starts at a whole number here, because CInt rounds the scaled minimum,
          ' and then steps by 0.6.
          Dim dPktDepthMin As Double = CInt(udtSetting.HipDepth / 4 * udtGlobal.dUnits)
          Dim dPktDepthMax As Double = CInt((udtSetting.HipDepth - 1 / 2) * udtGlobal.dUnits)
          dVal = dPktDepthMin
          Do Until dVal > dPktDepthMax
            cmbPktDepth.Properties.Items.Add(dVal)
            dVal += 0.6
          Loop
          ' As with units 0, a large HipDepth can make the scaled bag limit smaller than the 2.3
          ' start, which leaves the list empty.
          Dim dBagMax As Double = CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)
          dVal = 2.3
          Do Until dVal > dBagMax
            cmbPktBag.Properties.Items.Add(dVal)
            dVal += 0.6
          Loop
          ' For units 1 the shown values are scaled and rounded in the same way as every other box
          ' in this file.
          cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
          cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
          cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
      End Select

    Catch ex As Exception
      ' Errors are reported in the same way as in the collar loader, and pocket lists after the
      ' failing step stay as they were.
      Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(sProcName, ex)
    End Try

  End Sub

End Module
