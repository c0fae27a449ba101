''' <summary>
''' Shared integer codes and a few HTML snippets for the whole program. Fields store these codes,
''' and other modules compare their fields against these names. Most groups restart at 0 or 1, so
''' the same small number means different things in different groups, and a value only makes sense
''' once you know which field holds it. The value 100 is shared by every item marked "not in list"
''' or "not in dictionary", so any test for one of them also matches all the others. The second
''' region only renames constants from the first region, so changing a source value also changes its
''' alias.
''' </summary>
Module modConstants

#Region "NEW STUFF"

    ''' <summary>
    ''' iSummary, iDefaults and iDimensions are the consecutive values 1 to 3, so iDimensions is the
    ''' highest code in this trio.
    ''' </summary>
    Friend Const iSummary As Integer = 1
    Friend Const iDefaults As Integer = 2
    Friend Const iDimensions As Integer = 3

    ' garment types (CATALOGS are defined by GD for Graphic Designs
    Friend Const gtSloper As Integer = 1
    ''' <summary>
    ''' Garment types run 1 to 12, skip 13, then continue with 14 and 15, so a loop over type
    ''' numbers finds no constant for 13.
    ''' </summary>
    Friend Const gtTop As Integer = 2
    Friend Const gtDress As Integer = 3
    Friend Const gtJacket As Integer = 4
    Friend Const gtJumpsuit As Integer = 5
    Friend Const gtPants As Integer = 6
    Friend Const gtSheath As Integer = 7
    Friend Const gtSkirt As Integer = 8
    Friend Const gtAccessories As Integer = 9
    Friend Const gtFoundation As Integer = 10
    Friend Const gtActivewear As Integer = 11
    Friend Const gtSwimwear As Integer = 12
    Friend Const gtHistoric As Integer = 14
    Friend Const gtCollections As Integer = 15
    ''' <summary>
    ''' gtToddlers and gtInfants both equal 100, the same value as LBackButton, PAJAMA and every
    ''' other 100 code, so they cannot be told apart by value.
    ''' </summary>
    Friend Const gtToddlers As Integer = 100 'Constants too long
    Friend Const gtInfants As Integer = 100 'Constants too long

    ''' <summary>
    ''' The interface codes start at 0, the default value of an unset Integer, so a variable that is
    ''' never assigned reads as giInterfaceDesigner.
    ''' </summary>
    Friend Const giInterfaceDesigner As Integer = 0
    Friend Const giInterfaceClassic As Integer = 1

    ' garment codes
    Friend Const PMB8 As Integer = 1
    ''' <summary>
    ''' The garment codes run 1 to 11 without gaps and are declared in value order.
    ''' </summary>
    Friend Const PMC8 As Integer = 2
    Friend Const PMT8 As Integer = 3
    Friend Const PMV8 As Integer = 4
    Friend Const PMK8 As Integer = 5
    Friend Const WTD8 As Integer = 6
    Friend Const WLB8 As Integer = 7
    Friend Const CLB8 As Integer = 8
    Friend Const MLB8 As Integer = 9
    Friend Const BLB8 As Integer = 10
    Friend Const KLB8 As Integer = 11

    ' reminders
    Friend Const remSaveFiles As Integer = 1
    ''' <summary>
    ''' Reminder codes run 1 to 16; the five numbered reminders take 12 to 16.
    ''' </summary>
    Friend Const remReviewSummary As Integer = 2
    Friend Const remSeams As Integer = 3
    Friend Const remReviewGuideSheet As Integer = 4
    Friend Const remSetFitDefaults As Integer = 5
    Friend Const remAddNotes As Integer = 6
    Friend Const remCheckUpdates As Integer = 7
    Friend Const remPrintMarks As Integer = 8
    Friend Const remPrintPDF As Integer = 9
    Friend Const remTakeMeas As Integer = 10
    Friend Const remNewCollections As Integer = 11
    Friend Const remReminder1 As Integer = 12
    Friend Const remReminder2 As Integer = 13
    Friend Const remReminder3 As Integer = 14
    Friend Const remReminder4 As Integer = 15
    Friend Const remReminder5 As Integer = 16

    ''' <summary>
    ''' These codes start at 0, not 1, so remShowDefaults (1) equals remSaveFiles (1) as a number; a
    ''' variable must be known to hold one set or the other.
    ''' </summary>
    Friend Const remShowSave As Integer = 0
    Friend Const remShowDefaults As Integer = 1
    Friend Const remShowMeasures As Integer = 2
    Friend Const remShowGarments As Integer = 3

    ''' <summary>
    ''' Message codes 1 to 4, numbered on their own.
    ''' </summary>
    Friend Const msgFullScreen As Integer = 1
    Friend Const msgTouchMode As Integer = 2
    Friend Const msgSketches As Integer = 3
    Friend Const msgShowMe As Integer = 4

    ' smart optimize styles or blocks
    Friend Const smWelcome As Integer = 1
    ''' <summary>
    ''' Codes 1 to 5, consecutive and in declaration order.
    ''' </summary>
    Friend Const smTechSupport As Integer = 2
    Friend Const smMeasure As Integer = 3
    Friend Const smMeasSupport As Integer = 4
    Friend Const smTroubleshooting As Integer = 5

    ' designer education cards
    Friend Const giFront As Integer = 1
    ''' <summary>
    ''' giFront and giBack are 1 and 2, the same numbers as giInterfaceClassic and
    ''' giInterfaceDesigner + 2 respectively, despite the shared prefix.
    ''' </summary>
    Friend Const giBack As Integer = 2

    ' welcome sequences
    Friend Const welMeasure As Integer = 1
    ''' <summary>
    ''' Welcome sequence codes 1 to 6, consecutive.
    ''' </summary>
    Friend Const welSE As Integer = 2
    Friend Const welOpenEdit As Integer = 3
    Friend Const welWildStyles As Integer = 4
    Friend Const welPE As Integer = 5
    Friend Const welYC As Integer = 6

    ' PM4 constants previously in Module3 Declarations
    Friend Const BodySideLeft As Integer = 0
    ''' <summary>
    ''' BodySideLeft is 0, so an unset side variable reads as left.
    ''' </summary>
    Friend Const BodySideRight As Integer = 1

    ''' <summary>
    ''' Output actions 1 to 4: two for patterns, then two for the summary.
    ''' </summary>
    Friend Const conPrintPatterns As Integer = 1
    Friend Const conSavePatterns As Integer = 2
    Friend Const conSaveSummary As Integer = 3
    Friend Const conPrintSummary As Integer = 4

    ''' <summary>
    ''' These line styles are neither consecutive nor declared in value order (9, 18, 41, 26, 13);
    ''' each is used exactly as written, and changing one changes every place that passes it.
    ''' </summary>
    Friend Const LineDotted As Integer = 9
    Friend Const LineDashed As Integer = 18
    Friend Const LineDotDash As Integer = 41
    Friend Const LineDashed3 As Integer = 26
    Friend Const LineSolidDashed As Integer = 13

    ' stretch types
    Friend Const stNoStretch As Integer = 0
    ''' <summary>
    ''' Stretch codes run 0 to 8; stNoStretch is 0, so an unset stretch variable reads as no
    ''' stretch.
    ''' </summary>
    Friend Const stWoven As Integer = 1
    Friend Const stStable As Integer = 2
    Friend Const stModerate As Integer = 3
    Friend Const stStretchy As Integer = 4
    Friend Const stSuper As Integer = 5
    Friend Const stTwoWay As Integer = 6
    Friend Const stFourWay As Integer = 7
    Friend Const stRib As Integer = 8

    ' window setup for CAD windows
    Friend Const sw_Minimized As Integer = 1
    ''' <summary>
    ''' sw_Normal (0) is declared after sw_Minimized (1); being 0, it is also what an unset
    ''' window-state variable holds.
    ''' </summary>
    Friend Const sw_Normal As Integer = 0
    Friend Const sw_Maximized As Integer = 2
    Friend Const SW_SHOWDEFAULT As Integer = 10

    'Generic mathematical constants
    Friend Const PI As Double = 3.14159265358979#
    Friend Const Epsilon As Double = 0.005

    ' Message Dialog responses
    Friend Const MsgBoxOk As Integer = 1
    ''' <summary>
    ''' Button-set codes and response codes share the numbers 1 to 3 in a different order: MsgYes
    ''' (2) equals MsgBoxYesNo and MsgNo (1) equals MsgBoxOk, so never compare a response with a
    ''' button-set constant.
    ''' </summary>
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1
    Friend Const MsgCancel As Integer = 3

    'PM Pattern Maker
    'GA Graphics
    'FD Fit Display
    Friend Const objArcs As Integer = 8
    ''' <summary>
    ''' Object codes are neither consecutive nor in value order: 1, 2, 3, 4, 7, 8 and 14, plus 102
    ''' and 103 for the parabola and specs entries.
    ''' </summary>
    Friend Const objCircles As Integer = 3
    Friend Const objParabola As Integer = 102
    Friend Const objLines As Integer = 1
    Friend Const objPoints As Integer = 2
    Friend Const objRectangles As Integer = 4
    Friend Const objText As Integer = 7
    Friend Const objSymbols As Integer = 14
    Friend Const objSpecs As Integer = 103
    ''' <summary>
    ''' Each XIndex constant equals its own suffix (XIndex3 is 3), so an expression like XIndex0 + 2
    ''' gives the same value as XIndex2.
    ''' </summary>
    Friend Const XIndex0 As Integer = 0
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5

    ''' <summary>
    ''' Figure Constants
    ''' </summary>

    Friend Const figWomen As Integer = 0
    ''' <summary>
    ''' Figure codes 0 to 4; figWomen is 0, so an unset figure variable reads as women.
    ''' </summary>
    Friend Const figMen As Integer = 1
    Friend Const figChildren As Integer = 2
    Friend Const figBoy As Integer = 3
    Friend Const figGirl As Integer = 4

    ''' <summary>
    ''' Body Measures 'Used in list
    ''' </summary>
    Friend Const mChest As Integer = 1
    ''' <summary>
    ''' Only the first eleven measures (1 to 11) have their own numbers; the fifteen measures from
    ''' mCf to mShWrist all equal 100 and cannot be told apart by value.
    ''' </summary>
    Friend Const mCb As Integer = 2
    Friend Const mBWidth As Integer = 3
    Friend Const mNeck As Integer = 4
    Friend Const mWaist As Integer = 5
    Friend Const mHip As Integer = 6
    Friend Const mCrotchLength As Integer = 7
    Friend Const mBicep As Integer = 8
    Friend Const mHeight As Integer = 9
    Friend Const mWeight As Integer = 10
    Friend Const mSeated As Integer = 11
    Friend Const mCf As Integer = 100 'Not in list 
    Friend Const mFWidth As Integer = 100 'Not in list 
    Friend Const mFSlope As Integer = 100 'Not in list 
    Friend Const mShlth As Integer = 100 'Not in list 
    Friend Const mBSlope As Integer = 100 'Not in list 
    Friend Const mHipDepth As Integer = 100 'Not in list 
    Friend Const mBraSize As Integer = 100 'Not in list 
    Friend Const mBraBust As Integer = 100 'Not in list 
    Friend Const mBraBustPt As Integer = 100 'Not in list 
    Friend Const mBustDepth As Integer = 100 'Not in list 
    Friend Const mBustPt As Integer = 100 'Not in list 
    Friend Const mBustMound As Integer = 100 'Not in list 
    Friend Const mBustCurve As Integer = 100 'Not in list 
    Friend Const mBustRadius As Integer = 100 'Not in list 
    Friend Const mShWrist As Integer = 100 'Not in list 

    ' tutorials
    ' constant name must start with form
    Friend Const formMeasure As Integer = 10
    ''' <summary>
    ''' Tutorial codes run 10 to 18, so they never overlap the form codes 1 to 5 declared next.
    ''' </summary>
    Friend Const formAll As Integer = 11
    Friend Const formImport As Integer = 12
    Friend Const formClient As Integer = 13
    Friend Const formSaveStyle As Integer = 14
    Friend Const formOpenStyle As Integer = 15
    Friend Const formDefaults As Integer = 16
    Friend Const formCatalog As Integer = 17
    Friend Const formYardage As Integer = 18

    ' forms
    Friend Const formSlopers As Integer = 1
    ''' <summary>
    ''' Form codes 1 to 5, below the tutorial range.
    ''' </summary>
    Friend Const formShirts As Integer = 2
    Friend Const formJackets As Integer = 3
    Friend Const formJumpsuits As Integer = 4
    Friend Const formPants As Integer = 5

    ' flags
    Friend Const TORSOFLAG As Integer = 1
    ''' <summary>
    ''' The flags are consecutive integers, not bit values, so they cannot be combined with Or:
    ''' TORSOFLAG Or COLLARFLAG gives 3, which is SLEEVEFLAG.
    ''' </summary>
    Friend Const COLLARFLAG As Integer = 2
    Friend Const SLEEVEFLAG As Integer = 3
    Friend Const POCKETFLAG As Integer = 4
    Friend Const LOWERFLAG As Integer = 5
    Friend Const DEFAULTSFLAG As Integer = 6

    ''' <summary>
    ''' Cut codes 1 to 3; SlimCut through BootCut further down reuse 1 to 5, so SlackCut and SlimCut
    ''' are both 1.
    ''' </summary>
    Friend Const SlackCut As Integer = 1
    Friend Const TrousersCut As Integer = 2
    Friend Const JeansCut As Integer = 3

    ' Dart Types for FRONT
    Friend Const FNoDart As Integer = 0
    ''' <summary>
    ''' Front dart codes 0 to 4; FNoDart is 0, so an unset front dart variable means no dart.
    ''' </summary>
    Friend Const UShoulderGored As Integer = 1
    Friend Const UArmGored As Integer = 2
    Friend Const UNeckGored As Integer = 3
    Friend Const UCenterGored As Integer = 4

    ' Dart Types for BACK
    Friend Const BNoDart As Integer = 0
    ''' <summary>
    ''' Back dart codes 0 to 9; BNoDart is 0, matching FNoDart.
    ''' </summary>
    Friend Const BShoulderDart As Integer = 1
    Friend Const BNeckDart As Integer = 2
    Friend Const BArmscyeDart As Integer = 3
    Friend Const BCenterDart As Integer = 4
    Friend Const BShoulderGored As Integer = 5
    Friend Const BArmGored As Integer = 6
    Friend Const BArmscyeUnsewn As Integer = 7
    Friend Const BBackVent As Integer = 8
    Friend Const BActionPleat As Integer = 9

    ''' <summary>
    ''' Arm styles 1 to 8, consecutive and in declaration order.
    ''' </summary>
    Friend Const ClassicArm As Integer = 1
    Friend Const CasualArm As Integer = 2
    Friend Const TShirtArm As Integer = 3
    Friend Const SleevelessArm As Integer = 4
    Friend Const StraightArm As Integer = 5
    Friend Const RaglanArm As Integer = 6
    Friend Const DolmanArm As Integer = 7
    Friend Const KimonoArm As Integer = 8

    ''' <summary>
    ''' Front closure codes cover 0 to 14 and 16, with none for 15; DiagonalClosure (12) is declared
    ''' before SideButton (11), so declaration order is not value order.
    ''' </summary>
    Friend Const NoClosure As Integer = 0
    Friend Const SingleBreasted As Integer = 1
    Friend Const DoubleBreasted As Integer = 2
    Friend Const FrontZipper As Integer = 3
    Friend Const ButtonPlacket As Integer = 4
    Friend Const HiddenPlacket As Integer = 5
    Friend Const LBackZipper As Integer = 6
    Friend Const SideZipper As Integer = 7
    Friend Const ZipperFly As Integer = 8
    Friend Const ButtonFly As Integer = 9
    Friend Const SurpliceClosure As Integer = 10
    Friend Const DiagonalClosure As Integer = 12
    Friend Const SideButton As Integer = 11
    Friend Const SideGusset As Integer = 13
    Friend Const FrontOpening As Integer = 14
    Friend Const BandClosure As Integer = 16
    ''' <summary>
    ''' LBackButton is 100, so it matches every other "not in list" constant.
    ''' </summary>
    Friend Const LBackButton As Integer = 100 'Not in list

    ''' <summary>
    ''' Back closures are numbered on their own from 1, so BBackZipper (1) equals SingleBreasted (1)
    ''' in the front group.
    ''' </summary>
    Friend Const BBackZipper As Integer = 1
    Friend Const BGusset As Integer = 2
    Friend Const BPlacket As Integer = 3 'Not yet implemented
    Friend Const BOverlap As Integer = 4 'Not yet implemented
    Friend Const BackOpening As Integer = 5
    Friend Const BackHooks As Integer = 6
    Friend Const BLaceClosure As Integer = 7

    ''' <summary>
    ''' Front necklines run 1 to 19 without gaps.
    ''' </summary>
    Friend Const JewelNeck As Integer = 1
    Friend Const JeweledVeeNeck As Integer = 2
    Friend Const CrewNeck As Integer = 3
    Friend Const ScoopNeck As Integer = 4
    Friend Const VNeck As Integer = 5
    Friend Const CurvedVeeNeck As Integer = 6
    Friend Const BoatNeck As Integer = 7
    Friend Const VeeBoatNeck As Integer = 8
    Friend Const SquareNeck As Integer = 9
    Friend Const LapelNeck As Integer = 10
    Friend Const ShawlNeck As Integer = 11
    Friend Const SurpliceNeck As Integer = 12
    Friend Const BandNeck As Integer = 13
    Friend Const DiagonalNeck As Integer = 14
    Friend Const ShelleyNeck As Integer = 15
    Friend Const GatheredNeck As Integer = 16
    Friend Const TajNeck As Integer = 17
    Friend Const TunicNeck As Integer = 18
    Friend Const PlungeNeck As Integer = 19

    ''' <summary>
    ''' Back necklines 1 to 7, numbered apart from the front necklines.
    ''' </summary>
    Friend Const BJewelNeck As Integer = 1
    Friend Const BScoopNeck As Integer = 2
    Friend Const BVNeck As Integer = 3
    Friend Const BCurvedVeeNeck As Integer = 4
    Friend Const BSquareNeck As Integer = 5
    Friend Const BBoatNeck As Integer = 6
    Friend Const BCrewNeck As Integer = 7
    ''' <summary>
    ''' BTunicNeck is 1, the same as BJewelNeck, so a test for either one also matches the other.
    ''' </summary>
    Friend Const BTunicNeck As Integer = 1

    ''' <summary>
    ''' Facing codes 0 to 3; an unset facing variable reads as NoNeckFacing.
    ''' </summary>
    Friend Const NoNeckFacing As Integer = 0
    Friend Const NeckFacing As Integer = 1
    Friend Const NeckFacingSlit As Integer = 2
    Friend Const NeckBinding As Integer = 3

    ''' <summary>
    ''' Sleeve codes 1 to 18 are distinct and consecutive; the sleeves after MockTwoPcSlv all share
    ''' 100.
    ''' </summary>
    Friend Const FacingSlv As Integer = 1
    Friend Const SetInSlv As Integer = 2
    Friend Const BellSlv As Integer = 3
    Friend Const BishopSlv As Integer = 4
    Friend Const SplitSlv As Integer = 5
    Friend Const CapSlv As Integer = 6
    Friend Const ShortCapSlv As Integer = 7
    Friend Const PleatedSlv As Integer = 8
    Friend Const TwoPieceSlv As Integer = 9
    Friend Const OverarmSeamSlv As Integer = 10
    Friend Const OversizedSlv As Integer = 11
    Friend Const RaglanSlv As Integer = 12
    Friend Const DolmanSlv As Integer = 13
    Friend Const DartedSplitSlv As Integer = 14
    Friend Const BindingSlv As Integer = 15
    Friend Const KimonoSlv As Integer = 16
    Friend Const CenterPlacketSlv As Integer = 17
    Friend Const MockTwoPcSlv As Integer = 18
    ''' <summary>
    ''' From here to CircularSlv, every sleeve equals 100, so a Select Case on a sleeve value runs
    ''' the first branch that names any of them.
    ''' </summary>
    Friend Const TwoPcCurvedSlv As Integer = 100 'Not in dictionary
    Friend Const ThreePcCurvedSlv As Integer = 100 'Not in dictionary
    Friend Const SlitSlv As Integer = 100 'Not in dictionary
    Friend Const ShortFlangeSlv As Integer = 100 'Not in dictionary
    Friend Const ShirredSlv As Integer = 100 'Not in dictionary
    Friend Const RuffleSlv As Integer = 100 'Not in dictionary
    Friend Const RuchedSlv As Integer = 100 'Not in dictionary
    Friend Const PuffSlv As Integer = 100 'Not in dictionary
    Friend Const PuffedCapSlv As Integer = 100 'Not in dictionary
    Friend Const PleatedCuffs As Integer = 100 'Not in dictionary
    Friend Const PetalSlv As Integer = 100 'Not in dictionary
    Friend Const PetalCuffs As Integer = 100 'Not in dictionary
    Friend Const OffsetFlounceCuffs As Integer = 100 'Not in dictionary
    Friend Const OffsetCircleSlv As Integer = 100 'Not in dictionary
    Friend Const LegOMuttonSlv As Integer = 100 'Not in dictionary
    Friend Const LanternSlv As Integer = 100 'Not in dictionary
    Friend Const KnitCuffs As Integer = 100 'Not in dictionary
    Friend Const JulietSlv As Integer = 100 'Not in dictionary
    Friend Const JulietPointedSlv As Integer = 100 'Not in dictionary
    Friend Const HandkerchiefCuffs As Integer = 100 'Not in dictionary
    Friend Const HalfCircleSlv As Integer = 100 'Not in dictionary
    Friend Const FlaredGoredSlv As Integer = 100 'Not in dictionary
    Friend Const FlangeSlv As Integer = 100 'Not in dictionary
    Friend Const FitFlareSlv As Integer = 100 'Not in dictionary
    Friend Const DartedCapSlv As Integer = 100 'Not in dictionary
    Friend Const CutOnCapSlv As Integer = 100 'Not in dictionary
    Friend Const CowlSlv As Integer = 100 'Not in dictionary
    Friend Const OffShoulderSlv As Integer = 100 'Not in dictionary
    Friend Const DrapedSlv As Integer = 100 'Not in dictionary
    Friend Const FullOffShoulderSlv As Integer = 100 'Not in dictionary
    Friend Const CapeSlv As Integer = 100 'Not in dictionary
    Friend Const ShapedTwoPcSlv As Integer = 100 'Not in dictionary
    Friend Const CaftanSlv As Integer = 100 'Not in dictionary
    Friend Const CircularSlv As Integer = 100 'Not in dictionary

    ''' <summary>
    ''' Cuff codes cover 1 to 17 without gaps, but MockFrenchCuffs (8) is declared after TabCuffs
    ''' (9) and RibCuffs (10).
    ''' </summary>
    Friend Const BarrelCuffs As Integer = 1
    Friend Const FrenchCuffs As Integer = 2
    Friend Const BandCuffs As Integer = 3
    Friend Const WesternCuffs As Integer = 4
    Friend Const RollUpCuffs As Integer = 5
    Friend Const WingCuffs As Integer = 6
    Friend Const AngledCuffs As Integer = 7
    Friend Const TabCuffs As Integer = 9
    Friend Const RibCuffs As Integer = 10
    Friend Const MockFrenchCuffs As Integer = 8
    Friend Const ShirtCuffs As Integer = 11
    Friend Const CasingCuffs As Integer = 12
    Friend Const BindingCuffs As Integer = 13
    Friend Const FacingCuffs As Integer = 14
    Friend Const RuffleCuffs As Integer = 15
    Friend Const FlounceCuffs As Integer = 16
    Friend Const FacedZipperCuffs As Integer = 17 'Space for moved cuffs
    ''' <summary>
    ''' TieCuffs and StandOutCuffs are 100 and equal every other "not in dictionary" value.
    ''' </summary>
    Friend Const TieCuffs As Integer = 100 'Not in dictionary
    Friend Const StandOutCuffs As Integer = 100 'Not in dictionary

    ''' <summary>
    ''' Collar codes run 1 to 30 here and continue 31 to 36 below, so a new collar takes 37.
    ''' </summary>
    Friend Const ConvertibleCol As Integer = 1
    Friend Const ShirtCol As Integer = 2
    Friend Const SportCol As Integer = 3
    Friend Const MandarinCol As Integer = 4
    Friend Const BandCol As Integer = 5
    Friend Const NehruCol As Integer = 6
    Friend Const WingTipCol As Integer = 7
    Friend Const KnitBandCol As Integer = 8
    Friend Const TurtleNeckCol As Integer = 9
    Friend Const TabCol As Integer = 10
    Friend Const RibbingCol As Integer = 11
    Friend Const FittedHoodCol As Integer = 12
    Friend Const VNeckCol As Integer = 13
    Friend Const SailorCol As Integer = 14
    Friend Const SailorInsetCol As Integer = 15
    Friend Const ItalianCol As Integer = 16
    Friend Const MockCowlCol As Integer = 17
    Friend Const NotchedCol As Integer = 18
    Friend Const RevereCol As Integer = 19
    Friend Const ShawlCol As Integer = 20
    Friend Const StandFallCol As Integer = 21
    Friend Const BoatNeckCol As Integer = 22
    Friend Const BindingCol As Integer = 23
    Friend Const VeeRibbingCol As Integer = 24
    Friend Const CrossOverCol As Integer = 25
    Friend Const DressShirtCol As Integer = 26
    Friend Const SportHoodCol As Integer = 27
    Friend Const HenleyCol As Integer = 28
    Friend Const MockTurtleneckCol As Integer = 29
    Friend Const FlatCol As Integer = 30

    ''' <summary>
    ''' These continue the collar numbering straight on from FlatCol (30).
    ''' </summary>
    Friend Const VeeNotchedCol As Integer = 31
    Friend Const VeeStarCol As Integer = 32
    Friend Const VeeWingCol As Integer = 33
    Friend Const VeeCloverCol As Integer = 34
    Friend Const CutOnBandCol As Integer = 35
    Friend Const ShapedHoodCol As Integer = 36

    ' lapel styles
    Friend Const Collarless As Integer = 0
    ''' <summary>
    ''' Lapel styles 0 to 3; Collarless is 0, so an unset lapel variable means no lapel.
    ''' </summary>
    Friend Const TraditionalLapel As Integer = 1
    Friend Const PeakedLapel As Integer = 2
    Friend Const SquaredLapel As Integer = 3

    ' notch styles
    Friend Const StraightNotch As Integer = 1
    ''' <summary>
    ''' Notch styles 1 and 2.
    ''' </summary>
    Friend Const CloverNotch As Integer = 2

    ' lengths
    Friend Const NoWaistline As Integer = 0
    ''' <summary>
    ''' Length codes 0 to 4; an unset variable reads as NoWaistline.
    ''' </summary>
    Friend Const WaistLength As Integer = 1
    Friend Const EmpireLength As Integer = 2
    Friend Const MidriffLength As Integer = 3
    Friend Const DropLength As Integer = 4

    ' pant cut
    Friend Const SlimCut As Integer = 1
    ''' <summary>
    ''' Pant cuts 1 to 5 overlap the SlackCut group's 1 to 3, so the field that holds a value
    ''' decides which meaning applies.
    ''' </summary>
    Friend Const TaperedCut As Integer = 2
    Friend Const FlaredCut As Integer = 3
    Friend Const StraightCut As Integer = 4
    Friend Const BootCut As Integer = 5

    ' waist treatments
    Friend Const Waistband As Integer = 1
    ''' <summary>
    ''' Waist treatments 1 to 11, consecutive.
    ''' </summary>
    Friend Const WaistFacing As Integer = 2
    Friend Const WaistCasing As Integer = 3
    Friend Const WaistElasticBack As Integer = 4
    Friend Const WaistElasticFront As Integer = 5
    Friend Const WaistContoured As Integer = 6
    Friend Const WaistDrawstring As Integer = 7
    Friend Const WaistRibbing As Integer = 8
    Friend Const WaistBuckle As Integer = 9
    Friend Const WaistSuspenders As Integer = 10
    Friend Const WaistCurved As Integer = 11

    'waist shapes
    Friend Const WaistFitted As Integer = 1
    ''' <summary>
    ''' Waist shapes 1 to 3.
    ''' </summary>
    Friend Const WaistSemiFitted As Integer = 2
    Friend Const WaistUnFitted As Integer = 3

    ' yoke seams
    Friend Const YokeSeamChest As Integer = 1
    ''' <summary>
    ''' YokeSeamArmscye (3) is declared before YokeSeamShoulder (2); the values still cover 1 to 5
    ''' without gaps.
    ''' </summary>
    Friend Const YokeSeamArmscye As Integer = 3
    Friend Const YokeSeamShoulder As Integer = 2
    Friend Const YokeSeamNeck As Integer = 4
    Friend Const YokeSeamTuxedo As Integer = 5

    ' yoke styles
    Friend Const YokeStyleStraight As Integer = 1
    ''' <summary>
    ''' Yoke styles 1 to 4, consecutive.
    ''' </summary>
    Friend Const YokeStyleCurved As Integer = 2
    Friend Const YokeStyleVee As Integer = 3
    Friend Const YokeStyleWestern As Integer = 4

    ' jacket hem treatments; jumpsuit hems include pants
    Friend Const HemStraight As Integer = 1
    ''' <summary>
    ''' Hem shapes 1 to 6 have their own numbers; the five after HemCurved are all 100.
    ''' </summary>
    Friend Const HemShirtTail As Integer = 2
    Friend Const HemWeskit As Integer = 3
    Friend Const HemRoundFront As Integer = 4
    Friend Const HemRoundSide As Integer = 5
    Friend Const HemCurved As Integer = 6
    Friend Const HemVFront As Integer = 100 'Not in dictionary
    Friend Const HemVBack As Integer = 100 'Not in dictionary
    Friend Const HemHighLow As Integer = 100 'Not in dictionary
    Friend Const HemTapered As Integer = 100 'Not in dictionary
    Friend Const HemVSide As Integer = 100 'Not in dictionary

    ' pant hem treatments
    Friend Const PantHemStirrups As Integer = 1
    ''' <summary>
    ''' Pant hems 1 to 5, consecutive.
    ''' </summary>
    Friend Const PantHemBand As Integer = 2
    Friend Const PantHemCuffs As Integer = 3
    Friend Const PantHemRibbing As Integer = 4
    Friend Const PantHemCasing As Integer = 5

    ' skirt hem treatments; none included in band style
    Friend Const SkirtHemNone As Integer = 0
    ''' <summary>
    ''' The skirt hem codes use 0, 2 and 4 and leave 1 and 3 free; HemFlared (2) equals
    ''' SkirtHemBand, and HemGores is 3.
    ''' </summary>
    Friend Const SkirtHemBand As Integer = 2
    Friend Const SkirtHemRibbing As Integer = 4
    Friend Const HemFlared As Integer = 2
    Friend Const HemGores As Integer = 3

    ' shawl lapel notch styles; steek centerfront seam
    Friend Const ShawlVNotch As Integer = 1
    ''' <summary>
    ''' Shawl notches 1 to 3.
    ''' </summary>
    Friend Const ShawlSquareNotch As Integer = 2
    Friend Const ShawlRoundNotch As Integer = 3

    ' pocket types (starts with pocket type + height)
    Friend Const pktZipPouch As Integer = 1
    ''' <summary>
    ''' Pocket codes cover 1 to 10, but pktWestern (6) and pktSlash (8) are declared after the
    ''' next-higher code.
    ''' </summary>
    Friend Const pktWelt As Integer = 2
    Friend Const pktInseam As Integer = 3
    Friend Const pktControl As Integer = 4
    Friend Const pktTrouser As Integer = 5
    Friend Const pktScoop As Integer = 7
    Friend Const pktWestern As Integer = 6
    Friend Const pktJeans As Integer = 9
    Friend Const pktSlash As Integer = 8
    Friend Const pktFrontHip As Integer = 10

    ' pant lengths
    Friend Const PantLenShorts As Integer = 1
    ''' <summary>
    ''' Pant lengths 1 to 5, from shortest to ankle in declaration order.
    ''' </summary>
    Friend Const PantLenBermuda As Integer = 2
    Friend Const PantLenKnee As Integer = 3
    Friend Const PantLenCapri As Integer = 4
    Friend Const PantLenAnkle As Integer = 5

    ' pant pleat types
    Friend Const CfPleat As Integer = 1
    ''' <summary>
    ''' Pleat codes 1 to 5, consecutive.
    ''' </summary>
    Friend Const CbPleat As Integer = 2
    Friend Const SsPleat As Integer = 3
    Friend Const FKickPleat As Integer = 4
    Friend Const BKickPleat As Integer = 5

    ' sleeve lengths
    Friend Const SlvLenShort As Integer = 1
    ''' <summary>
    ''' Sleeve lengths 1 to 4.
    ''' </summary>
    Friend Const SlvLenElbow As Integer = 2
    Friend Const SlvLenThreeQtr As Integer = 3
    Friend Const SlvLenWrist As Integer = 4

    ' sleeve attachment types
    Friend Const slvSeamTapered As Integer = 1
    ''' <summary>
    ''' Attachment codes use 1 to 4 and 7 to 9; 5 and 6 are unassigned.
    ''' </summary>
    Friend Const slvSeamStraight As Integer = 2
    Friend Const slvSeamCurved As Integer = 3
    Friend Const slvSeamFlared As Integer = 4
    Friend Const slvSeamCutOn As Integer = 7
    Friend Const slvSeamSewnOn As Integer = 8
    Friend Const slvSeamPinnedOn As Integer = 9

    ' sleeve hem treatments
    Friend Const slvHemStraight As Integer = 1
    ''' <summary>
    ''' Sleeve hem treatments 1 to 7; conStraight to conWing further down number hem shapes
    ''' differently, for example conGathered is 2 where slvHemGathered is 3.
    ''' </summary>
    Friend Const slvHemCurved As Integer = 2
    Friend Const slvHemGathered As Integer = 3
    Friend Const slvHemPleated As Integer = 4
    Friend Const slvHemNotched As Integer = 5
    Friend Const slvHemPointed As Integer = 6
    Friend Const slvHemWingTip As Integer = 7

    ' dart treatments
    Friend Const dtDarts As Integer = 1
    ''' <summary>
    ''' Dart treatments 1 and 2.
    ''' </summary>
    Friend Const dtTrouserPleats As Integer = 2

    Friend Const leoHipCut As Integer = 1
    ''' <summary>
    ''' Leg cut codes 1 to 4.
    ''' </summary>
    Friend Const leoHighHipCut As Integer = 2
    Friend Const leoThighCut As Integer = 3
    Friend Const leoLittleBoy As Integer = 4

    ' coat lengths
    Friend Const ShortLength As Integer = 1
    ''' <summary>
    ''' Coat lengths 1 to 3.
    ''' </summary>
    Friend Const KneeLength As Integer = 2
    Friend Const LongLength As Integer = 3

    ' coat sleeves and lengths
    Friend Const LappetSlv As Integer = 3
    ''' <summary>
    ''' Coat sleeve codes reuse numbers from the main sleeve list, e.g. LappetSlv (3) equals BellSlv
    ''' and KirtleSlv (5) equals SplitSlv, so only the field holding the value tells them apart.
    ''' </summary>
    Friend Const HouppelandeSlv As Integer = 4
    Friend Const KirtleSlv As Integer = 5
    Friend Const ShapedSlv As Integer = 6
    Friend Const CutOutSlv As Integer = 8
    Friend Const TwoPcHouppelandeSlv As Integer = 9

    ' Zippers
    ' zipper type
    Friend Const ZipTypeCentered As Integer = 0
    ''' <summary>
    ''' Zipper types 0 to 4; an unset zipper type reads as ZipTypeCentered.
    ''' </summary>
    Friend Const ZipTypeLapped As Integer = 1
    Friend Const ZipTypeInvisible As Integer = 2
    Friend Const ZipTypeSeparating As Integer = 3
    Friend Const ZipTypeExposed As Integer = 4

    ''' <summary>
    ''' The panel and train codes are 100, like every other "not in list" entry.
    ''' </summary>
    Friend Const panelCrossed As Integer = 100 'Not in list
    Friend Const panelInset As Integer = 100 'Not in list

    Friend Const TrainCutOn As Integer = 100 'Not in list
    Friend Const TrainDetached As Integer = 100 'Not in list

#End Region

    ''' <summary>
    ''' The dividers are Friend variables, not constants, so any code can reassign one, and every
    ''' later use sees the new text; the doubled quotes put real quote marks around the class name
    ''' in the HTML.
    ''' </summary>
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    ''' <summary>
    ''' The gold divider uses the style-orange-dashed class, so its colour comes from that class.
    ''' </summary>
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    ''' <summary>
    ''' The gray divider uses the style-dk-gray-dashed class.
    ''' </summary>
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"
    ''' <summary>
    ''' The SM versions use the same classes with a shorter run of equals signs.
    ''' </summary>
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">========================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">========================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">========================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">========================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">========================================</div>"
    ''' <summary>
    ''' gsBlueDividerMeas has the shortest run of all and exists only in blue.
    ''' </summary>
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">===================</div>"
    ''' <summary>
    ''' Each star is a single asterisk in a span, coloured by its class.
    ''' </summary>
    Friend gsBlueStar As String = "<span class=""blue-star"">*</span>"
    Friend gsRedStar As String = "<span class=""red-star"">*</span>"
    Friend gsGreenStar As String = "<span class=""green-star"">*</span>"
    Friend gsOrangeStar As String = "<span class=""orange-star"">*</span>"
    Friend gsGrayStar As String = "<span class=""gray-star"">*</span>"

#Region "Codes the garment modules compare without a group name"

    ''' <summary>
    ''' udtGlobal.iUnits: 0 inches, 1 centimetres.
    ''' </summary>
    Friend Const giINCHES As Integer = 0
    ''' <summary>
    ''' giINCHES is 0, so an unset units variable reads as inches.
    ''' </summary>
    Friend Const giCENT As Integer = 1

    ''' <summary>
    ''' The waistline modules' closure and garment codes in upper case: the same values as
    ''' NoClosure, FrontZipper and LBackZipper above, and the waist casing codes. This edition has no
    ''' pajama garment type, so PAJAMA is "not in list" (100).
    ''' </summary>
    Friend Const NO_CLOSURE As Integer = NoClosure
    ''' <summary>
    ''' These aliases are fixed at compile time: NO_CLOSURE 0, FRONT_ZIPPER 3, BACK_ZIPPER 6,
    ''' ELASTIC 4, ELASTIC_CASING 3 and JUMPSUIT 5; note that ELASTIC_CASING and FRONT_ZIPPER are
    ''' both 3.
    ''' </summary>
    Friend Const FRONT_ZIPPER As Integer = FrontZipper
    Friend Const BACK_ZIPPER As Integer = LBackZipper
    Friend Const ELASTIC As Integer = WaistElasticBack
    Friend Const ELASTIC_CASING As Integer = WaistCasing
    Friend Const PAJAMA As Integer = 100 'Not in list
    Friend Const JUMPSUIT As Integer = gtJumpsuit

    ''' <summary>
    ''' Garment types and notions of the PMB edition's guide sheets. None is a garment type of this
    ''' edition, so like gtPMB05 they are "not in list" (100).
    ''' </summary>
    Friend Const gtPMB As Integer = 100
    ''' <summary>
    ''' Every constant from gtPMB to gtButtonsLeft equals 100 and so matches every other 100 code in
    ''' this module.
    ''' </summary>
    Friend Const gtPMBTest As Integer = 100
    Friend Const gtPMBFit As Integer = 100
    Friend Const gtPMBBlouses As Integer = 100
    Friend Const gtPMBDresses As Integer = 100
    Friend Const gtPMBSkirts As Integer = 100
    Friend Const gtPMBPants As Integer = 100
    Friend Const gtPMBPantSuits As Integer = 100
    Friend Const gtPMBToppers As Integer = 100
    Friend Const gtPMBEvening As Integer = 100
    Friend Const gtPMBHistoric As Integer = 100
    Friend Const gtPMBAccessories As Integer = 100
    Friend Const gtZipper As Integer = 100
    Friend Const gtHook As Integer = 100
    Friend Const gtButtonsLeft As Integer = 100

    ''' <summary>
    ''' Sleeve cuffs (udtStyle.SleeveCuff): the cuff codes above (BarrelCuffs …) under the guide
    ''' sheet's names; conNoCuff is 0. Cuffs this edition does not draw are 100.
    ''' </summary>
    Friend Const conNoCuff As Integer = 0
    ''' <summary>
    ''' Each alias follows its source constant, e.g. conCuffTabbed is TabCuffs (9) and
    ''' conMockFrenchCuff is MockFrenchCuffs (8).
    ''' </summary>
    Friend Const conBarrelCuff As Integer = BarrelCuffs
    Friend Const conBandCuff As Integer = BandCuffs
    Friend Const conCuffWestern As Integer = WesternCuffs
    Friend Const conCuffRollUp As Integer = RollUpCuffs
    Friend Const conCuffWing As Integer = WingCuffs
    Friend Const conCuffAngled As Integer = AngledCuffs
    Friend Const conMockFrenchCuff As Integer = MockFrenchCuffs
    Friend Const conCuffTabbed As Integer = TabCuffs
    Friend Const conRibbingCuff As Integer = RibCuffs
    Friend Const conShirtCuff As Integer = ShirtCuffs
    Friend Const conCuffRuffle As Integer = RuffleCuffs
    Friend Const conCuffFlounce As Integer = FlounceCuffs
    Friend Const conCuffZipperFacing As Integer = FacedZipperCuffs
    ''' <summary>
    ''' conFrenchCuffWing and conShortSleeveCuff are both 100.
    ''' </summary>
    Friend Const conFrenchCuffWing As Integer = 100 'Not in list
    Friend Const conShortSleeveCuff As Integer = 100 'Not in list

    ''' <summary>
    ''' Sleeve hem shapes and sleeve families of the cuff guide sheet (udtStyle.SleeveHemShape,
    ''' udtStyle.SleeveStyle), numbered in their own group.
    ''' </summary>
    Friend Const conStraight As Integer = 1
    ''' <summary>
    ''' Hem shapes and sleeve families share one group, numbered 1 to 10 here.
    ''' </summary>
    Friend Const conGathered As Integer = 2
    Friend Const conCurved As Integer = 3
    Friend Const conPointed As Integer = 4
    Friend Const conNotched As Integer = 5
    Friend Const conPleated As Integer = 6
    Friend Const conWing As Integer = 7
    Friend Const conSleeveHem As Integer = 8
    Friend Const conSleeveHemFacing As Integer = 9
    Friend Const conElasticCasingHem As Integer = 10
    ''' <summary>
    ''' conBishop takes BishopSlv (4), the same value as conPointed, and conKimono takes KimonoSlv
    ''' (16).
    ''' </summary>
    Friend Const conBishop As Integer = BishopSlv
    Friend Const conKimono As Integer = KimonoSlv
    ''' <summary>
    ''' The four remaining sleeve families are 100.
    ''' </summary>
    Friend Const conKimonoModified As Integer = 100 'Not in list
    Friend Const conKirtle As Integer = 100 'Not in list
    Friend Const conLappet As Integer = 100 'Not in list
    Friend Const conDresses As Integer = 100 'Not in list

    ''' <summary>
    ''' Upper options the designer sets and tests: yoke seams (udtStyle.YokeSeam), yoke styles
    ''' (udtStyle.YokeStyle), the jewel necklines, no darts, and the back closures that hide a
    ''' gallery item (udtStyle.BClosure; 100 for notions not offered).
    ''' </summary>
    Friend Const eSEAMLESS As Integer = 0
    ''' <summary>
    ''' Only eCHEST (1) and eSHOULDERS (2) match the YokeSeam codes; eSIDE_SEAM is 3 and
    ''' eARMSCYE_SEAM is 4, while YokeSeamArmscye is 3.
    ''' </summary>
    Friend Const eCHEST As Integer = 1
    Friend Const eSHOULDERS As Integer = 2
    Friend Const eSIDE_SEAM As Integer = 3
    Friend Const eARMSCYE_SEAM As Integer = 4
    ''' <summary>
    ''' eSTRAIGHT (1) and eVEE (2) share their numbers with eCHEST and eSHOULDERS, and eVEE differs
    ''' from YokeStyleVee (3).
    ''' </summary>
    Friend Const eSTRAIGHT As Integer = 1
    Friend Const eVEE As Integer = 2
    ''' <summary>
    ''' eFJEWEL and eBJEWEL are both 1, one from the front neck group and one from the back.
    ''' </summary>
    Friend Const eFJEWEL As Integer = JewelNeck
    Friend Const eBJEWEL As Integer = BJewelNeck
    Friend Const eNO_DARTS As Integer = 0
    ''' <summary>
    ''' The back closure aliases resolve to eZIPPER 1, eBUTTON 3 and eHOOK 6; eVELCRO and eTIE are
    ''' 100.
    ''' </summary>
    Friend Const eZIPPER As Integer = BBackZipper
    Friend Const eBUTTON As Integer = BPlacket
    Friend Const eVELCRO As Integer = 100 'Not in list
    Friend Const eHOOK As Integer = BackHooks
    Friend Const eTIE As Integer = 100 'Not in list

    ''' <summary>
    ''' Component flags and garment type used bare in modShowAllPatterns (TORSOFLAG … LOWERFLAG).
    ''' </summary>
    Friend Const idTorso As Integer = TORSOFLAG
    ''' <summary>
    ''' The id aliases resolve to idTorso 1, idCollar 2, idSleeve 3 and idLower 5, while
    ''' idMensAccessory2D takes the garment type 9.
    ''' </summary>
    Friend Const idCollar As Integer = COLLARFLAG
    Friend Const idSleeve As Integer = SLEEVEFLAG
    Friend Const idLower As Integer = LOWERFLAG
    Friend Const idMensAccessory2D As Integer = gtAccessories

#End Region

End Module
