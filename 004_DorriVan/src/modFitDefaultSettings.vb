''' <summary>
''' Builds the factory fitting defaults in the shared udtDefault record from the body measurements
''' and the current garment type, then copies them into the shell record udtShell.
''' LoadFactoryFitDefaultSettings first calls modDraw.GetTummyAdjustment. It then fills the
''' gdShWrist, gdSideseam and gdWristCir globals where they are zero, sets eases by garment type,
''' and derives the knee, sleeve and pant values from those globals before calling
''' LoadShellDefaultsRecord. LoadShellDefaultSettings reads only udtDefault, so it yields factory
''' values only after udtDefault has been filled. It also splits each signed neck and shoulder
''' offset into mirrored front and back values.
''' </summary>
Module modFitDefaultSettings
    Friend Sub LoadFactoryFitDefaultSettings()

        Call modDraw.GetTummyAdjustment()

        With udtDefault
            .FitNotes = String.Empty
            .ZeroEase = True
            ' Each global is set only when it is zero, so a value already held is kept. For
            ' example, Height 64 gives RoundNum(22.4) here, Height 64 with Cb 16 gives
            ' RoundNum(40) for gdSideseam, and Bicep 11 gives a wrist of 10.
            If gdShWrist = 0 Then gdShWrist = RoundNum(udtMeas.Height * 0.35)
            If gdSideseam = 0 Then gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 8)
            If gdWristCir = 0 Then gdWristCir = udtMeas.Bicep - 1

            ' Chest and crotch level and width adjustments start at zero for every garment type.
            .FChestLevel = 0
            .FChestWidth = 0
            .BChestLevel = 0
            .BChestWidth = 0
            .FCrotchHeight = 0
            .BCrotchHeight = 0
            .FCrotchWidth = 0
            .BCrotchWidth = 0

            ' Only the pants case raises crotch ease to 0.75. Skirts and pants share the tighter
            ' 0.75 waist ease, while bodice, dress and blazer keep 2.5.
            Select Case giGarmentType
                Case udtGarmentTypes.bodice, udtGarmentTypes.wbDress, udtGarmentTypes.Blazer 'blazer. bodice, wbdress
                    .ChestEase = 2.5
                    .WaistEase = 2.5
                    .HipEase = 2.5
                    .CrotchEase = 0.5

                Case udtGarmentTypes.UnitedSkirt, udtGarmentTypes.SkirtBodice   'separate skirt, skirt with bodice
                    .ChestEase = 2.5
                    .WaistEase = 0.75
                    .HipEase = 2.5
                    .CrotchEase = 0.5

                Case udtGarmentTypes.UnitedPants    'separate pants
                    .ChestEase = 2.5
                    .WaistEase = 0.75
                    .HipEase = 2.5
                    .CrotchEase = 0.75

                ' The Sleeve case assigns nothing, so the four eases keep whatever udtDefault
                ' already held instead of being zeroed.
                Case udtGarmentTypes.Sleeve 'sleeve

                ' The fitting garments and accessories have no factory ease, whatever garment
                ' type was drafted before them.
                Case Else
                    .ChestEase = 0
                    .WaistEase = 0
                    .HipEase = 0
                    .CrotchEase = 0
            End Select

            .SideArmPoint = 0
            .DartWidth = 0.5
            .ArmDrop = 0

            .ShoulderPoint = 0
            .NeckPoint = 0
            .NeckSplit = 0
            ' Only a blazer gets the deeper, wider 1 inch neck. Every other type gets 0.25.
            Select Case giGarmentType
                Case udtGarmentTypes.Blazer
                    .FNeckDepth = 1
                    .BNeckDepth = 1
                    .NeckWidth = 1
                Case Else
                    .FNeckDepth = 0.25
                    .BNeckDepth = 0.25
                    .NeckWidth = 0.25
            End Select

            .LFDartLength = 3
            .LBDartLength = 3
            .UFDartLength = 6
            .UBDartLength = 6

            .FTorsoDartPosition = 3
            .BTorsoDartPosition = 3
            .BShoulderDartLength = 3

            .ShoulderLength = 0
            .ShoulderPoint = 0

            .ShoulderHeight = 0

            .FDartPosition = 3
            .BDartPosition = 3
            .BTorsoDartPosition = 3
            .NumFTorsoDarts = 0
            .NumBTorsoDarts = 0
            .NumFWaistDarts = 1
            .NumBWaistDarts = 1
            .BDarts = 1
            .BackShoulderDartName = "Shoulder"

            .SSMove = 0
            .PantHemMove = 0
            .CfDrop = 0
            .CbDrop = 0
            .SsDrop = 0

            .FCrotchExt = 0
            .BCrotchExt = 0

            .WildCut = False
            .PantCrotchCut = 1

            ' Low waist starts equal to the measured waist circumference.
            .LowWaist = udtMeas.WaistCir
            .HipShape = 0
            .HipDepth = 8
            ' This depends on gdSideseam having been filled above. A sideseam of 40 gives a knee
            ' depth of 23.
            .KneeDepth = (gdSideseam / 2) + 3

            .ShellFinLength = .HipDepth
            ' Sleeve length is 6 less than gdShWrist, so a gdShWrist of 22 gives 16.
            .ShellSleeveLength = gdShWrist - 6
            .ShellSleeveHemCir = gdWristCir

            .ShellPantLength = giInseam
            ' A hip circumference of 40 gives a pant hem of 15.
            .ShellPantHemCir = (udtMeas.HipCir * 0.4) - 1
            .ShellKneeDepth = (gdSideseam / 2) + 3
            .ShellKneeWidth = 0.5


            ' This overrides the value set just above. Bodice and wbDress keep the hip depth of 8,
            ' and every other type takes KneeDepth, which is 23 in the example.
            Select Case giGarmentType
                Case udtGarmentTypes.bodice, udtGarmentTypes.wbDress 'bodice, wbdress
                    .ShellFinLength = .HipDepth

                Case Else
                    .ShellFinLength = .KneeDepth
            End Select

        End With

        ' Called only once every udtDefault field above has been set.
        LoadShellDefaultsRecord()

    End Sub

    Friend Sub LoadShellDefaultSettings()

        With udtShell
            .ShoulderLength = udtDefault.ShoulderLength
            .ShoulderPoint = udtDefault.ShoulderPoint
            .ShoulderHeight = udtDefault.ShoulderHeight


            .ChestEase = udtDefault.ChestEase
            .WaistEase = udtDefault.WaistEase
            .HipEase = udtDefault.HipEase
            .CrotchEase = udtDefault.CrotchEase
            .FinLength = udtDefault.ShellFinLength
            .SleeveLength = udtDefault.ShellSleeveLength
            .SleeveHem = udtDefault.ShellSleeveHemCir

            .FNeckDepth = udtDefault.FNeckDepth
            .BNeckDepth = udtDefault.BNeckDepth
            .NeckPoint = udtDefault.NeckPoint
            .NeckWidth = udtDefault.NeckWidth
            .NeckSplit = udtDefault.NeckSplit

            ' The signed value is split so that the front always gets its negation and the back
            ' keeps it. For example, 0.5 gives front -0.5 and back 0.5, and -0.5 gives front 0.5
            ' and back -0.5. Neck split and shoulder point below follow the same rule.
            If .NeckPoint = 0 Then
                .FNeckPoint = 0
                .BNeckPoint = 0
            ElseIf .NeckPoint > 0 Then
                .FNeckPoint = -.NeckPoint
                .BNeckPoint = .NeckPoint
            ElseIf .NeckPoint < 0 Then
                .FNeckPoint = Math.Abs(.NeckPoint)
                .BNeckPoint = .NeckPoint
            End If

            If .NeckSplit = 0 Then
                .FNeckSplit = 0
                .BNeckSplit = 0
            ElseIf .NeckSplit > 0 Then
                .FNeckSplit = -.NeckSplit
                .BNeckSplit = .NeckSplit
            ElseIf .NeckSplit < 0 Then
                .FNeckSplit = Math.Abs(.NeckSplit)
                .BNeckSplit = .NeckSplit
            End If

            If .ShoulderPoint = 0 Then
                .FShoulderPoint = 0
                .BShoulderPoint = 0
            ElseIf .ShoulderPoint > 0 Then
                .FShoulderPoint = -.ShoulderPoint
                .BShoulderPoint = .ShoulderPoint
            ElseIf .ShoulderPoint < 0 Then
                .FShoulderPoint = Math.Abs(.ShoulderPoint)
                .BShoulderPoint = .ShoulderPoint
            End If
            ' The default ArmDrop lands in a field with a different name on the shell.
            .ArmDropSetting = udtDefault.ArmDrop


            .LFDartLength = udtDefault.LFDartLength
            .LBDartLength = udtDefault.LBDartLength
            .UFDartLength = udtDefault.UFDartLength
            .UBDartLength = udtDefault.UBDartLength

            .FDartPosition = udtDefault.FDartPosition

            .BDartPosition = udtDefault.BDartPosition
            .FTorsoDartPosition = udtDefault.FTorsoDartPosition
            .BTorsoDartPosition = udtDefault.BTorsoDartPosition
            ' The upper back dart count comes from BDarts.
            .UpperBackDart = udtDefault.BDarts
            .NumFTorsoDarts = udtDefault.NumFTorsoDarts
            .NumBTorsoDarts = udtDefault.NumBTorsoDarts
            .NumFWaistDarts = udtDefault.NumFWaistDarts
            .NumBWaistDarts = udtDefault.NumBWaistDarts
            .SideArmPoint = udtDefault.SideArmPoint
            .LowWaist = udtDefault.LowWaist
            .CfDrop = udtDefault.CfDrop
            .CbDrop = udtDefault.CbDrop
            .SsDrop = udtDefault.SsDrop
            .SsMove = udtDefault.SSMove
            .PantHemMove = udtDefault.PantHemMove

            .FCrotchExt = udtDefault.FCrotchExt
            .BCrotchExt = udtDefault.BCrotchExt

            ' The shell's low hip depth is taken from HipShape, not from a depth field.
            .LowHipDepth = udtDefault.HipShape
            .HipDepth = udtDefault.HipDepth
            ' Knee depth comes from ShellKneeDepth. At factory settings this equals KneeDepth
            ' because both use the same formula.
            .KneeDepth = udtDefault.ShellKneeDepth
            .KneeWidth = udtDefault.ShellKneeWidth
            .PantsFinLength = udtDefault.ShellPantLength
            .PantsHemCir = udtDefault.ShellPantHemCir
            .WildCut = udtDefault.WildCut
            .FChestLevel = udtDefault.FChestLevel
            .BChestLevel = udtDefault.BChestLevel
            .FChestWidth = udtDefault.FChestWidth
            .BChestWidth = udtDefault.BChestWidth

            ' The back neck width and height copy the front defaults, so both sides start the
            ' same.
            .FNeckWidth = udtDefault.FNeckWidth
            .FNeckHeight = udtDefault.FNeckHeight
            .BNeckWidth = udtDefault.FNeckWidth
            .BNeckHeight = udtDefault.FNeckHeight
            .FCrotchHeight = udtDefault.FCrotchHeight
            .BCrotchHeight = udtDefault.BCrotchHeight
            .FCrotchWidth = udtDefault.FCrotchWidth
            .BCrotchWidth = udtDefault.BCrotchWidth
        End With
    End Sub

End Module
