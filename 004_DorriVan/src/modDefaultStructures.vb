Option Explicit On

''' <summary>
''' The fit defaults of one garment type (Defaults / FitDefaults records) and the shell (fitting
''' garment) settings worked out from them (modFitDefaultSettings). Lengths are in inches.
''' </summary>
Module modDefaultStructures

    ''' <summary>
    ''' Because NewDefaultSettings is a Structure, udtDefault is one value shared by the whole
    ''' assembly. Assigning it to a local variable copies every field, so edits made to that copy
    ''' never reach udtDefault until the copy is assigned back.
    ''' </summary>
    Friend udtDefault As NewDefaultSettings                 'set of structures for fit/design defaults
    ''' <summary>
    ''' udtShell is storage separate from udtDefault. Loading a new row into udtDefault leaves every
    ''' udtShell field unchanged until code assigns to it.
    ''' </summary>
    Friend udtShell As NewShellSettings                     'set of structures for the fitting shell

    ''' <summary>
    ''' One row of the Defaults (design) or FitDefaults table: eases, neck, shoulder, dart, crotch and
    ''' length settings for udtDefault.GarmentType.
    ''' </summary>
    Friend Structure NewDefaultSettings
        ''' <summary>
        ''' Before a row is loaded, every Double here is 0, every Integer is 0, each String is
        ''' Nothing and each Boolean is False. A reader cannot tell "not loaded" apart from a stored
        ''' zero.
        ''' </summary>
        Friend ArmDrop As Double
        Friend BackShoulderDartName As String
        Friend BChestLevel As Double
        Friend BChestWidth As Double
        Friend BCrotchExt As Double
        Friend BCrotchHeight As Double
        Friend BCrotchWidth As Double
        Friend BDartPosition As Double
        ''' <summary>
        ''' BDarts is an Integer code, unlike BackShoulderDartName, which holds text.
        ''' </summary>
        Friend BDarts As Integer
        Friend BNeckDepth As Double
        Friend BShoulderDartLength As Double
        Friend BTorsoDartPosition As Double
        Friend CbDrop As Double
        Friend CfDrop As Double
        Friend ChestEase As Double
        Friend CrotchEase As Double
        Friend DartWidth As Double
        Friend FChestLevel As Double
        Friend FChestWidth As Double
        Friend FCrotchExt As Double
        Friend FCrotchHeight As Double
        Friend FCrotchWidth As Double
        Friend FDartPosition As Double
        Friend FitNotes As String
        Friend FNeckDepth As Double
        Friend FNeckHeight As Double
        Friend FNeckWidth As Double
        Friend FTorsoDartPosition As Double
        Friend GarmentType As Integer
        Friend HipDepth As Double
        Friend HipEase As Double
        Friend HipShape As Double
        Friend KneeDepth As Double
        Friend LBDartLength As Double
        Friend LFDartLength As Double
        Friend LowWaist As Double
        Friend NeckPoint As Double
        ''' <summary>
        ''' NeckPoint, NeckSplit and NeckWidth have one value each here. NewShellSettings keeps both
        ''' these shared fields and separate front and back variants.
        ''' </summary>
        Friend NeckSplit As Double
        Friend NeckWidth As Double
        Friend NumBTorsoDarts As Integer
        Friend NumBWaistDarts As Integer
        Friend NumFTorsoDarts As Integer
        Friend NumFWaistDarts As Integer
        Friend PantAnkleLen As Double
        ''' <summary>
        ''' PantCrotchCut is the only Integer among the pant settings; the other pant fields are
        ''' Doubles.
        ''' </summary>
        Friend PantCrotchCut As Integer
        Friend PantHemMove As Double
        Friend PantShortsLen As Double
        ''' <summary>
        ''' These Shell fields are the only length, knee and hem settings named for the shell.
        ''' NewShellSettings stores their values under shorter names such as FinLength and
        ''' KneeWidth.
        ''' </summary>
        Friend ShellFinLength As Double
        Friend ShellKneeDepth As Double
        Friend ShellKneeWidth As Double
        Friend ShellPantHemCir As Double
        Friend ShellPantLength As Double
        Friend ShellSleeveHemCir As Double
        Friend ShellSleeveLength As Double
        Friend ShoulderHeight As Double
        Friend ShoulderLength As Double
        Friend ShoulderPoint As Double
        Friend SideArmPoint As Double
        ''' <summary>
        ''' Four sleeve length and hem pairs are kept (short, elbow, three-quarter, wrist). The
        ''' shell structure holds only one SleeveLength and one SleeveHem.
        ''' </summary>
        Friend SleeveElbowHem As Double
        Friend SleeveElbowLen As Double
        Friend SleeveShortHem As Double
        Friend SleeveShortLen As Double
        Friend SleeveThreeQtrHem As Double
        Friend SleeveThreeQtrLen As Double
        Friend SleeveWristHem As Double
        Friend SleeveWristLen As Double
        Friend SsDrop As Double
        ''' <summary>
        ''' SSMove differs from NewShellSettings.SsMove only in letter case. FieldInfo lookups by
        ''' name, as done with GetField in modDesignerOptions, are case-sensitive unless IgnoreCase
        ''' is passed, so a copy by name would not pair them.
        ''' </summary>
        Friend SSMove As Double
        Friend TummyAdj As Double
        Friend UBDartLength As Double
        Friend UFDartLength As Double
        Friend WaistEase As Double
        ''' <summary>
        ''' WildCut and ZeroEase stay False until a row sets them.
        ''' </summary>
        Friend WildCut As Boolean
        Friend ZeroEase As Boolean
    End Structure

    ''' <summary>
    ''' The fitting shell's settings, copied from udtDefault and the measurements before a shell is drafted.
    ''' </summary>
    Friend Structure NewShellSettings
        ''' <summary>
        ''' ArmDropSetting does not share a name with NewDefaultSettings.ArmDrop, so any
        ''' field-by-name copy would skip it.
        ''' </summary>
        Friend ArmDropSetting As Double
        Friend BChestLevel As Double
        Friend BChestWidth As Double
        Friend BCrotchExt As Double
        Friend BCrotchHeight As Double
        Friend BCrotchWidth As Double
        Friend BDartPosition As Double
        Friend BNeckDepth As Double
        ''' <summary>
        ''' The shell stores front and back neck heights, points, splits and widths.
        ''' NewDefaultSettings has only FNeckHeight and no back neck height.
        ''' </summary>
        Friend BNeckHeight As Double
        Friend BNeckPoint As Double
        Friend BNeckSplit As Double
        Friend BNeckWidth As Double
        Friend BShoulderPoint As Double
        Friend BTorsoDartPosition As Double
        ''' <summary>
        ''' BustDepth and BustPoint have no counterpart in NewDefaultSettings.
        ''' </summary>
        Friend BustDepth As Double
        Friend BustPoint As Double
        Friend CbDrop As Double
        Friend CfDrop As Double
        Friend ChestEase As Double
        Friend CrotchEase As Double
        Friend FChestLevel As Double
        Friend FChestWidth As Double
        Friend FCrotchExt As Double
        Friend FCrotchHeight As Double
        Friend FCrotchWidth As Double
        Friend FDartPosition As Double
        Friend FinLength As Double
        Friend FNeckDepth As Double
        Friend FNeckHeight As Double
        Friend FNeckPoint As Double
        Friend FNeckSplit As Double
        Friend FNeckWidth As Double
        Friend FShoulderPoint As Double
        Friend FTorsoDartPosition As Double
        Friend HipDepth As Double
        Friend HipEase As Double
        Friend KneeDepth As Double
        Friend KneeWidth As Double
        Friend LBDartLength As Double
        Friend LFDartLength As Double
        Friend LowHipDepth As Double
        Friend LowWaist As Double
        Friend NeckPoint As Double
        Friend NeckSplit As Double
        Friend NeckWidth As Double
        Friend NumBTorsoDarts As Integer
        Friend NumBWaistDarts As Integer
        Friend NumFTorsoDarts As Integer
        Friend NumFWaistDarts As Integer
        Friend PantHemMove As Double
        Friend PantsFinLength As Double
        Friend PantsHemCir As Double
        Friend ShoulderHeight As Double
        Friend ShoulderLength As Double
        Friend ShoulderPoint As Double
        Friend SideArmPoint As Double
        ''' <summary>
        ''' One sleeve length and one hem are held here, whichever of the four default sleeve
        ''' lengths applies.
        ''' </summary>
        Friend SleeveHem As Double
        Friend SleeveLength As Double
        Friend SsDrop As Double
        Friend SsMove As Double
        Friend UBDartLength As Double
        Friend UFDartLength As Double
        ''' <summary>
        ''' UpperBackDart is an Integer with no field of the same name in NewDefaultSettings.
        ''' </summary>
        Friend UpperBackDart As Integer
        Friend WaistEase As Double
        ''' <summary>
        ''' WildCut is the one Boolean in the shell structure, and it is False until set.
        ''' </summary>
        Friend WildCut As Boolean
    End Structure

End Module
