''' <summary>
''' Holds assembly-wide integer codes for bodice styles, pattern pieces and a long list of style
''' options such as darts, necklines, sleeves, collars, waists, hems, skirt wraps, bra closures and
''' panels. Because it is a Module, any code in the assembly can use its members without naming the
''' module. Most members are Const, so the compiler puts their values directly into the code that
''' uses them. SEWGEN and gtPMB05 through gtPMB08 are ordinary fields that any code in the assembly
''' can reassign while it runs. Only the bodice and pattern-piece codes have distinct values, and
''' almost every other code is 100.
''' </summary>
Friend Module modConstantsPMB

''' <summary>
''' SEWGEN is a writable Friend field, not a Const, and starts at 100. An assignment anywhere in the
''' assembly changes the value that every later reader sees, so code that reads it cannot assume it
''' is still 100.
''' </summary>
Friend SEWGEN As Integer = 100
''' <summary>
''' The bodice codes run from 1 to 4 with no gaps and no zero. A value of 0, or any value outside
''' 1..4, matches none of them.
''' </summary>
Friend Const bodClassic As Integer = 1
Friend Const bodDolman As Integer = 2
Friend Const bodHalter As Integer = 3
Friend Const bodSquare As Integer = 4

''' <summary>
''' The pattern-piece codes run from 1 to 16 and each one is distinct. From 1 to 12 they pair an odd
''' front with the next even back. For example, patYFront is 9 and patYBack is 10, so for these
''' pairs the front code plus one gives its back.
''' </summary>
Friend Const patFront As Integer = 1
Friend Const patBack As Integer = 2
Friend Const patCFront As Integer = 3
Friend Const patCBack As Integer = 4
Friend Const patSSFront As Integer = 5
Friend Const patSSBack As Integer = 6
Friend Const patSFront As Integer = 7
Friend Const patSBack As Integer = 8
Friend Const patYFront As Integer = 9
Friend Const patYBack As Integer = 10
Friend Const patYSFront As Integer = 11
Friend Const patYSBack As Integer = 12
''' <summary>
''' The facing codes do not follow that pairing. Codes 13 and 14 are both fronts, and 15 and 16 are
''' both backs. For example, patFacingFront 13 plus one gives patSFacingFront 14, which is another
''' front rather than a back.
''' </summary>
Friend Const patFacingFront As Integer = 13
Friend Const patSFacingFront As Integer = 14
Friend Const patFacingBack As Integer = 15
Friend Const patSFacingBack As Integer = 16
''' <summary>
''' From this point on, every style constant is 100 except DressLength. Because they share one
''' value, an Integer equal to USideDart is also equal to UFrenchDart, CowlNeck, Gores8 and all the
''' rest. The value alone therefore does not show which option was meant.
''' </summary>
Friend Const USideDart As Integer = 100
Friend Const UFrenchDart As Integer = 100
Friend Const UWaistDart As Integer = 100
Friend Const UShoulderDart As Integer = 100
Friend Const UArmscyeDart As Integer = 100
Friend Const UNecklineDart As Integer = 100
Friend Const UCenterDart As Integer = 100
Friend Const USideWaistDart As Integer = 100
Friend Const UShoulderPrincess As Integer = 100
Friend Const UArmPrincess As Integer = 100
Friend Const UNeckPrincess As Integer = 100
Friend Const UPrincessPanel As Integer = 100
Friend Const UCenterPrincess As Integer = 100
Friend Const UGathers As Integer = 100
Friend Const UAsymmetric As Integer = 100
Friend Const UIntersecting As Integer = 100
Friend Const UPanelStyleline As Integer = 100
''' <summary>
''' These B-prefixed princess codes have the same value, 100, as their unprefixed counterparts
''' above, such as UShoulderPrincess.
''' </summary>
Friend Const BShoulderPrincess As Integer = 100
Friend Const BArmPrincess As Integer = 100
Friend Const BNeckPrincess As Integer = 100
Friend Const BPrincessPanel As Integer = 100
''' <summary>
''' DressLength is the only constant in the module that is 0. It is the one style code whose value
''' differs from the 100 shared by its neighbours.
''' </summary>
Friend Const DressLength As Integer = 0
Friend Const VeeFront As Integer = 100
Friend Const FLaceClosure As Integer = 100
Friend Const FrontHooks As Integer = 100
Friend Const FrontClasp As Integer = 100
Friend Const BackButton As Integer = 100
Friend Const SweetheartNeck As Integer = 100
Friend Const DrapedNeck As Integer = 100
Friend Const TriangleNeck As Integer = 100
Friend Const KeyholeNeck As Integer = 100
Friend Const BuiltUpNeck As Integer = 100
Friend Const DiamondNeck As Integer = 100
Friend Const CowlNeck As Integer = 100
Friend Const PleatedCowlNeck As Integer = 100
Friend Const StraightNeck As Integer = 100
Friend Const SabrinaNeck As Integer = 100
Friend Const PleatedNeck As Integer = 100
Friend Const ShirredNeck As Integer = 100
Friend Const BellNeck As Integer = 100
Friend Const DoublePointedNeck As Integer = 100
Friend Const InvertedTriangleNeck As Integer = 100
Friend Const HeartNeck As Integer = 100
Friend Const NotchedSquareNeck As Integer = 100
Friend Const NotchedVeeNeck As Integer = 100
Friend Const OvalNeck As Integer = 100
Friend Const OpenSquareNeck As Integer = 100
Friend Const PetalNeck As Integer = 100
Friend Const PointedNeck As Integer = 100
Friend Const PointedSweetheartNeck As Integer = 100
Friend Const PointedUpVeeNeck As Integer = 100
Friend Const RoundedSquareNeck As Integer = 100
Friend Const ScallopedNeck As Integer = 100
Friend Const StarNeck As Integer = 100
Friend Const TeardropNeck As Integer = 100
Friend Const NotchedScoopNeck As Integer = 100
Friend Const DiagonalKeyholeNeck As Integer = 100
Friend Const BraTopNeck As Integer = 100
Friend Const ElasticNeck As Integer = 100
Friend Const VeeFrontNeck As Integer = 100
Friend Const CurvedShelleyNeck As Integer = 100
Friend Const SallyNeck As Integer = 100
''' <summary>
''' Names paired with and without the B prefix have equal values. For example, DiamondNeck and
''' BDiamondNeck are both 100, so the prefix does not produce a separate number.
''' </summary>
Friend Const BDiamondNeck As Integer = 100
Friend Const BCowlNeck As Integer = 100
Friend Const BPleatedCowlNeck As Integer = 100
Friend Const BFunnelNeck As Integer = 100
Friend Const BBuiltUpNeck As Integer = 100
Friend Const BVictorianNeck As Integer = 100
Friend Const BSabrinaNeck As Integer = 100
Friend Const BKeyHoleNeck As Integer = 100
Friend Const RacerBack As Integer = 100
Friend Const BStraightNeck As Integer = 100
Friend Const BPlungeNeck As Integer = 100
Friend Const BCutOnStandNeck As Integer = 100
Friend Const BBellNeck As Integer = 100
Friend Const BDoubleDiamondNeck As Integer = 100
Friend Const BDoubleKeyholeNeck As Integer = 100
Friend Const BDoublePointedNeck As Integer = 100
Friend Const BDoubleTriangleNeck As Integer = 100
Friend Const BHeartNeck As Integer = 100
Friend Const BHorseshoeNeck As Integer = 100
Friend Const BHexagonNeck As Integer = 100
Friend Const BInvertedTriangleNeck As Integer = 100
Friend Const BKnottedNeck As Integer = 100
Friend Const BLacedNeck As Integer = 100
Friend Const BOpenCowlNeck As Integer = 100
Friend Const BOpenScallopNeck As Integer = 100
Friend Const BOpenSquareNeck As Integer = 100
Friend Const BOvalNeck As Integer = 100
Friend Const BPetalNeck As Integer = 100
Friend Const BPointedNeck As Integer = 100
Friend Const BRoundedSquareNeck As Integer = 100
Friend Const BScallopedNeck As Integer = 100
Friend Const BStarNeck As Integer = 100
Friend Const BSweetheartNeck As Integer = 100
Friend Const BTeardropNeck As Integer = 100
Friend Const BTriangleNeck As Integer = 100
Friend Const BWideDiamondNeck As Integer = 100
Friend Const BWideVeeNeck As Integer = 100
''' <summary>
''' The sleeve, cuff and hem codes that follow are also all 100, so a sleeve code and a collar code
''' cannot be told apart by value.
''' </summary>
Friend Const PeasantSlv As Integer = 100
Friend Const CutOnFlaredSlv As Integer = 100
Friend Const CrescentSlv As Integer = 100
Friend Const CapeletSlv As Integer = 100
Friend Const MondrianSlv As Integer = 100
Friend Const ColorBlockSlv As Integer = 100
Friend Const ShirtSlv As Integer = 100
Friend Const FoldBackCuffs As Integer = 100
Friend Const MittenCuffs As Integer = 100
Friend Const HemVFrontBack As Integer = 100
Friend Const BowTieCol As Integer = 100
Friend Const RuffleCol As Integer = 100
Friend Const PeterPanCol As Integer = 100
Friend Const SquareCol As Integer = 100
Friend Const LooseHoodCol As Integer = 100
Friend Const FlounceCol As Integer = 100
Friend Const SquareNeckCol As Integer = 100
Friend Const DartedCol As Integer = 100
Friend Const InsetCowlCol As Integer = 100
Friend Const WrappedTieCol As Integer = 100
Friend Const DrapedCol As Integer = 100
Friend Const GatheredCol As Integer = 100
Friend Const PleatedCol As Integer = 100
Friend Const CowlCol As Integer = 100
Friend Const CapeCol As Integer = 100
Friend Const BerthaCol As Integer = 100
Friend Const SideDrapeCol As Integer = 100
Friend Const WrappedConvertibleCol As Integer = 100
Friend Const WrappedVeeCol As Integer = 100
Friend Const WrappedFlatCol As Integer = 100
Friend Const FlatJabotCol As Integer = 100
Friend Const VeeJabotCol As Integer = 100
Friend Const VeeTieCol As Integer = 100
Friend Const FlatTieCol As Integer = 100
Friend Const ShoulderTiesCol As Integer = 100
Friend Const BackTieCol As Integer = 100
''' <summary>
''' The waist and yoke style codes are 100 like the rest. A caller that checks one of them with a
''' value test will also match every other 100-valued option.
''' </summary>
Friend Const WaistHighWaist As Integer = 100
Friend Const WaistDartsElastic As Integer = 100
Friend Const WaistYoked As Integer = 100
Friend Const WaistFacedElastic As Integer = 100
Friend Const WaistPlacketTie As Integer = 100
Friend Const YokeStyleTieFront As Integer = 100
''' <summary>
''' The pant and skirt hem codes use parallel names, such as PantHemGodets and SkirtHemGodets. Both
''' groups are 100, so the pant or skirt distinction is carried only by the name.
''' </summary>
Friend Const HemFishTail As Integer = 100
Friend Const HemElastic As Integer = 100
Friend Const PantHemGodets As Integer = 100
Friend Const PantHemFlounce As Integer = 100
Friend Const PantHemRuffles As Integer = 100
Friend Const PantHemScallops As Integer = 100
Friend Const PantHemPoints As Integer = 100
Friend Const PantHemHandkerchief As Integer = 100
Friend Const PantHemPleats As Integer = 100
Friend Const PantHemFooties As Integer = 100
Friend Const PantHemCurved As Integer = 100
Friend Const SkirtHemRuffles As Integer = 100
Friend Const SkirtHemFlounce As Integer = 100
Friend Const SkirtHemGraduated As Integer = 100
Friend Const SkirtHemScallops As Integer = 100
Friend Const SkirtHemPoints As Integer = 100
Friend Const SkirtHemGodets As Integer = 100
Friend Const SkirtHemHandkerchief As Integer = 100
Friend Const SkirtHemPleats As Integer = 100
''' <summary>
''' The three dart-shape codes and dtPrincess are all 100, so a dart shape stored as an Integer
''' cannot be recovered from its value.
''' </summary>
Friend Const DartShapeStraight As Integer = 100
Friend Const DartShapeCurved As Integer = 100
Friend Const DartShapeGathers As Integer = 100
Friend Const dtPrincess As Integer = 100
Friend Const slvSeamWristDart As Integer = 100
Friend Const slvSeamElbowDart As Integer = 100
Friend Const slvHemGodet As Integer = 100
Friend Const sktWrapStraight As Integer = 100
Friend Const sktWrapDiagonal As Integer = 100
Friend Const sktWrapRounded As Integer = 100
Friend Const sktWrapCurved As Integer = 100
Friend Const sktWrapScalloped As Integer = 100
Friend Const sktWrapPetal As Integer = 100
Friend Const sktYokeCircle As Integer = 100
Friend Const sktYokeHandkerchief As Integer = 100
''' <summary>
''' There are six bra closure codes, and each holds 100.
''' </summary>
Friend Const braClosureBackHooks As Integer = 100
Friend Const braClosureFrontHooks As Integer = 100
Friend Const braClosureFrontClasp As Integer = 100
Friend Const braClosureVelcro As Integer = 100
Friend Const braClosureBackLacing As Integer = 100
Friend Const braClosureFrontLacing As Integer = 100
''' <summary>
''' Gores8 and Gores10 are both 100, not 8 and 10. Code that needs a gore count cannot read it from
''' these constants.
''' </summary>
Friend Const Gores8 As Integer = 100
Friend Const Gores10 As Integer = 100
''' <summary>
''' The six panel-edge codes, from pointed to pleated, also equal 100.
''' </summary>
Friend Const pnlPointed As Integer = 100
Friend Const pnlScalloped As Integer = 100
Friend Const pnlSquared As Integer = 100
Friend Const pnlFlared As Integer = 100
Friend Const pnlGathered As Integer = 100
Friend Const pnlPleated As Integer = 100

''' <summary>
''' Like SEWGEN, gtPMB05 to gtPMB08 are writable Friend fields rather than constants, and each
''' starts at 100. Because they are read at run time, a change made anywhere in the assembly is seen
''' by all later readers.
''' </summary>
Friend gtPMB05 As Integer = 100
Friend gtPMB06 As Integer = 100
Friend gtPMB07 As Integer = 100
Friend gtPMB08 As Integer = 100
End Module
