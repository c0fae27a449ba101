' Rebuilds the drop-down lists of the style-editing combo boxes for garment length, collar,
' sleeve, neck, notch, yoke and ease, then writes the current setting into each box's text. Every
' routine reads the shared global records for measurements (udtMeas), style choices (udtStyle,
' udtStyleText), settings (udtSetting), defaults (udtDefault) and units (udtGlobal). Most first
' pull an out-of-range setting back to a default, then fill the list, then set Text. When
' udtGlobal.iUnits is 1, ranges and text are scaled by udtGlobal.dUnits and mostly rounded to
' udtGlobal.RoundUnits, while the settings stay unscaled. gbLoadStyle False means a new style, and
' several routines overwrite a setting with a default only then.
Option Strict Off

Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Reflection
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DorriVan.modGlobals

Module modChangeSettings

    ''' <summary>
    ''' Cases follow the inline comments: 1 unit pants, 2 tailored pants, 3 empire waistline, all
    ''' measured from udtMeas.Cb. The list is cleared before the Select, so an iLength outside 1 to
    ''' 3 leaves cmbLength empty and its text and gbLengthChanged untouched.
    ''' </summary>
    Friend Sub ChangeFinishedLength(ByVal iLength As Integer)
        Try

            cmbLength.Properties.Items.Clear()

            Dim i As Integer
            Dim lngMaxLength As Integer

            Select Case iLength

                Case 1  'edit style, enable unit pants length

                    ' For a new style, or a loaded one with no stored length, the finished length
                    ' defaults to HipDepth, so the shown value becomes Cb + HipDepth.
                    If gbLoadStyle = False Or udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = udtSetting.HipDepth  'set default value
                    End If

                    ' Upper bound for both unit branches; the metric branch scales it by dUnits.
                    lngMaxLength = CInt(udtMeas.Cb + gdSideseam)

                    Select Case udtGlobal.iUnits

                        Case 0      'length = waist length to side seam length + reasonable hem length

                            ' Example: Cb 16, HipDepth 9 and gdSideseam 40 give items 19 through
                            ' 56, and the text 25 when FinLength has defaulted to 9. CInt rounds
                            ' half to even, so a bound of 18.5 becomes 18.
                            For i = CInt(udtMeas.Cb + udtSetting.HipDepth / 3) To lngMaxLength
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            ' Text is set even when the value is not a listed item, as with a
                            ' loaded FinLength below a third of HipDepth.
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                        Case 1  'metric

                            ' Scaled bounds are rounded by CInt and stepped by 3, so the list
                            ' holds integers 3 apart from the scaled start; the end appears only
                            ' if it falls on that grid.
                            For i = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits) To CInt(lngMaxLength * udtGlobal.dUnits) Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                    End Select

                    gbLengthChanged = False  'set not to calculate position on sheet on load of the SW_EditStyle form

                Case 2  'tailored pants, enable fin. length

                    ' Unlike cases 1 and 3, a new tailored style restarts at 0, which puts the
                    ' shown length at Cb, the first item; a loaded style keeps its FinLength even
                    ' when it is 0.
                    If gbLoadStyle = False Then udtSetting.FinLength = 0 'set default value

                    ' The list covers only Cb to Cb + 7, e.g. 16 to 23 for Cb 16.
                    lngMaxLength = CInt(udtMeas.Cb + 7)

                    Select Case udtGlobal.iUnits

                        Case 0  'length = waist length to side seam length + reasonable hem length

                            For i = CInt(udtMeas.Cb) To lngMaxLength
                                cmbLength.Properties.Items.Add(i)
                            Next i

                        Case 1  'metric

                            For i = CInt(udtMeas.Cb * udtGlobal.dUnits) To CInt(lngMaxLength * udtGlobal.dUnits) Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next i

                    End Select

                    ' Set once after the unit Select and multiplied by dUnits for both unit
                    ' settings.
                    cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                    ' Cases 2 and 3 leave gbLengthChanged True, while case 1 leaves it False.
                    gbLengthChanged = True

                Case 3  'Dress/Blouse/Skirt/Romper empire waistline

                    ' Empire styles default to KneeDepth rather than HipDepth.
                    If gbLoadStyle = False Or udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = udtSetting.KneeDepth  'set default value
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0  'length = waist length to side seam length + reasonable hem length

                            ' The list starts 3 above Cb + KneeDepth less 6, that is at Cb +
                            ' KneeDepth - 3, and ends at Cb + gdSideseam; e.g. Cb 16, KneeDepth
                            ' 22, gdSideseam 40 gives 35 through 56.
                            For i = CInt(udtMeas.Cb + (udtSetting.KneeDepth - 3.0R)) To CInt(udtMeas.Cb + gdSideseam)
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                        Case 1  'metric

                            For i = CInt(CDbl(udtMeas.Cb + (udtSetting.KneeDepth - 3.0R)) * udtGlobal.dUnits) To CInt(CDbl(udtMeas.Cb + gdSideseam) * udtGlobal.dUnits) Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString


                    End Select  'case 3

                    gbLengthChanged = True

            End Select

        Catch ex As Exception
            ' GetCurrentMethod supplies this routine's name so GeneralError can report where the
            ' exception arose; the exception is not rethrown, so the caller continues with
            ' whatever list state was reached.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same pants-length lists as cases 1 and 2 of ChangeFinishedLength, with no empire case. Here
    ''' each case clears cmbLength itself, so an iLength other than 1 or 2 leaves the existing
    ''' items, text and gbLengthChanged as they were.
    ''' </summary>
    Friend Sub ChangeFinishedHemLength(ByVal iLength As Integer)
        Try

            Dim i As Integer

            Select Case iLength

                Case 1  'edit style, enable unit pants length

                    cmbLength.Properties.Items.Clear()

                    If gbLoadStyle = False Or udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = udtSetting.HipDepth  'set default value
                    End If

                    Select Case udtGlobal.iUnits

                        Case 0  'length = waist length to side seam length + reasonable hem length

                            ' Bounds match case 1 of ChangeFinishedLength: from Cb + HipDepth / 3
                            ' up to Cb + gdSideseam in whole steps.
                            For i = CInt(udtMeas.Cb + udtSetting.HipDepth / 3) To CInt(udtMeas.Cb + gdSideseam)
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString

                        Case 1  'metric

                            For i = CInt(CDbl(udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits) To CInt(CDbl(udtMeas.Cb + gdSideseam) * udtGlobal.dUnits) Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                    End Select

                    gbLengthChanged = False  'set not to calculate position on sheet on load of the SW_EditStyle form

                Case 2  'tailored pants, enable fin. length

                    cmbLength.Properties.Items.Clear()

                    If gbLoadStyle = False Then udtSetting.FinLength = 0 'set default value

                    Select Case udtGlobal.iUnits

                        Case 0  'length = waist length to side seam length + reasonable hem length

                            ' Unlike case 2 of ChangeFinishedLength, the whole-unit branch shows
                            ' Cb + FinLength unscaled.
                            For i = CInt(udtMeas.Cb) To CInt(udtMeas.Cb + 7)
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString


                        Case 1  'metric

                            For i = CInt(udtMeas.Cb * udtGlobal.dUnits) To CInt(CDbl(udtMeas.Cb + 7) * udtGlobal.dUnits) Step 3
                                cmbLength.Properties.Items.Add(i)
                            Next i
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString

                    End Select

                    gbLengthChanged = True

            End Select

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub    'ChangeFinishedHemLength

    ''' <summary>
    ''' Has no Try block, so any exception reaches the caller. CollarStyle 12, 27 and 100 get a full
    ''' band sized from the neck lengths; every other collar style gets a narrow range of about 2
    ''' whole units or less.
    ''' </summary>
    Friend Sub ChangeCollarBand()

        Dim dDims As Double

        cmbCollarBandWidth.Properties.Items.Clear()
        cmbCollarBandHeight.Properties.Items.Clear()

        Select Case udtStyle.CollarStyle    'this is for shirt

            Case 12, 27, 100

                ' Despite its d prefix this is an Integer: the two neck lengths plus 1, rounded by
                ' CInt. E.g. gdBNeckLength 3.2 and gdFNeckLength 5.6 give CInt(9.8) = 10, so the
                ' width list is 10, 10.5 and so on up to 12.
                Dim dCollarFinLength As Integer = CInt(gdBNeckLength + gdFNeckLength + 1)
                ' A width below the neck-based minimum or above 12 resets to 10; if the minimum
                ' exceeds 12, the width loop adds nothing.
                If udtSetting.CollarBandWidth < dCollarFinLength Or udtSetting.CollarBandWidth > 12 Then udtSetting.CollarBandWidth = 10
                ' Only the lower bound of the height is enforced; a height above 16 is kept and
                ' shown though not listed.
                If udtSetting.CollarBandHeight < 10 Then udtSetting.CollarBandHeight = 14

                Select Case udtGlobal.iUnits

                    Case 0

                        For i As Double = dCollarFinLength To 12 Step 0.5
                            cmbCollarBandWidth.Properties.Items.Add(i)
                        Next i

                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString

                    Case 1

                        ' The metric start is the scaled minimum rounded to an integer, then steps
                        ' of 1.3 up to 30, each rounded to RoundUnits for display because repeated
                        ' 1.3 additions drift in binary floating point.
                        For i As Double = CInt(dCollarFinLength * udtGlobal.dUnits) To 30 Step 1.3
                            cmbCollarBandWidth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                        Next i

                        cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select

                Select Case udtGlobal.iUnits

                    Case 0

                        For i As Double = 10 To 16 Step 0.5
                            cmbCollarBandHeight.Properties.Items.Add(i)
                        Next i

                        cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString

                    Case 1

                        ' Metric heights are fixed: 25, 26.3 and so on to 39.3, twelve values.
                        For i As Double = 25 To 40 Step 1.3
                            dDims = i
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                        Next i

                        cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select

            Case Else

                ' Only a width above 2 or a height above 1 is reset; smaller values, including 0
                ' or negatives, stay as they are.
                If udtSetting.CollarBandWidth > 2 Then udtSetting.CollarBandWidth = 1
                If udtSetting.CollarBandHeight > 1 Then udtSetting.CollarBandHeight = 0.5

                Select Case udtGlobal.iUnits
                    Case 0

                        ' 0.5 to 2 in eighths gives 13 values; the metric branch below yields 1.3
                        ' to 4.9 in steps of 0.6, seven values.
                        For i As Double = 0.5 To 2 Step 0.125
                            cmbCollarBandWidth.Properties.Items.Add(i)
                        Next i

                        cmbCollarBandWidth.Text = udtSetting.CollarBandWidth.ToString

                    Case 1

                        For i As Double = 1.3 To 5 Step 0.6
                            dDims = i
                            cmbCollarBandWidth.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                        Next i

                        cmbCollarBandWidth.Text = Math.Round(udtSetting.CollarBandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select

                Select Case udtGlobal.iUnits

                    Case 0

                        ' Height may be 0 here; the metric list is 0 to 2.1 in 0.3 steps, since
                        ' 2.4 passes the 2.3 limit.
                        For i As Double = 0 To 1 Step 0.125
                            cmbCollarBandHeight.Properties.Items.Add(i)
                        Next i

                        cmbCollarBandHeight.Text = udtSetting.CollarBandHeight.ToString

                    Case 1

                        For i As Double = 0 To 2.3 Step 0.3
                            dDims = i
                            cmbCollarBandHeight.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                        Next i

                        cmbCollarBandHeight.Text = Math.Round(udtSetting.CollarBandHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select

        End Select

    End Sub    'ChangeCollarBand

    ''' <summary>
    ''' Chooses the width list by front neckline first and collar style second: neckline 3 forces
    ''' width 1 whatever gbLoadStyle is, CollarStyle 14 or 15 uses a 4 to 12 range, and everything
    ''' else a fine range from 0.5 to 6.
    ''' </summary>
    Friend Sub ChangeCollarWidth()
        Try

            cmbCollar.Properties.Items.Clear()

            Dim dDims As Double

            Select Case udtStyle.FNeckline

                Case 3 'pointed

                    udtSetting.CollarWidth = 1

                    Select Case udtGlobal.iUnits

                        Case 0

                            For i As Double = 1 To 2 Step 0.5
                                cmbCollar.Properties.Items.Add(i)
                            Next i
                            cmbCollar.Text = udtSetting.CollarWidth.ToString

                        Case 1

                            ' Three metric items: 2.4, 3.7 and 5.0; the next, 6.3, passes 5.1.
                            For i As Double = 2.4 To 5.1 Step 1.3
                                dDims = i
                                cmbCollar.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                            Next i
                            cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                Case Else

                    Select Case udtStyle.CollarStyle

                        Case 14, 15 'classic or jacket style for suit jackets

                            ' A width outside 4 to 12 resets to 6, so a loaded value in range is
                            ' kept.
                            If udtSetting.CollarWidth < 4 Or udtSetting.CollarWidth > 12 Then udtSetting.CollarWidth = 6
                            Select Case udtGlobal.iUnits

                                Case 0

                                    For i As Double = 4 To 12 Step 0.5
                                        cmbCollar.Properties.Items.Add(i)
                                    Next i
                                    cmbCollar.Text = udtSetting.CollarWidth.ToString

                                Case 1

                                    ' 10 plus multiples of 1.3 up to 29.5, sixteen values, rounded
                                    ' to RoundUnits.
                                    For i As Double = 10 To 30 Step 1.3
                                        dDims = i
                                        cmbCollar.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                                    Next i
                                    cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                            End Select

                        Case Else  'dress shirt

                            ' Only a width above 5 resets to 2; the list still runs from 0.5 to 6
                            ' in eighths, 45 values.
                            If udtSetting.CollarWidth > 5 Then udtSetting.CollarWidth = 2
                            Select Case udtGlobal.iUnits

                                Case 0

                                    For i As Double = 0.5 To 6 Step 0.125
                                        cmbCollar.Properties.Items.Add(i)
                                    Next i
                                    cmbCollar.Text = udtSetting.CollarWidth.ToString

                                Case 1

                                    For i As Double = 1.3 To 15 Step 0.3
                                        dDims = i
                                        cmbCollar.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                                    Next i
                                    cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                            End Select

                    End Select

            End Select

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub    'ChangeCollarWidth

    ''' <summary>
    ''' Sleeve lengths are measured against gdShWrist: full-length style 9 gets a narrow band just
    ''' below it, and every other style gets everything from 2 up to 5 past it.
    ''' </summary>
    Friend Sub ChangeSleeveLength()
        Try

            cmbSleeveLength.Properties.Items.Clear()

            Dim dDims As Double

            Select Case udtStyle.SleeveStyle

                Case 9 'full length 

                    ' A full-length sleeve shorter than the list's first value takes
                    ' udtDefault.SleeveWristLen whatever gbLoadStyle is; longer values are kept
                    ' even past the list's end.
                    If udtSetting.SleeveLength < CInt(gdShWrist - 8) Then udtSetting.SleeveLength = udtDefault.SleeveWristLen

                    Select Case udtGlobal.iUnits

                        Case 0  'sleeve length = shoulder to wrist length

                            ' Example: gdShWrist 24 gives 16 to 21 in half steps, 11 values.
                            For i As Double = CInt(gdShWrist - 8) To CInt(gdShWrist - 3) Step 0.5 'sleeve length = shoulder to wrist length
                                cmbSleeveLength.Properties.Items.Add(i)
                            Next i
                            cmbSleeveLength.Text = udtSetting.SleeveLength.ToString

                        Case 1  'metric

                            For i As Double = CInt((gdShWrist - 8) * udtGlobal.dUnits) To CInt((gdShWrist - 3) * udtGlobal.dUnits) Step 1.3  'sleeve length = shoulder to wrist length
                                dDims = i
                                cmbSleeveLength.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                            Next i
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                Case Else

                    Select Case udtGlobal.iUnits

                        Case 0  'sleeve length = shoulder to wrist length

                            ' No clamp is applied for other styles; the current SleeveLength is
                            ' shown as it is.
                            For i As Double = 2 To CInt(gdShWrist + 5) Step 0.5
                                cmbSleeveLength.Properties.Items.Add(i)
                            Next i
                            cmbSleeveLength.Text = udtSetting.SleeveLength.ToString

                        Case 1  'metric

                            ' The metric list starts at a fixed 5 and steps 1.3 up to the scaled
                            ' gdShWrist + 5.
                            For i As Double = (5) To CInt((gdShWrist + 5) * udtGlobal.dUnits) Step 1.3  'sleeve length = shoulder to wrist length
                                dDims = i
                                cmbSleeveLength.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                            Next i
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

            End Select

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' iHem 1 and 2 fill cmbSleeveHemCir up to Bicep + 10; any other iHem leaves the list cleared
    ''' and empty, with the text unchanged.
    ''' </summary>
    Friend Sub ChangeSleeveHem(ByVal iHem As Integer)
        Try

            cmbSleeveHemCir.Properties.Items.Clear()

            Dim dDims As Double

            Select Case iHem

                Case 1  'button cuff

                    Select Case udtGlobal.iUnits

                        Case 0

                            ' Button cuff keeps SleeveHemCir as stored, with no minimum, and lists
                            ' from 5, or from 13 in the metric branch.
                            For i As Double = 5 To CInt(udtMeas.Bicep + 10) Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(i)
                            Next i
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString

                        Case 1

                            For i As Double = 13 To CInt((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
                                dDims = i
                                cmbSleeveHemCir.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                            Next i
                            cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                Case 2  'shirt sleeves

                    ' Shirt sleeves may not be narrower than the bicep: a circumference below
                    ' CInt(Bicep) is raised to it. E.g. Bicep 12.5 gives CInt = 12 by
                    ' round-half-to-even, so 11 becomes 12.
                    If udtSetting.SleeveHemCir < CInt(udtMeas.Bicep) Then udtSetting.SleeveHemCir = CInt(udtMeas.Bicep)

                    Select Case udtGlobal.iUnits

                        Case 0   'sleeve hem cir = bicep + ease

                            ' Lists start at 4, or 10 metric, below the enforced minimum, so
                            ' values under the bicep still appear as choices.
                            For i As Double = 4 To CInt(udtMeas.Bicep + 10) Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(i)
                            Next i
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString

                        Case 1  'metric

                            For i As Double = 10 To CInt((udtMeas.Bicep + 10) * udtGlobal.dUnits) Step 1.3
                                dDims = i
                                cmbSleeveHemCir.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                            Next i
                            cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

            End Select   'case sleeve code

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub    'ChangeSleeveHem()

    ''' <summary>
    ''' Necklines 3 and 7 do not clear cmbFNeckDepth, so its earlier items and text stay; every
    ''' other handled neckline clears and refills it.
    ''' </summary>
    Friend Sub ChangeFrontNeckDepth()
        Try

            Dim dMaxDepth As Double
            Dim dDims As Double

            ' Only neckline 9 skips ResetNeckShape; every other neckline calls it before the depth
            ' list is rebuilt.
            Select Case udtStyle.FNeckline

                Case 9

                Case Else

                    modEnableFormSettings.ResetNeckShape()

            End Select

            Select Case udtStyle.FNeckline

                Case 3  'turtleneck depth

                    ' Turtleneck only resets the setting, and only for a new style.
                    If gbLoadStyle = False Then udtSetting.FNeckDepth = 1

                Case 1, 14    'round front neck or scalloped

                    cmbFNeckDepth.Properties.Items.Clear()
                    ' A new round or scalloped neck deeper than 2 takes udtDefault.FNeckDepth,
                    ' while a loaded one keeps its value. Negative depths down to -0.5 are offered
                    ' in the list.
                    If gbLoadStyle = False And udtSetting.FNeckDepth > 2 Then udtSetting.FNeckDepth = udtDefault.FNeckDepth

                    Select Case udtGlobal.iUnits

                        Case 0  'calc. front neck depth

                            ' -0.5 to 2 in eighths gives 21 values.
                            For i As Double = -0.5 To 2 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next i
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1

                            'metric
                            For i As Double = -1.2 To 5.1 Step 0.3

                                ' Summing 0.3 from -1.2 in binary floating point leaves a tiny
                                ' residue next to zero instead of 0. Setting the loop counter to
                                ' exactly 0 makes that item a clean 0, and later steps restart
                                ' from 0. The window of ±0.1 is narrower than the 0.3 step, so
                                ' only that one item is affected.
                                If i > -0.1 And i < 0.1 Then i = 0
                                dDims = i

                                cmbFNeckDepth.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                            Next i
                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select  'global case units

                ' Necklines 11 and 10 share the same maximum-depth rules, which vary by ULength
                ' and by the UStyle text. They differ in where the list starts, 1 here and 4 for
                ' case 10, and in the clamp for the fallback style.
                Case 11
                    cmbFNeckDepth.Properties.Items.Clear()

                    Select Case udtStyle.ULength

                        Case 1
                            ' For ULength 1 the maximum is Cf less one, rounded, and a depth under
                            ' 4 or over it becomes one less than the maximum; e.g. Cf 14.4 gives
                            ' CInt(13.4) = 13 and a reset depth of 12.
                            dMaxDepth = CInt(udtMeas.Cf - 1)
                            If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMaxDepth Then
                                udtSetting.FNeckDepth = dMaxDepth - 1
                            End If

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Classic Vest"
                                    ' Classic vests allow only half of Cf, with a minimum of 6;
                                    ' CInt rounds half to even, so Cf 15 gives CInt(7.5) = 8 and
                                    ' Cf 13 gives CInt(6.5) = 6.
                                    dMaxDepth = CInt(udtMeas.Cf / 2)
                                    If udtSetting.FNeckDepth < 6 Or udtSetting.FNeckDepth > dMaxDepth Then
                                        udtSetting.FNeckDepth = dMaxDepth - 1
                                    End If

                                Case "Peplum", "Tail Coat", "Formal Vest", "Cropped", "Box"
                                    dMaxDepth = CInt(udtMeas.Cf - 1)
                                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMaxDepth Then
                                        udtSetting.FNeckDepth = dMaxDepth - 1
                                    End If

                                Case Else
                                    ' Other styles get an unrounded maximum of Cf plus half
                                    ' HipDepth, and the stored depth is not clamped in this case.
                                    dMaxDepth = udtMeas.Cf + udtSetting.HipDepth / 2
                            End Select

                    End Select

                    Select Case udtGlobal.iUnits

                        Case 0

                            ' The whole-unit list runs from 1 in half steps; when dMaxDepth is
                            ' fractional, the last item is the last half step at or below it.
                            For i As Double = 1 To dMaxDepth Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next i
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1

                            ' Metric items start at 2 and step 1.3 up to the scaled maximum
                            ' rounded by CInt.
                            For i As Double = 2 To CInt(dMaxDepth * udtGlobal.dUnits) Step 1.3
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next i
                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                Case 10
                    cmbFNeckDepth.Properties.Items.Clear()

                    Select Case udtStyle.ULength

                        Case 1
                            dMaxDepth = CInt(udtMeas.Cf - 1)
                            If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMaxDepth Then
                                udtSetting.FNeckDepth = dMaxDepth - 1
                            End If

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Classic Vest"
                                    dMaxDepth = CInt(udtMeas.Cf / 2)
                                    If udtSetting.FNeckDepth < 6 Or udtSetting.FNeckDepth > dMaxDepth Then
                                        udtSetting.FNeckDepth = dMaxDepth - 1
                                    End If

                                Case "Peplum", "Tail Coat", "Formal Vest", "Cropped", "Box"
                                    dMaxDepth = CInt(udtMeas.Cf - 1)
                                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMaxDepth Then
                                        udtSetting.FNeckDepth = dMaxDepth - 1
                                    End If

                                Case Else
                                    dMaxDepth = udtMeas.Cf + udtSetting.HipDepth / 2
                                    ' Unlike case 11, the fallback style does clamp here: a depth
                                    ' under 4 or past the maximum becomes Cf itself.
                                    If udtSetting.FNeckDepth < 4 Or udtSetting.FNeckDepth > dMaxDepth Then
                                        udtSetting.FNeckDepth = udtMeas.Cf
                                    End If

                            End Select

                    End Select

                    Select Case udtGlobal.iUnits

                        Case 0   'calc. front neck depth

                            For i As Double = 4 To dMaxDepth Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next i
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1

                            For i As Double = 2 To CInt(dMaxDepth * udtGlobal.dUnits) Step 1.3
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next i
                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                Case 7
                    'do nothing

                Case Else

                    cmbFNeckDepth.Properties.Items.Clear()
                    ' Other necklines get 5 when a new style has a depth below 1. The whole-unit
                    ' list uses whole steps from 1 to Cf plus half HipDepth; e.g. Cf 14 and
                    ' HipDepth 9 give CInt(18.5) = 18, so 1 through 18.
                    If gbLoadStyle = False And udtSetting.FNeckDepth < 1 Then udtSetting.FNeckDepth = 5

                    Select Case udtGlobal.iUnits

                        Case 0   'calc. front neck depth

                            For i As Double = 1 To CInt(udtMeas.Cf + udtSetting.HipDepth / 2)
                                cmbFNeckDepth.Properties.Items.Add(i)
                            Next i
                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString

                        Case 1

                            ' The metric list starts at 3 and steps by 3.
                            For i As Double = 3 To CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits) Step 3
                                cmbFNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next i
                            cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

            End Select

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the front-neck routine for the back neckline without calling ResetNeckShape.
    ''' Neckline 7 only resets the setting, neckline 6 is left alone, round neckline 1 uses the same
    ''' small range as the front round neck, and any other neckline uses a range reaching Cb plus
    ''' half HipDepth.
    ''' </summary>
    Friend Sub ChangeBackNeckDepth()
        Try

            Dim dDims As Double
            Dim dMaxDepth As Double

            Select Case udtStyle.BNeckline

                Case 7  'boat neck or straight across

                    If gbLoadStyle = False Then udtSetting.BNeckDepth = 1

                Case 1  'round neckline

                    cmbBNeckDepth.Properties.Items.Clear()
                    ' For a new style only, a round back neck deeper than 1.5 takes
                    ' udtDefault.BNeckDepth.
                    If gbLoadStyle = False And udtSetting.BNeckDepth > 1.5 Then udtSetting.BNeckDepth = udtDefault.BNeckDepth

                    Select Case udtGlobal.iUnits
                        'Note that the indexs are not in whole numbers for creating ranges
                        Case 0

                            For i As Double = -0.5 To 2 Step 0.125
                                cmbBNeckDepth.Properties.Items.Add(i)
                            Next i
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                        Case 1

                            For i As Double = -1.2 To 5.1 Step 0.3

                                ' Same zero snap as the front round neck: the accumulated 0.3
                                ' steps from -1.2 miss 0 by a tiny residue.
                                If i > -0.1 And i < 0.1 Then i = 0
                                dDims = i

                                cmbBNeckDepth.Properties.Items.Add(Math.Round(dDims, udtGlobal.RoundUnits))
                            Next i
                            cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select  'case global units

                Case 6 'do nothing

                Case Else

                    cmbBNeckDepth.Properties.Items.Clear()

                    ' The one-line If with Else If means a new style always gets 5, and a loaded
                    ' style keeps its depth only when it lies from 2 to 5.
                    If udtSetting.BNeckDepth < 2 Or udtSetting.BNeckDepth > 5 Then udtSetting.BNeckDepth = 5 Else If gbLoadStyle = False Then udtSetting.BNeckDepth = 5

                    Select Case udtGlobal.iUnits

                        Case 0  'calc. back neck depth

                            ' Here dMaxDepth is computed in each unit branch; in the metric branch
                            ' it already includes dUnits, so the loop uses it directly. Example:
                            ' Cb 16 and HipDepth 9 give CInt(20.5) = 20, listing 1 to 20 in half
                            ' steps.
                            dMaxDepth = CInt(udtMeas.Cb + udtSetting.HipDepth / 2)
                            For i As Double = 1 To dMaxDepth Step 0.5
                                cmbBNeckDepth.Properties.Items.Add(i)
                            Next i
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString

                        Case 1

                            dMaxDepth = CInt((udtMeas.Cb + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                            For i As Double = 2.3 To dMaxDepth Step 1.3
                                cmbBNeckDepth.Properties.Items.Add(Math.Round(i, udtGlobal.RoundUnits))
                            Next i
                            cmbBNeckDepth.Text = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

            End Select  'case back neckline

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Has no Try block. It reads udtSetting.FNeckDepth as it stands, so a change to the front
    ''' depth shows up in the notch list only when this runs after that change.
    ''' </summary>
    Friend Sub ChangeNotchDepth()

        Dim dDims As Double
        Dim dMaxDepth As Double

        ' A neck deeper than half of Cf caps the notch at CInt(Cf / 2); otherwise the cap is four
        ' less than the neck depth. E.g. for Cf 14, depth 9 gives 7, depth 6 gives 2, and depth 4
        ' gives 0, so the list is empty.
        If udtSetting.FNeckDepth > udtMeas.Cf / 2 Then dMaxDepth = CInt(udtMeas.Cf / 2) Else dMaxDepth = CInt(udtSetting.FNeckDepth - 4)
        ' A notch over the cap resets to 1.
        If udtSetting.NotchDepth > dMaxDepth Then udtSetting.NotchDepth = 1

        cmbNotchDepth.Properties.Items.Clear()

        Select Case udtGlobal.iUnits
            'Note that the indexs are not in whole numbers for creating ranges
            Case 0

                For i As Double = 1 To dMaxDepth Step 0.25
                    cmbNotchDepth.Properties.Items.Add(i)
                Next i
                cmbNotchDepth.Text = udtSetting.NotchDepth.ToString

            Case 1

                ' The metric end bound is rounded to RoundUnits rather than by CInt, and items are
                ' added as they accumulate, without Math.Round.
                For i As Double = 2.3 To Math.Round(dMaxDepth * udtGlobal.dUnits, udtGlobal.RoundUnits) Step 0.6
                    dDims = i
                    cmbNotchDepth.Properties.Items.Add(dDims)
                Next i
                cmbNotchDepth.Text = Math.Round(udtSetting.NotchDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        End Select   'check global units

    End Sub     'ChangeNotchDepth

    ''' <summary>
    ''' The only routine here that checks its combo for Nothing; when cmbFYokeDepth is absent,
    ''' nothing happens. FYokeDepth is never clamped, only shown.
    ''' </summary>
    Friend Sub ChangeFrontYokeDepth()

        If cmbFYokeDepth Is Nothing = False Then

            cmbFYokeDepth.Properties.Items.Clear()

            Select Case udtStyle.YokeSeam

                Case 5  'western or velvet trim

                    Select Case udtGlobal.iUnits
                        'Note that the indexs are not in whole numbers for creating ranges
                        Case 0

                            ' Yoke seam 5 lists from 2 to CInt(Cf) in half steps; the metric
                            ' items, from 2.3 in steps of 1.3, are added unrounded.
                            For i As Double = 2 To (CInt(udtMeas.Cf)) Step 0.5
                                cmbFYokeDepth.Properties.Items.Add(i)
                            Next i
                            cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString

                        Case 1

                            For i As Double = 2.3 To (CInt(udtMeas.Cf * udtGlobal.dUnits)) Step 1.3
                                cmbFYokeDepth.Properties.Items.Add(i)
                            Next i
                            cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                Case Else

                    Select Case udtGlobal.iUnits
                        'Note that the indexs are not in whole numbers for creating ranges
                        Case 0

                            ' Other yokes: 2 to 5 in half steps, seven values; metric 5, 6.3 and
                            ' so on to 12.8, also seven.
                            For i As Double = 2 To 5 Step 0.5
                                cmbFYokeDepth.Properties.Items.Add(i)
                            Next i
                            cmbFYokeDepth.Text = udtSetting.FYokeDepth.ToString

                        Case 1

                            For i As Double = 5 To 13 Step 1.3
                                cmbFYokeDepth.Properties.Items.Add(i)
                            Next i
                            cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

            End Select

        End If

    End Sub    'ChangeFYokeDepth

    ''' <summary>
    ''' Only the fitting shirt, leotard and pants styles, matched by their UStyle text, touch
    ''' cmbWaistEase; for any other style its list and text stay as they were. WaistEase is not
    ''' clamped.
    ''' </summary>
    Friend Sub ChangeSloperEaseComboBoxes()

        Dim dDims As Double

        Select Case udtStyleText.UStyle

            Case "Fitting Shirt", "Fitting Leotard"

                cmbWaistEase.Properties.Items.Clear()

                Select Case udtGlobal.iUnits
                    'Note that the indexs are not in whole numbers for creating ranges
                    Case 0

                        ' Four whole-unit choices from 0.25 to 1; the metric loop gives 0.5, 0.8
                        ' and so on to 2.3, seven values, added unrounded.
                        For i As Double = 0.25 To 1 Step 0.25
                            cmbWaistEase.Properties.Items.Add(i)
                        Next i
                        cmbWaistEase.Text = udtSetting.WaistEase.ToString

                    Case 1

                        For i As Double = 0.5 To 2.5 Step 0.3
                            dDims = i
                            cmbWaistEase.Properties.Items.Add(dDims)
                        Next i
                        cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select   ' udtGlobal.iUnits

            Case "Fitting Pants"

                cmbWaistEase.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    'Note that the indexs are not in whole numbers for creating ranges
                    Case 0

                        ' Pants allow zero ease: 0 to 1 in quarters, and metric 0 to 2.1 in 0.3
                        ' steps, since 2.4 passes 2.3.
                        For i As Double = 0 To 1 Step 0.25
                            cmbWaistEase.Properties.Items.Add(i)
                        Next i
                        cmbWaistEase.Text = udtSetting.WaistEase.ToString

                    Case 1

                        For i As Double = 0 To 2.3 Step 0.3
                            dDims = i
                            cmbWaistEase.Properties.Items.Add(dDims)
                        Next i
                        cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                End Select  ' udtGlobal.iUnits

        End Select  'udtStyleText.UStyle
    End Sub    'ChangeSloperEaseComboBoxes

End Module
