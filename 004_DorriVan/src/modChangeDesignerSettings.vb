' Keeps the designer's numeric settings consistent with the style choices just made. Each routine
' reads the selected neckline, collar, length, sleeve option or style name from the shared style
' structures. It then rewrites the matching fields of udtSetting by copying a udtDefault value,
' computing a bound from udtMeas or other settings, or forcing a fixed number. The routines share
' only that module-level state, return nothing and never call one another, so the caller chooses
' which ones to run after a change. Several keep a value the user already entered when it lies
' inside the allowed range and replace it only when it falls outside.
Option Explicit On

Imports DorriVan.Enums

Module modChangeDesignerSettings

    ' ------------------------------------------
    ' changes the neck depth in designer
    ' after user has changed the neckline style
    ' ------------------------------------------
    Friend Sub ChangeDesignerFrontNeckDepth()

        ' Upper bound for the front neck depth in the cases that compute one; it stays 0 elsewhere
        ' and is only read inside those cases.
        Dim dNeck As Double = 0.0
        Try

            ' Depends on the neckline style
            Select Case udtStyle.FNeckline

                ' These necklines always take the default depth, discarding whatever the user had
                ' set.
                Case enuNeckline.Heart, enuNeckline.Sweetheart, enuNeckline.VNeck

                    ' fixed settings
                    udtSetting.FNeckDepth = udtDefault.FNeckDepth

                ' For these necklines the allowed range depends first on the garment length and
                ' then on the style name.
                Case enuNeckline.Straight, enuNeckline.OffShoulder, enuNeckline.HalterNeck

                    Select Case udtStyle.ULength

                        Case enuLength.Hip

                            ' Hip length keeps a depth from 4 to udtMeas.Cf - 1 inclusive and
                            ' otherwise sets Cf - 2. For example, Cf = 10 gives a bound of 9, so 3
                            ' or 9.5 becomes 8 while 9 is kept.
                            dNeck = udtMeas.Cf - 1
                            If (udtSetting.FNeckDepth < 4) Or
                                (udtSetting.FNeckDepth > dNeck) Then
                                udtSetting.FNeckDepth = dNeck - 1
                            End If

                        Case Else
                            ' Other lengths branch on the style's display text, so these string
                            ' cases must match that text exactly, including case and spacing.
                            Select Case udtStyleText.UStyle

                                Case "Classic Vest"

                                    ' Classic Vest allows 6 up to half of Cf. With Cf = 16 the
                                    ' bound is 8, so any depth outside 6 to 8 is reset to 7.
                                    dNeck = udtMeas.Cf / 2
                                    If (udtSetting.FNeckDepth < 6) Or
                                        (udtSetting.FNeckDepth > dNeck) Then
                                        udtSetting.FNeckDepth = dNeck - 1
                                    End If

                                Case "Peplum", "Tail Coat", "Formal Vest"

                                    ' Same rule as hip length: keep 4 to Cf - 1, otherwise Cf - 2.
                                    dNeck = udtMeas.Cf - 1
                                    If (udtSetting.FNeckDepth < 4) Or
                                        (udtSetting.FNeckDepth > dNeck) Then
                                        udtSetting.FNeckDepth = dNeck - 1
                                    End If

                                Case Else

                                    ' Division binds first, so the bound is Cf plus half the hip
                                    ' depth and the floor is half of Cf, with a reset to Cf
                                    ' itself. With Cf = 20 and HipDepth = 10 the range is 10 to
                                    ' 25, so 8 or 30 becomes 20.
                                    dNeck = udtMeas.Cf + udtSetting.HipDepth / 2
                                    If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or
                                        udtSetting.FNeckDepth > dNeck Then
                                        udtSetting.FNeckDepth = udtMeas.Cf
                                    End If
                            End Select

                    End Select

                ' No assignment here, so a VCurved neckline keeps the current front depth
                ' unchanged.
                Case enuNeckline.VCurved

                ' Every neckline not matched above gets a flat depth of 5.
                Case Else

                    ' set as default
                    udtSetting.FNeckDepth = 5

            End Select

        Catch ex As Exception
            ' Any failure above is passed to GeneralError together with this routine's name, read
            ' by reflection.
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

    ' --------------------------------------------
    ' changes the back neck depth in designer
    ' after user has changed the neckline style
    ' --------------------------------------------
    Friend Sub ChangeDesignerBackNeckDepth()

        Try

            ' Depends on the neckline style
            Select Case udtStyle.BNeckline

                ' A Straight back neckline takes the default and VCurved keeps the current depth;
                ' any other back neckline gets 5.
                Case enuBackNeckline.Straight

                    ' fixed settings
                    udtSetting.BNeckDepth = udtDefault.BNeckDepth

                Case enuBackNeckline.VCurved

                Case Else

                    ' set as default
                    udtSetting.BNeckDepth = 5

            End Select

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

    ' -----------------------------------------------
    ' changes the collar band setting in designer
    ' after user has changed the either the neckline
    ' or collar style style
    ' -----------------------------------------------
    Friend Sub ChangeDesignerCollarBand()

        Dim iBandWidth As Integer = 0

        Select Case udtStyle.CollarStyle

            Case enuCollar.ChineseSM, enuCollar.ChineseMM

                ' The minimum band width is the back plus front neck length plus 1, rounded by
                ' CInt to the nearest integer, with halves going to the even number. For example,
                ' 3.2 + 4.1 + 1 = 8.3 gives 8, so a width below 8 or above 12 is reset to 10.
                iBandWidth = CInt(gdBNeckLength + gdFNeckLength + 1)

                If (udtSetting.CollarBandWidth < iBandWidth) _
                    Or (udtSetting.CollarBandWidth > 12) Then
                    udtSetting.CollarBandWidth = 10
                End If

                ' Band heights below 10 are raised to 14 for these collar styles; larger values
                ' are kept.
                If udtSetting.CollarBandHeight < 10 Then
                    udtSetting.CollarBandHeight = 14
                End If

            ' Collars without this band get a thin one: widths above 2 drop to 1 and heights above
            ' 1 drop to 0.5. Smaller values, including 0, are left alone.
            Case Else

                If udtSetting.CollarBandWidth > 2 Then
                    udtSetting.CollarBandWidth = 1
                End If

                If udtSetting.CollarBandHeight > 1 Then
                    udtSetting.CollarBandHeight = 0.5
                End If

        End Select

    End Sub

    ' --------------------------------------------
    ' changes the Collar Width setting in designer
    ' after user has changed the either the neckline
    ' or collar style style
    ' --------------------------------------------
    Friend Sub ChangeDesignerCollarWidth()

        Try
            ' collar width to 1 if sweetheart neckline selected
            Select Case udtStyle.FNeckline

                ' This check comes before the collar switch, so a Sweetheart neckline forces a
                ' collar width of 1 whatever collar style is chosen.
                Case enuNeckline.Sweetheart

                    udtSetting.CollarWidth = 1

                Case Else

                    Select Case udtStyle.CollarStyle

                        ' Butterfly bow and cowl keep a width from 4 to 12 inclusive; anything
                        ' outside becomes 6.
                        Case enuCollar.ButterflyBow, enuCollar.Cowl
                            ' collar width to standard setting if butterfly or cowl selected
                            If (udtSetting.CollarWidth < 4) Or
                                (udtSetting.CollarWidth > 12) Then
                                udtSetting.CollarWidth = 6

                            End If

                        ' Other collars keep widths up to 5 and drop anything larger to 2.
                        Case Else
                            ' if style is neither butterfly nor cowl
                            If udtSetting.CollarWidth > 5 Then _
                                udtSetting.CollarWidth = 2
                    End Select

            End Select

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

    ' -----------------------------------------------
    ' changes the finished length in designer
    ' after user has changed the length style
    ' -----------------------------------------------
    Friend Sub ChangeDesignerFinishedLength(iLength As Integer)

        Try
            ' iLength is matched against enuLength values; any length not listed leaves FinLength
            ' untouched.
            Select Case iLength

                Case enuLength.Hip

                    ' Hip length fills in the hip depth only when no finished length is set yet,
                    ' so a value the user already entered survives. CInt rounds half to even, so a
                    ' hip depth of 20.5 gives 20.
                    If (udtSetting.FinLength = 0) Then

                        udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    End If

                Case enuLength.WaistLine

                    ' Waistline length means a finished length of zero.
                    udtSetting.FinLength = 0

                Case enuLength.Knee

                    ' Knee length always overwrites with the knee depth rounded to an integer.
                    udtSetting.FinLength = CInt(udtSetting.KneeDepth)

            End Select

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Sets the finished length from the style name alone rather than from a length option. Every
    ''' case overwrites the current value, including one the user entered.
    ''' </summary>
    Friend Sub ChangeDesignerBlouseLength()

        Try
            ' Finished length depends on the style
            Select Case udtStyleText.UStyle

                Case "Classic Vest", "Box"

                    udtSetting.FinLength = 0

                Case "Trench Coat", "Cape", "Tail Coat"

                    udtSetting.FinLength = CInt(udtSetting.KneeDepth)

                Case Else

                    udtSetting.FinLength = CInt(udtSetting.HipDepth)

            End Select

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

    ' -----------------------------------------------
    ' changes the sleeve measurements in designer
    ' after user has changed the length option
    ' -----------------------------------------------
    Friend Sub ChangeDesignerSleeveSettings()

        Try

            ' Each sleeve length option copies its own hem circumference and length pair from
            ' udtDefault; an option not listed leaves both settings as they were.
            Select Case udtStyle.SleeveLenOption

                Case enuSleeveLength.Short

                    udtSetting.SleeveHemCir = udtDefault.SleeveShortHem
                    udtSetting.SleeveLength = udtDefault.SleeveShortLen

                Case enuSleeveLength.Elbow

                    udtSetting.SleeveHemCir = udtDefault.SleeveElbowHem
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen

                Case enuSleeveLength.ThreeQtr

                    udtSetting.SleeveHemCir = udtDefault.SleeveThreeQtrHem
                    udtSetting.SleeveLength = udtDefault.SleeveThreeQtrLen

                Case enuSleeveLength.Wrist

                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen

            End Select

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Sets the kick pleat height from the style name. Every style other than Peplum and Tail Coat
    ''' also has RaiseWaist set to 0.
    ''' </summary>
    Friend Sub ChangeDesignerKickPleatHeight()

        Try
            ' Depends on the style name
            Select Case udtStyleText.UStyle
                Case "Peplum", "Tail Coat"

                    ' standard height
                    udtSetting.KickPleatHeight = 2

                Case Else

                    ' typical height for full trains
                    udtSetting.KickPleatHeight = 7
                    ' ensures that the waist height mm is calculated to 0
                    udtSetting.RaiseWaist = 0

            End Select

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

End Module
