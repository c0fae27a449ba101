Option Explicit On

''' <summary>
''' The designer's style choices that modChangeDesignerSettings matches by name (Imports DorriVan.Enums).
''' </summary>
Module Enums

    Friend Enum enuNeckline
        Heart = 1
        Sweetheart = 2
        VNeck = 3
        Straight = 4
        OffShoulder = 5
        HalterNeck = 6
        VCurved = 7
    End Enum

    Friend Enum enuLength
        Hip = 1
        WaistLine = 2
        Knee = 3
    End Enum

    Friend Enum enuCollar
        ChineseSM = 1
        ChineseMM = 2
        ButterflyBow = 3
        Cowl = 4
    End Enum

    Friend Enum enuSleeveLength
        [Short] = 1
        Elbow = 2
        ThreeQtr = 3
        Wrist = 4
    End Enum

    Friend Enum enuBackNeckline
        Straight = 1
        VCurved = 2
    End Enum

End Module


''' <summary>
''' Program flags beyond the editions of EnumProgramFlag (Imports DorriVan.ProgramFlags); cSP, the
''' swimwear edition, is none of the editions built here.
''' </summary>
Friend Enum ProgramFlags
    cSP = 6
End Enum

''' <summary>
''' The waist fit codes of udtStyle.WaistFit (WaistFitted 1, WaistUnFitted 3 in modConstants). Declared
''' outside the modules so that it is found before the Private String fields of the same name.
''' </summary>
Friend Enum sWaistFit
    eFitted = 1
    eUnfitted = 3
End Enum
