Option Explicit On

''' <summary>
''' Finished lengths and hem allowances. The lengths of the torso pieces are measured down from the
''' waist (Y = 0), so a hem lies at -udtSetting.FinLength; the length options pick the length from
''' the fit defaults and the body's hip and knee depths.
''' </summary>
Module modGarmentLengths

    ''' <summary>
    ''' The hem allowance of the current hem: the hem width for a plain turned hem, the seam
    ''' allowance for a faced, banded or trimmed hem, nothing when the patterns have no allowances
    ''' or for a jumpsuit's top, whose waist seam gets its allowance with the pants.
    ''' </summary>
    Friend Sub GetHemAllowance(ByRef HemAllowance As Double)
        If udtSetting.SeamAll = 0 Or giGarmentType = gtJumpsuit Then
            HemAllowance = 0
        ElseIf udtStyle.HemlineTreatment = 0 Then
            HemAllowance = If(udtSetting.HemWidth > 0, udtSetting.HemWidth, udtSetting.SeamAll)
        Else
            HemAllowance = udtSetting.SeamAll
        End If
    End Sub

    ''' <summary>
    ''' The hem line of a shirt, dress or jacket below the waist (FinLength, negative) and its hem
    ''' allowance.
    ''' </summary>
    Friend Sub GetShirtFinLength(ByRef FinLength As Double, ByRef HemAllowance As Double)
        FinLength = -udtSetting.FinLength
        GetHemAllowance(HemAllowance)
    End Sub

    ''' <summary>
    ''' The length of a jacket or sheath for its length option: waist, high hip, hip, mid thigh or knee.
    ''' </summary>
    Friend Sub GetSheathLength()
        With udtSetting
            Select Case udtStyle.SheathLenOption
                Case 1 : .FinLength = 0
                Case 2 : .FinLength = CInt(.HipDepth / 2)
                Case 3 : .FinLength = CInt(.HipDepth)
                Case 4 : .FinLength = CInt((.HipDepth + .KneeDepth) / 2)
                Case 5 : .FinLength = CInt(.KneeDepth)
            End Select
            .SheathFinLength = CInt(.FinLength)
        End With
    End Sub

    ''' <summary>
    ''' The length of pants (waist to hem at the side) for their length option: shorts (the crotch
    ''' depth and the shorts inseam), Bermuda, knee, capri or full length, from the fit defaults where
    ''' they are set.
    ''' </summary>
    Friend Sub GetPantLength()
        Dim dFull As Double = If(udtDefault.PantAnkleLen > 0, udtDefault.PantAnkleLen, gdSideseam)
        With udtSetting
            Select Case udtStyle.PantLenOption
                Case 1 : .PantsFinLength = CInt(gdCrotchDepth + .CrotchEase + If(udtDefault.PantShortsLen > 0, udtDefault.PantShortsLen, 4))
                Case 2 : .PantsFinLength = CInt(.KneeDepth - 2)
                Case 3 : .PantsFinLength = CInt(.KneeDepth)
                Case 4 : .PantsFinLength = CInt(.KneeDepth + (dFull - .KneeDepth) / 2)
                Case Else : .PantsFinLength = CInt(dFull)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The length of a skirt for its length option: mini, knee, midi or ankle.
    ''' </summary>
    Friend Sub GetSkirtLength()
        With udtSetting
            Select Case udtStyle.SkirtLenOption
                Case 1 : .SkirtFinLength = .HipDepth + 3
                Case 3 : .SkirtFinLength = .KneeDepth + (gdSideseam - .KneeDepth) / 2
                Case 4 : .SkirtFinLength = gdSideseam - 2
                Case Else : .SkirtFinLength = .KneeDepth
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The sleeve length and hem circumference for the sleeve length option: short, elbow, three
    ''' quarter or wrist, from the fit defaults where they are set, else from the shoulder to wrist
    ''' length (gdShWrist; the elbow halfway down). A short sleeve's length is its underarm seam, down
    ''' from the armhole (the bicep line). DrawSleeve takes it when no length is set.
    ''' </summary>
    Friend Sub GetSleeveLength()
        With udtSetting
            Select Case udtStyle.SleeveLenOption
                Case 1
                    .SleeveLength = If(udtDefault.SleeveShortLen > 0, udtDefault.SleeveShortLen, 3)
                    If udtDefault.SleeveShortHem > 0 Then .SleeveHemCir = udtDefault.SleeveShortHem
                Case 2
                    .SleeveLength = If(udtDefault.SleeveElbowLen > 0, udtDefault.SleeveElbowLen, If(.SleeveElbowDepth > 0, .SleeveElbowDepth, gdShWrist / 2))
                    If udtDefault.SleeveElbowHem > 0 Then .SleeveHemCir = udtDefault.SleeveElbowHem
                Case 3
                    .SleeveLength = If(udtDefault.SleeveThreeQtrLen > 0, udtDefault.SleeveThreeQtrLen, (If(.SleeveElbowDepth > 0, .SleeveElbowDepth, gdShWrist / 2) + gdShWrist) / 2)
                    If udtDefault.SleeveThreeQtrHem > 0 Then .SleeveHemCir = udtDefault.SleeveThreeQtrHem
                Case Else
                    .SleeveLength = If(udtDefault.SleeveWristLen > 0, udtDefault.SleeveWristLen, gdShWrist)
                    If udtDefault.SleeveWristHem > 0 Then .SleeveHemCir = udtDefault.SleeveWristHem
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The finished length of a skirted garment from the center back neck to the hem: the back
    ''' waist length and the skirt length.
    ''' </summary>
    Friend Function GetSkirtSummaryFinishedLength() As Integer
        Return CInt(udtMeas.Cb + udtSetting.SkirtFinLength)
    End Function

End Module
