Option Explicit On

''' <summary>
''' The program's enumerations. A style code compared with a udtStyle field takes the number that
''' the style records and the designer gallery tags store; a member named …NN is NN, and 100 is the
''' code of a choice that this edition does not offer (as modConstantsPMB).
''' </summary>
Module modEnumerations

    ''' <summary>The two unit systems of udtGlobal.iUnits: 0 inches, 1 centimetres.</summary>
    Friend Enum BothUnits
        cUS = 0
        cMetric = 1
    End Enum

    ''' <summary>giGarmentType codes (the StyleOptions.GarmentType column: 1, 2, 4, 5, 6, 9); None/Invalid are no type; Collar and Accessory are the save screen's names for the accessory pieces.</summary>
    Friend Enum GarmentType
        FitGarments = 1
        Shirts = 2
        Jackets = 4
        Jumpsuits = 5
        Pants = 6
        Accessories = 9
        ''' <summary>
        ''' Invalid and None are both 0, and Accessories and Accessory are both 9, so a comparison
        ''' cannot tell either pair apart, and turning 0 or 9 back into a name can give either
        ''' member.
        ''' </summary>
        Invalid = 0
        Historic = 3
        [None] = 0
        Collar = 7
        Accessory = 9
    End Enum

    ''' <summary>
    ''' The members are listed out of numeric order, but each has an explicit value, so the order
    ''' has no effect on the codes. CL00 = 0 is also the value of an eULClosure variable that was
    ''' never assigned.
    ''' </summary>
    Friend Enum eULClosure
        CL01 = 1
        CL02 = 2
        CL10 = 10
        CL12 = 12
        CL14 = 14
        CL16 = 16
        CL100 = 100
        CL03 = 3
        CL05 = 5
        CL04 = 4
        CL00 = 0
        CL07 = 7
        CL06 = 6
        CL08 = 8
        CL09 = 9
        CL11 = 11
        CL13 = 13
        CL15 = 15
    End Enum

    ''' <summary>indexes of cmbPocket/cmbPocketWidth/cmbPocketHeight on the accessories screen (cmbPocket1, cmbPocket5).</summary>
    Friend Enum PocketNum
        Upper = 1
        Flap = 5
    End Enum

    ''' <summary>
    ''' DrawBackShoulderLine treats only eShldrDart specially: it works out and draws the back
    ''' shoulder dart with its legs. Every other value, including eShldrNoTurn and eShldrTurnToArm,
    ''' falls to Case Else and gets a plain back seam cut to the front shoulder length gdFShLth.
    ''' </summary>
    Friend Enum sBackDarts
        eHalfNoTurn = 10
        eHalfTurnToArm = 11
        eWaistDartNoTurn = 12
        eWaistDartTurnToArm = 13
        eShldrDart = 1
        eNeckDart = 2
        eShldrNoTurn = 14
        eShldrTurnToArm = 15
        ''' <summary>
        ''' Because eNoDarts is 0, a style record whose BDarts was never set reads as no back darts.
        ''' </summary>
        eNoDarts = 0
        eFullDart = 16
    End Enum

    ''' <summary>
    ''' The codes run from 1 to 19 with gaps at 9, 12, 14, 17 and 18, plus 100. With no member at 0,
    ''' an unassigned variable of this type holds a value outside the named set.
    ''' </summary>
    Friend Enum eNecklineStyle
        NK05 = 5
        NK06 = 6
        NK02 = 2
        NK08 = 8
        NK03 = 3
        NK16 = 16
        NK100 = 100
        NK10 = 10
        NK01 = 1
        NK07 = 7
        NK04 = 4
        NK13 = 13
        NK15 = 15
        NK11 = 11
        NK19 = 19
    End Enum

    ''' <summary>udtGlobal.iUnits: 0 inches, 1 centimetres (as 003/005 Settings read it).</summary>
    Friend Enum MeasureType
        ''' <summary>
        ''' BothUnits, MeasureType and enumUnits use the same numbers, 0 for inches and 1 for
        ''' metric, so udtGlobal.iUnits can be compared against any of them.
        ''' </summary>
        Centimeters = 1
        Inches = 0
    End Enum

    ''' <summary>
    ''' LoCL00 = 0 is the default value. The other codes run from 1 to 7, with 100 as well.
    ''' </summary>
    Friend Enum eLowClosure
        LoCL03 = 3
        LoCL06 = 6
        LoCL07 = 7
        LoCL100 = 100
        LoCL04 = 4
        LoCL01 = 1
        LoCL05 = 5
        LoCL02 = 2
        LoCL00 = 0
    End Enum

    ''' <summary>the designer screens, the same codes as GarmentType.</summary>
    Friend Enum mGarmentType
        Sloper = 1
        Shirt = 2
        Jacket = 4
        Jumpsuit = 5
        Pants = 6
        Accessories = 9
    End Enum

    ''' <summary>
    ''' No member is 0, so a variable left at its default matches none of these four names and
    ''' reaches only a Case Else.
    ''' </summary>
    Friend Enum eWaistLength
        Drop = 1
        Waist = 2
        WaistMidThigh = 3
        WaistHalfThigh = 4
    End Enum

    ''' <summary>
    ''' The values run consecutively from 1 to 26 in alphabetical order after None. None is 1, not
    ''' 0, so a default UserTool of 0 is neither None nor any tool.
    ''' </summary>
    Friend Enum UserTool
        [None] = 1
        AlignTool = 2
        ArcTool = 3
        Delete = 4
        FlipLeftRight = 5
        FlipUpDown = 6
        GroupPatterns = 7
        GuideLines = 8
        LineTool = 9
        MeasureAngle = 10
        MeasureDistance = 11
        MeasureLengths = 12
        MirrorLine = 13
        MovePointTool = 14
        Open = 15
        Redraw = 16
        SelectAll = 17
        SnapMidpoint = 18
        SnapSelect = 19
        Text = 20
        Trim = 21
        UngroupPattern = 22
        ZoomAll = 23
        ZoomIn = 24
        ZoomOut = 25
        ZoomWindow = 26
    End Enum

    Friend Enum eClose
        [None] = 0
        NaturalFit = 1
        BackZip = 2
        Buttonfly = 3
        FrontWrap = 4
    End Enum

    ''' <summary>
    ''' gtClassicPants, gtNightgown, gtStraightSkirt and gtRobe all equal 100, so they compare equal
    ''' to each other. Only gtSkirt (8) and gtPants (6) have values of their own.
    ''' </summary>
    Friend Enum enumPMType
        gtSkirt = 8
        gtClassicPants = 100
        gtNightgown = 100
        gtPants = 6
        gtStraightSkirt = 100
        gtRobe = 100
    End Enum

    Friend Enum eSleeveStyle
        SS01 = 1
        SS06 = 6
        SS07 = 7
        SS08 = 8
        SS09 = 9
        SS10 = 10
        SS12 = 12
        SS13 = 13
        SS15 = 15
        SS16 = 16
        SS17 = 17
        SS100 = 100
        SS11 = 11
        SS02 = 2
        SS03 = 3
        SS04 = 4
        SS05 = 5
        SS14 = 14
        SS18 = 18
    End Enum

    Friend Enum eUnits
        inch = 0
        mm = 1
    End Enum

    Friend Enum eZipperTypes
        Invisible = 1
        Separating = 2
    End Enum

    ''' <summary>
    ''' Each value from 0 to 8 has exactly one member, and eNoArm takes the default 0.
    ''' </summary>
    Friend Enum sArmhole
        eStraightArm = 5
        eSetInSleeve = 1
        eOversized = 2
        eSleeveless = 4
        eDropShoulder = 3
        eDolman = 7
        eRaglan = 6
        eKimono = 8
        eNoArm = 0
    End Enum

    Friend Enum enumCollarStyle
        RegularCollarBC = 1
        MandarinBC = 2
        MandarinTC = 3
        WMandarinTC = 4
        RegularCollarTC = 5
        WMandarinBC = 6
        Keyhole_CC = 7
    End Enum

    Friend Enum enumClosures
        Hidden = 1
        SkippedButtons = 2
        DoubleThick = 3
        Button = 4
        Centered = 5
        Lateral = 6
        Back = 7
    End Enum

    ''' <summary>
    ''' eWaistBand and PMTWaist both number their members 1 to 12 with no 0 member, so neither has a
    ''' named default.
    ''' </summary>
    Friend Enum eWaistBand
        Casing1 = 1
        FlatCasing = 2
        PullOnWaistband = 3
        Contoured = 4
        Straight30 = 5
        Tall30 = 6
        Contoured1Inch = 7
        TallContouredSummerSaleMulti = 8
        TallContouredSummerSaleOneST = 9
        ExtendTall = 10
        Minimal = 11
        Preprinted = 12
    End Enum

    Friend Enum PMTWaist
        eNoWaistband = 1
        eRibbonCasing = 2
        eWBand = 3
        eComfort = 4
        eCurved = 5
        eElasticWBand = 6
        eShorterBack = 7
        eContoured = 8
        ePantFaced = 9
        eShirred = 10
        eHook = 11
        ePlain = 12
    End Enum

    Friend Enum GSClosures
        GSClosFB0 = 1
        GSClosBB0 = 2
        GSClosButt = 3
        GSClosBBB = 4
    End Enum

    ''' <summary>
    ''' These are the same numbers as GarmentType and mGarmentType (1, 2, 4, 5, 6, 9), so a module
    ''' id can be compared directly with giGarmentType.
    ''' </summary>
    Friend Enum ModuleEnum
        idMensAccessory2D = 9
        idSloper = 1
        idSport = 2
        idJacket = 4
        idJumpsuit = 5
        idPant = 6
    End Enum

    Friend Enum eLowerWaistStyle
        LoWS100 = 100
        LoWS003 = 3
    End Enum

    Friend Enum eLClosures
        NoClosure = 0
        Drawstring = 1
        Zipper = 2
        FrontClosure = 3
        SideClosure = 4
    End Enum

    ''' <summary>
    ''' UnitedSkirt, SkirtBodice and Sleeve all equal 100 and cannot be told apart. Only bodice (2),
    ''' Blazer (4), wbDress (5) and UnitedPants (6) are distinct.
    ''' </summary>
    Friend Enum udtGarmentTypes
        bodice = 2
        wbDress = 5
        Blazer = 4
        UnitedSkirt = 100
        SkirtBodice = 100
        UnitedPants = 6
        Sleeve = 100
    End Enum

    Friend Enum ePMCUpperClosureStyle
        eSingleBreasted = 1
        eNoClosure = 0
        eZipperClosure = 2
        eCrossCrossClosure = 3
    End Enum

    Friend Enum WaistlineType
        Elastic = 1
        Contoured = 2
        Waistband = 3
        Front = 4
        Back = 5
        Facing = 6
    End Enum

    ''' <summary>udtGlobal.ProgramFlag (modConstants PMB8 … PMK8).</summary>
    Friend Enum EnumProgramFlag
        ''' <summary>
        ''' The listed order differs from the numeric order: PMT is 3, PMV is 4 and PMK is 5.
        ''' </summary>
        PMB = 1
        PMC = 2
        PMK = 5
        PMT = 3
        PMV = 4
    End Enum

    Friend Enum ClosureType
        FullBack = 1
        LeftBack = 2
        CenterBack = 3
        RightBack = 4
        PulloverStyle = 5
        [None] = 0
    End Enum

    Friend Enum Closures
        Zipper = 1
        Buttons = 2
    End Enum

    Friend Enum NecklineEnum
        fnBandcollar = 13
        fnBow = 21
        fnShawl = 11
    End Enum

    Friend Enum enumGender
        Men = 2
        Neutral = 3
    End Enum

    Friend Enum sFrontDarts
        eFVDart = 5
        eWaistDartTurnToArm = 6
        eWaistDartNoTurn = 7
        eNoDarts = 0
    End Enum

    ''' <summary>entity kinds that CADControl.GetKind returns (objLines 1, objText 7, objArcs 8, objSymbols 14); kinds the kernel has not got are 100.</summary>
    Friend Enum eObjectType
        Text = 7
        Insert = 14
        Line = 1
        Arc = 8
        ''' <summary>
        ''' Ellipse and BiarcSpline share 100, a number that none of the other kinds (1, 7, 8, 14)
        ''' uses, so a test against either matches the same value.
        ''' </summary>
        Ellipse = 100
        BiarcSpline = 100
    End Enum

    ''' <summary>giComponentFlag (TORSOFLAG 1 … LOWERFLAG 5 in modConstants).</summary>
    Friend Enum Components
        Torso = 1
        Skirt = 5
    End Enum

    Friend Enum ClosureTypes
        Zipper = 1
    End Enum

    Friend Enum GarmentTypes
        eOrdinaryMensPants = 1
        eResortPants = 2
        eRiseyPants = 3
        Bodice = 4
    End Enum

    Friend Enum ePMCNeckline
        eEdgedOnly = 1
        eBandOpeningStandBandBandFacing = 2
    End Enum

    Friend Enum eGarmentType
        Blouse = 1
        Shackets = 2
    End Enum

    Friend Enum SleeveEnum
        ''' <summary>
        ''' snNone and snSleeveless are both 0, which is also the default, so an unset sleeve field
        ''' compares equal to both.
        ''' </summary>
        snNone = 0
        snSleeveless = 0
    End Enum

    Friend Enum eHemlineSweeps
        ''' <summary>
        ''' This is the HemlineSweep number that modDrawTorso compares against as a literal 2. With
        ''' it, DrawFrontSideDarts and DrawBackSideDarts draw nothing, the torso routines take the
        ''' flared hemline branch, and the tummy-adjustment line is skipped.
        ''' </summary>
        HL02 = 2
    End Enum

    Friend Enum sSleeveStyle
        ''' <summary>
        ''' These share names with sArmhole but not its numbers: eSleeveless is 0 against 4, eRaglan
        ''' 12 against 6, eDolman 13 against 7 and eKimono 16 against 8. A value of one enum
        ''' therefore cannot stand in for the same-named member of the other.
        ''' </summary>
        eSleeveless = 0
        eDolman = 13
        eRaglan = 12
        eKimono = 16
    End Enum

    Friend Enum enumZipperType
        ''' <summary>
        ''' enumZipperType and enumZipper share four names but number three of them differently:
        ''' Invisible is 3 against 2, Lapped 4 against 3 and Separating 5 against 4. Exposed exists
        ''' only here.
        ''' </summary>
        Centered = 1
        Exposed = 2
        Invisible = 3
        Lapped = 4
        Separating = 5
    End Enum

    Friend Enum enumZipper
        Centered = 1
        Invisible = 2
        Lapped = 3
        Separating = 4
    End Enum

    Friend Enum eCollarStyle
        RevereNotched = 1
        CN19 = 19
        CN30 = 30
    End Enum

    Friend Enum eLLClosure
        CL07 = 7
        CL03 = 3
        CL06 = 6
    End Enum

    Friend Enum ePMCLiningYesNo
        eLiningYes = 1
    End Enum

    Friend Enum SleeveStyle
        StraightThreePiece = 1
    End Enum

    Friend Enum GarmentTypeIDs
        Pants = 6
    End Enum

    Friend Enum ProgramType
        Blouse = 1
    End Enum

    Friend Enum enumLining
        lined = 1
    End Enum

    Friend Enum eWaistFit
        ''' <summary>
        ''' DrawTorsoFront and DrawTorsoBack draw the straight line from the underarm to the hip
        ''' point at the hem only when all three conditions hold: WaistFit is not 3, TummyAdj is
        ''' positive and the sweep is not 2. Unfitted styles never get that line.
        ''' </summary>
        Unfitted = 3
    End Enum

    Friend Enum eBackLining
        FullClosure = 1
    End Enum

    Friend Enum eTier
        Tier4 = 4
        Tier5 = 5
    End Enum

    Friend Enum GSSleeveCuffs
        GSSleeveCuffNot = 1
    End Enum

    Friend Enum eShawlType
        OpenFront = 1
        WingCollar = 2
        NotchedCollar = 3
    End Enum

    Friend Enum sNeckline
        ''' <summary>
        ''' These neckline numbers use a separate enum from eNecklineStyle. Crew neck is 3 here, and
        ''' 20 lies outside eNecklineStyle's range.
        ''' </summary>
        eCrewNeck = 3
        eCurvedKeyHole = 20
        eSquare = 9
    End Enum

    Friend Enum sYokeSeam
        ePannel = 1
        eLatitudeON = 2
        eLatitudeOFF = 3
    End Enum

    Friend Enum CollarEnum
        clNone = 0
    End Enum

    Friend Enum ClosureEnum
        noFacing = 0
    End Enum

    ''' <summary>Reminders style and reply: Yes/No style 2; frmReminder returns 2 for Yes.</summary>
    Friend Enum ReminderButtons
        idYes = 2
    End Enum

    Friend Enum enumUnits
        Metric = 1
        Inches = 0
    End Enum

    ''' <summary>CustomBox styles (1 = OK only).</summary>
    Friend Enum MsgStatus
        ZeroStatus = 1
    End Enum

    Friend Enum enumDesignStyle
        Drawstring = 1
    End Enum

    Friend Enum eArmholeType
        ArmholeTee = 1
    End Enum

    Friend Enum ePrograms
        Skirt = 100
    End Enum

    Friend Enum eGores
        SingleSkirt = 1
    End Enum

    Friend Enum ePleat
        Form = 1
        Doll = 2
    End Enum

    Friend Enum ZipperTypes
        SeparatingFB0 = 1
    End Enum

    Friend Enum GSLwaists
        GSLWaistNotApply = 1
    End Enum

    Friend Enum GSHemlineMeas
        GSFlare = 1
    End Enum

    Friend Enum ScaleEnum
        idFullSize = 100
    End Enum

    Friend Enum enumBClosure
        Centered = 1
    End Enum

    Friend Enum eHemShapes
        HS100 = 100
    End Enum

    Friend Enum eGarmentClosure
        GAR100 = 100
    End Enum

    Friend Enum eIrregHemShape
        Shirttail = 1
    End Enum

    Friend Enum PanelStyle
        StraightCurved = 1
    End Enum

    Friend Enum PMTClosure
        eFly = 1
        eZipper = 2
        eSideZipper = 3
    End Enum

    Friend Enum eULength
        eHotPants = 1
    End Enum

    Friend Enum eGender
        Unisex = 3
    End Enum

    Friend Enum eClosure
        LapChest = 1
    End Enum

    Friend Enum sHemSweep
        eFlared = 1
    End Enum

    Friend Enum RemindersEnum
        idPrintNoSeams = 3
    End Enum

    Friend Enum Darts
        eNA = 0
    End Enum

End Module
