Option Explicit On

''' <summary>
''' The factory design settings: the style settings (udtSetting) a garment starts from when the user
''' has saved no design defaults, and the accessory sizes. Lengths are in inches; the body-fit values
''' (neck, shoulder, darts, crotch) come from the fit defaults, not from here.
''' </summary>
Module modFactorySettings

    ''' <summary>
    ''' Resets udtSetting to the factory design values: seam, hem and facing allowances, eases,
    ''' collar, lapel, sleeve, cuff, waistband, pocket, pleat and trim sizes; the body-fit values from the fit defaults.
    ''' </summary>
    Friend Sub LoadFactoryDesignDefaultSettings()

        With udtSetting
            'allowances
            .SeamAll = 0.5
            .FacingWidth = 2.5
            .HemWidth = 1.25
            .ButtonWidth = 1
            'ease
            .ChestEase = 4
            .WaistEase = 2
            .HipEase = 3
            .CrotchEase = 0.5
            .SleeveCapEase = 1
            'yokes
            .FYokeDepth = 3
            .BYokeDepth = 3
            .LYokeDepth = 4
            .SkirtYokeDepth = 4
            'collars and lapels
            .CollarBandWidth = 1.25
            .CollarBandHeight = 1
            .CollarPoint = 3
            .CollarWidth = 3
            .CollarSpread = 0
            .NotchDepth = 3
            .NotchAngle = 45
            .NotchWidth = 1.5
            .NotchPoint = 1.5
            .PeakDepth = 1
            .LapelWidth = 3
            .LapelAngle = 45
            'sleeves and cuffs
            .SleeveCuffWidth = 2.5
            .SleeveCuffLength = 9
            .SleeveHemWidth = 1
            .SleevePleatWidth = 1
            .SleeveFlare = 0
            .SleeveGathers = 0
            'waist, closures and trims
            .WaistbandWidth = 1.5
            .BeltWidth = 1.5
            .CasingWidth = 1
            .StrapWidth = 1
            .ZipperType = 1
            .RuffleWidth = 3
            .RuffleLength = 0
            .RuffleGathers = 1.5
            'pleats, godets and hems
            .PleatWidth = 2
            .SkirtPleatWidth = 2
            .KickPleatHeight = 8
            .GodetHeight = 10
            .GodetWidth = 6
            .HemFlare = 0
            .PantCuffWidth = 1.5
            'pockets
            .PktDepth = 6
            .PktOpen = 5
            .BagDepth = 8
            .LPocketHeight = 7
            .LPocketWidth = 6.5
            .UPocketHeight = 5.5
            .UPocketWidth = 5
            .UFLapHeight = 2
            .UFlapWidth = 5
            .PktHeight1 = 5.5 : .PktWidth1 = 5
            .PktHeight2 = 5.5 : .PktWidth2 = 5
            .PktHeight3 = 7 : .PktWidth3 = 6.5
            .PktHeight4 = 7 : .PktWidth4 = 6.5
            .PktHeight5 = 2 : .PktWidth5 = 5
            .PktHeight6 = 2 : .PktWidth6 = 5
            .PktHeight7 = 6 : .PktWidth7 = 6
            .PktHeight8 = 6 : .PktWidth8 = 6
            'fit: the style starts from the fit defaults (udtDefault, loaded before these)
            .ArmDropSetting = udtDefault.ArmDrop
            .BChestLevel = udtDefault.BChestLevel : .BChestWidth = udtDefault.BChestWidth : .BCrotchExt = udtDefault.BCrotchExt
            .BCrotchHeight = udtDefault.BCrotchHeight : .BCrotchWidth = udtDefault.BCrotchWidth : .BDartPosition = udtDefault.BDartPosition
            .BNeckDepth = udtDefault.BNeckDepth : .BShoulderDartLength = udtDefault.BShoulderDartLength : .BTorsoDartPosition = udtDefault.BTorsoDartPosition
            .CbDrop = udtDefault.CbDrop : .CfDrop = udtDefault.CfDrop : .DartWidth = udtDefault.DartWidth
            .FChestLevel = udtDefault.FChestLevel : .FChestWidth = udtDefault.FChestWidth : .FCrotchExt = udtDefault.FCrotchExt
            .FCrotchHeight = udtDefault.FCrotchHeight : .FCrotchWidth = udtDefault.FCrotchWidth : .FDartPosition = udtDefault.FDartPosition
            .FNeckDepth = udtDefault.FNeckDepth : .FNeckHeight = udtDefault.FNeckHeight : .FNeckWidth = udtDefault.FNeckWidth
            .FTorsoDartPosition = udtDefault.FTorsoDartPosition : .HipDepth = udtDefault.HipDepth : .HipShape = udtDefault.HipShape
            .KneeDepth = udtDefault.KneeDepth : .LBDartLength = udtDefault.LBDartLength : .LFDartLength = udtDefault.LFDartLength
            .LowWaist = udtDefault.LowWaist : .NeckPoint = udtDefault.NeckPoint : .NeckSplit = udtDefault.NeckSplit
            .NeckWidth = udtDefault.NeckWidth : .PantHemMove = udtDefault.PantHemMove : .ShoulderHeight = udtDefault.ShoulderHeight
            .ShoulderLength = udtDefault.ShoulderLength : .ShoulderPoint = udtDefault.ShoulderPoint : .SideArmPoint = udtDefault.SideArmPoint
            .SsDrop = udtDefault.SsDrop : .SSMove = udtDefault.SSMove : .TummyAdj = udtDefault.TummyAdj
            .UBDartLength = udtDefault.UBDartLength : .UFDartLength = udtDefault.UFDartLength
        End With

    End Sub

    ''' <summary>
    ''' The accessory sizes a new accessory starts from (udtAccess), with every size shown.
    ''' </summary>
    Friend Sub AccessoriesFactorySettings()

        With udtAccess
            .Height = 12
            .Length = 14
            .Width = 4
            .Diameter = 8
            .Depth = 4
            .Circum = 22
            .OpenHeight = 10
            .OpenWidth = 12
            .HandleLength = 24
            .bHeight = True
            .bLength = True
            .bWidth = True
            .bDiameter = True
            .bDepth = True
            .bCircum = True
            .bOpenHeight = True
            .bOpenWidth = True
        End With
        With udtSetting
            .SeamAll = 0.5
            .PktHeight1 = 5.5 : .PktWidth1 = 5
            .PktHeight5 = 2 : .PktWidth5 = 5
        End With

    End Sub

End Module
