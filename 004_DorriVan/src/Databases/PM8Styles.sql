-- PM8Styles.sdf: the wild styles (ready-made styles the wild styles screen opens): one row in each of StyleOptions
-- (udtStyle), StyleText (udtStyleText) and StyleSettings (udtSetting) per style, keyed by StyleName and GarmentType,
-- as the charts database keeps saved styles. Pictures are Drawings\Images\<StyleName>.png.

CREATE TABLE StyleOptions (
  StyleName NVARCHAR(100) NULL, GarmentType INT NULL, Active BIT NULL, DateEntered NVARCHAR(255) NULL,
  sGarmentType NVARCHAR(255) NULL, Description NVARCHAR(255) NULL, ShortDesc NVARCHAR(255) NULL,
  WildStyle BIT NULL, LayoutSaved BIT NULL, Program NVARCHAR(255) NULL, Gender INT NULL,
  Notes NVARCHAR(255) NULL, FrontView NVARCHAR(255) NULL, SideView NVARCHAR(255) NULL,
  BackView NVARCHAR(255) NULL, StylePic NVARCHAR(255) NULL, UStyle INT NULL, LStyle INT NULL, ULength INT NULL,
  LWaist INT NULL, FNeckline INT NULL, BNeckline INT NULL, UClosure INT NULL, BClosure INT NULL,
  LClosure INT NULL, FDarts INT NULL, FBustDartLength INT NULL, BDarts INT NULL, LDarts INT NULL,
  NumFTorsoDarts INT NULL, NumBTorsoDarts INT NULL, NumFWaistDarts INT NULL, NumBWaistDarts INT NULL,
  FWaistStyle INT NULL, BWaistStyle INT NULL, UYoke INT NULL, LYoke INT NULL, YokeSeam INT NULL,
  YokeStyle INT NULL, FYoke BIT NULL, BYoke BIT NULL, CollarStyleLine INT NULL, CollarStyle INT NULL,
  CollarRollType INT NULL, ShawlType INT NULL, NotchShape INT NULL, LapelStyle INT NULL, LapelShape INT NULL,
  Lining INT NULL, CollarBand BIT NULL, SleeveStyle INT NULL, SleeveCuff INT NULL, SleevePlacket INT NULL,
  SleeveHemShape INT NULL, SleeveGodetStyle INT NULL, SleevePleat INT NULL, SleeveSeam INT NULL,
  SleeveDetachable BIT NULL, SleeveTreatment INT NULL, RaglanStyle INT NULL, ArmholeType INT NULL,
  PeplumStyle INT NULL, KimonoStyle INT NULL, PantDartStyle INT NULL, SkirtWrapShape INT NULL,
  MidriffStyle INT NULL, CbBackStyle INT NULL, InsetPleats INT NULL, NumGores INT NULL, NumTiers INT NULL,
  NumPleats INT NULL, SkirtFlounce INT NULL, TrimType INT NULL, StrapStyle INT NULL, CasingStyle INT NULL,
  CircleType INT NULL, WaistFit INT NULL, HemlineSweep INT NULL, HemlineTreatment INT NULL, HemShape INT NULL,
  GodetStyle INT NULL, FWaistPleats BIT NULL, BWaistPleats BIT NULL, BeltedFront BIT NULL, BeltedBack BIT NULL,
  CFBoxPleat BIT NULL, CbBoxPleat BIT NULL, SsBoxPleat BIT NULL, FKickPleat BIT NULL, BKickPleat BIT NULL,
  BeltLoops BIT NULL, SkortPanel BIT NULL, LPocket INT NULL, Pocket1 INT NULL, Pocket2 INT NULL,
  Pocket3 INT NULL, Pocket4 INT NULL, Pocket5 INT NULL, Pocket6 INT NULL, Pocket7 INT NULL, Pocket8 INT NULL,
  TrainStyle INT NULL, TrainWaist INT NULL, TrainHemline INT NULL, CrotchCut INT NULL, PantLegStyle INT NULL,
  WildCut BIT NULL, PantsHemline INT NULL, LeotardLegStyle INT NULL, Silhouette INT NULL,
  TopLenOption INT NULL, SkirtLenOption INT NULL, SheathLenOption INT NULL, PantLenOption INT NULL,
  SleeveLenOption INT NULL, CorsetTabs INT NULL, FDartShape INT NULL, BDartShape INT NULL,
  DolmanSleeveStyle INT NULL, LacingAdj BIT NULL, NeckFinish INT NULL, InsetPanel INT NULL, Ruching BIT NULL,
  GloveStyle INT NULL, Casing BIT NULL, LappedShoulder BIT NULL, Footies BIT NULL, SnapCrotch BIT NULL,
  NursingStyle BIT NULL, BraCupCut INT NULL, BraNumCupSeams INT NULL, BraLowerBand INT NULL,
  Mastectomy BIT NULL, ShelfBra BIT NULL, BraClosure INT NULL, BraCupShape INT NULL, BraUpperCupStyle INT NULL,
  BraCupSeam INT NULL, BraBackStyle INT NULL, CrotchPanel BIT NULL, PantyStyle INT NULL, LeotardStyle INT NULL,
  PanelStyle INT NULL, PantGusset BIT NULL, SleeveGusset BIT NULL, KneePleat BIT NULL,
  ShoulderPlacket BIT NULL, CollectionName NVARCHAR(255) NULL, CollectionDescription NVARCHAR(255) NULL,
  IsCollectionStyle BIT NULL, Styleline INT NULL, DartStyle INT NULL, BodiceStyle INT NULL,
  UnderarmPlacket BIT NULL
);

CREATE TABLE StyleText (
  StyleName NVARCHAR(100) NULL, GarmentType INT NULL, UStyle NVARCHAR(255) NULL, LStyle NVARCHAR(255) NULL,
  FNeckline NVARCHAR(255) NULL, BNeckline NVARCHAR(255) NULL, UClosure NVARCHAR(255) NULL,
  BClosure NVARCHAR(255) NULL, LClosure NVARCHAR(255) NULL, FDarts NVARCHAR(255) NULL,
  BDarts NVARCHAR(255) NULL, LWaistline NVARCHAR(255) NULL, LDarts NVARCHAR(255) NULL,
  ULength NVARCHAR(255) NULL, Styleline NVARCHAR(255) NULL, NeckFinish NVARCHAR(255) NULL,
  CollarStyle NVARCHAR(255) NULL, CollarRollType NVARCHAR(255) NULL, CollarStyleLine NVARCHAR(255) NULL,
  ShawlType NVARCHAR(255) NULL, NotchShape NVARCHAR(255) NULL, LapelStyle NVARCHAR(255) NULL,
  LapelShape NVARCHAR(255) NULL, Lining NVARCHAR(255) NULL, SleeveStyle NVARCHAR(255) NULL,
  SleeveCuff NVARCHAR(255) NULL, SleeveLenOption NVARCHAR(255) NULL, SleeveGodetStyle NVARCHAR(255) NULL,
  SleevePlacket NVARCHAR(255) NULL, SleeveHemShape NVARCHAR(255) NULL, RaglanStyle NVARCHAR(255) NULL,
  SleevePleat NVARCHAR(255) NULL, SleeveSeam NVARCHAR(255) NULL, SleeveTreatment NVARCHAR(255) NULL,
  TopLenOption NVARCHAR(255) NULL, SkirtLenOption NVARCHAR(255) NULL, SheathLenOption NVARCHAR(255) NULL,
  PantLenOption NVARCHAR(255) NULL, LPocket NVARCHAR(255) NULL, Pocket1 NVARCHAR(255) NULL,
  Pocket2 NVARCHAR(255) NULL, Pocket3 NVARCHAR(255) NULL, Pocket4 NVARCHAR(255) NULL,
  Pocket5 NVARCHAR(255) NULL, Pocket6 NVARCHAR(255) NULL, Pocket7 NVARCHAR(255) NULL,
  Pocket8 NVARCHAR(255) NULL, WaistFit NVARCHAR(255) NULL, HemlineSweep NVARCHAR(255) NULL,
  HemlineTreatment NVARCHAR(255) NULL, HemShape NVARCHAR(255) NULL, GodetStyle NVARCHAR(255) NULL,
  InsetPleats NVARCHAR(255) NULL, MidriffStyle NVARCHAR(255) NULL, KimonoStyle NVARCHAR(255) NULL,
  FWaistStyle NVARCHAR(255) NULL, BWaistStyle NVARCHAR(255) NULL, UYoke NVARCHAR(255) NULL,
  LYoke NVARCHAR(255) NULL, YokeSeam NVARCHAR(255) NULL, YokeStyle NVARCHAR(255) NULL,
  PantsHemline NVARCHAR(255) NULL, PantLegStyle NVARCHAR(255) NULL, CrotchCut NVARCHAR(255) NULL,
  NumTiers NVARCHAR(255) NULL, NumGores NVARCHAR(255) NULL, CircleType NVARCHAR(255) NULL,
  CbBackStyle NVARCHAR(255) NULL, PeplumStyle NVARCHAR(255) NULL, SkirtWrapShape NVARCHAR(255) NULL,
  SkirtFlounce NVARCHAR(255) NULL, TrimType NVARCHAR(255) NULL, LeotardLegStyle NVARCHAR(255) NULL,
  Silhouette NVARCHAR(255) NULL, TrainStyle NVARCHAR(255) NULL, TrainWaist NVARCHAR(255) NULL,
  TrainHemline NVARCHAR(255) NULL, StretchFactor NVARCHAR(255) NULL, PantDartStyle NVARCHAR(255) NULL,
  FDartShape NVARCHAR(255) NULL, BDartShape NVARCHAR(255) NULL, WaistDart NVARCHAR(255) NULL,
  PantyStretch NVARCHAR(255) NULL, BraStretch0 NVARCHAR(255) NULL, BraStretch1 NVARCHAR(255) NULL,
  BraStretch2 NVARCHAR(255) NULL, BraStretch3 NVARCHAR(255) NULL, BraStretch4 NVARCHAR(255) NULL,
  BraLowerBand NVARCHAR(255) NULL, BraClosure NVARCHAR(255) NULL, BraCupCut NVARCHAR(255) NULL,
  StrapStyle NVARCHAR(255) NULL, UCupStyle NVARCHAR(255) NULL, BraBackStyle NVARCHAR(255) NULL,
  BraCupShape NVARCHAR(255) NULL, BodiceStyle NVARCHAR(255) NULL, BraCupSeam NVARCHAR(255) NULL,
  BraNumCupSeams NVARCHAR(255) NULL, BraUpperCupStyle NVARCHAR(255) NULL, PantyStyle NVARCHAR(255) NULL,
  LeotardStyle NVARCHAR(255) NULL, CorsetTabs NVARCHAR(255) NULL, InsetPanel NVARCHAR(255) NULL,
  PanelStyle NVARCHAR(255) NULL, DartStyle NVARCHAR(255) NULL, SleeveLength NVARCHAR(255) NULL,
  BHemShape NVARCHAR(255) NULL
);

CREATE TABLE StyleSettings (
  StyleName NVARCHAR(100) NULL, GarmentType INT NULL, SeamAll FLOAT NULL, FacingWidth FLOAT NULL,
  HemWidth FLOAT NULL, ChestEase FLOAT NULL, WaistEase FLOAT NULL, HipEase FLOAT NULL, CrotchEase FLOAT NULL,
  FinLength INT NULL, SheathFinLength INT NULL, PantsFinLength INT NULL, SkirtFinLength FLOAT NULL,
  ShirtFinLength INT NULL, ShoulderHeight FLOAT NULL, ShoulderLength FLOAT NULL, ShoulderPoint FLOAT NULL,
  FShoulderPoint FLOAT NULL, BShoulderPoint FLOAT NULL, FYokeDepth FLOAT NULL, BYokeDepth FLOAT NULL,
  YokeGathers FLOAT NULL, LYokeDepth FLOAT NULL, CollarBandWidth FLOAT NULL, CollarBandHeight FLOAT NULL,
  CollarSpread FLOAT NULL, CollarPoint FLOAT NULL, CollarWidth FLOAT NULL, NotchDepth FLOAT NULL,
  NotchAngle FLOAT NULL, NotchWidth FLOAT NULL, PeakDepth FLOAT NULL, LapelWidth FLOAT NULL,
  LapelAngle FLOAT NULL, NotchPoint FLOAT NULL, Armdrop FLOAT NULL, ArmDropSetting FLOAT NULL,
  SleeveGathers FLOAT NULL, SleeveHemCir FLOAT NULL, SleeveLength FLOAT NULL, SleeveCapHeight FLOAT NULL,
  SleeveHemWidth FLOAT NULL, SleeveElbowCir FLOAT NULL, SleeveElbowDepth FLOAT NULL,
  SleevePleatWidth FLOAT NULL, SleeveCapEase FLOAT NULL, SleeveFlare INT NULL, SleeveCuffWidth FLOAT NULL,
  SleeveCuffLength FLOAT NULL, DartPtVert FLOAT NULL, DartPtHorz FLOAT NULL, FDartPosition FLOAT NULL,
  BDartPosition FLOAT NULL, FTorsoDartPosition FLOAT NULL, BTorsoDartPosition FLOAT NULL,
  LFDartLength FLOAT NULL, LBDartLength FLOAT NULL, UFDartLength FLOAT NULL, UBDartLength FLOAT NULL,
  ShoulderDartPos FLOAT NULL, BShoulderDartLength FLOAT NULL, DartOverride FLOAT NULL, BustCupAdj FLOAT NULL,
  DartWidth FLOAT NULL, SideDartPos FLOAT NULL, CrotchWidth FLOAT NULL, SideArmPoint FLOAT NULL,
  SideWaistPoint FLOAT NULL, SideHipPoint FLOAT NULL, SSMove FLOAT NULL, SsDrop FLOAT NULL, CfDrop FLOAT NULL,
  CbDrop FLOAT NULL, FChestWidth FLOAT NULL, FChestLevel FLOAT NULL, BChestWidth FLOAT NULL,
  BChestLevel FLOAT NULL, FNeckDepth FLOAT NULL, BNeckDepth FLOAT NULL, NeckWidth FLOAT NULL,
  NeckPoint FLOAT NULL, FNeckSplit FLOAT NULL, BNeckSplit FLOAT NULL, NeckSplit FLOAT NULL,
  FNeckHeight FLOAT NULL, BNeckHeight FLOAT NULL, FNeckWidth FLOAT NULL, BNeckWidth FLOAT NULL,
  FNeckPoint FLOAT NULL, BNeckPoint FLOAT NULL, FCrotchExt FLOAT NULL, BCrotchExt FLOAT NULL,
  FCrotchHeight FLOAT NULL, FCrotchWidth FLOAT NULL, BCrotchHeight FLOAT NULL, BCrotchWidth FLOAT NULL,
  PantCuffWidth FLOAT NULL, PantHemCir INT NULL, KneeCir FLOAT NULL, PantPanelWidth INT NULL,
  PantFlare INT NULL, KneeDepth FLOAT NULL, ShortsInseamLength FLOAT NULL, PantHemMove FLOAT NULL,
  SkirtGathers FLOAT NULL, SkirtYokeDepth FLOAT NULL, HemFlare INT NULL, FlareDepth INT NULL,
  CfExtension FLOAT NULL, CbExtension FLOAT NULL, WaistbandWidth FLOAT NULL, HipDepth FLOAT NULL,
  PleatWidth FLOAT NULL, SkirtPleatWidth FLOAT NULL, KickPleatHeight FLOAT NULL, BeltWidth FLOAT NULL,
  HipShape FLOAT NULL, LowWaist FLOAT NULL, ZipperType INT NULL, StrapWidth FLOAT NULL,
  RuffleLength FLOAT NULL, RuffleWidth FLOAT NULL, RuffleGathers FLOAT NULL, GodetHeight FLOAT NULL,
  GodetWidth FLOAT NULL, FrontHemDepth INT NULL, BackHemDepth INT NULL, TrainLength INT NULL,
  CfLength FLOAT NULL, CfWaistDepth FLOAT NULL, CbWaistDepth FLOAT NULL, ButtonWidth FLOAT NULL,
  Blousing INT NULL, RaiseWaist FLOAT NULL, TummyAdj FLOAT NULL, BodiceGathers FLOAT NULL, TorsoCir FLOAT NULL,
  CasingWidth FLOAT NULL, FootLength FLOAT NULL, PktDepth FLOAT NULL, PktOpen FLOAT NULL, BagDepth FLOAT NULL,
  LPocketHeight FLOAT NULL, LPocketWidth FLOAT NULL, UPocketHeight FLOAT NULL, UPocketWidth FLOAT NULL,
  UFLapHeight FLOAT NULL, UFlapWidth FLOAT NULL, PktHeight1 FLOAT NULL, PktWidth1 FLOAT NULL,
  PktHeight2 FLOAT NULL, PktWidth2 FLOAT NULL, PktHeight3 FLOAT NULL, PktWidth3 FLOAT NULL,
  PktHeight4 FLOAT NULL, PktWidth4 FLOAT NULL, PktHeight5 FLOAT NULL, PktWidth5 FLOAT NULL,
  PktHeight6 FLOAT NULL, PktWidth6 FLOAT NULL, PktHeight7 FLOAT NULL, PktWidth7 FLOAT NULL,
  PktHeight8 FLOAT NULL, PktWidth8 FLOAT NULL, BraHeight FLOAT NULL, BraCfWidth FLOAT NULL,
  BraCfHeight FLOAT NULL, BraCbHeight FLOAT NULL, BraBand FLOAT NULL, BraUnderarmHeight FLOAT NULL,
  FStrapOffset FLOAT NULL, BStrapOffset FLOAT NULL, FStrapLength FLOAT NULL, BStrapLength FLOAT NULL,
  BraStretchType0 INT NULL, BraStretchType1 INT NULL, BraStretchType2 INT NULL, BraStretchType3 INT NULL,
  BraStretchType4 INT NULL, StretchReduction FLOAT NULL, FourWayStretchReduction FLOAT NULL,
  PantyStretchReduction FLOAT NULL, StretchType INT NULL, PantyStretchType INT NULL,
  BraStretchReduction0 FLOAT NULL, BraStretchReduction1 FLOAT NULL, BraStretchReduction2 FLOAT NULL,
  BraStretchReduction3 FLOAT NULL, BraStretchReduction4 FLOAT NULL
);

-- The ready-made wild styles, each as the designer starts it (its choices and their names); their settings
-- rows hold no values, so the chart and the design defaults give the sizes.
INSERT INTO StyleOptions (
  StyleName, GarmentType, Active, WildStyle, Description, Gender, UStyle, FNeckline, BNeckline, UClosure,
  BDarts, YokeSeam, YokeStyle, CollarStyleLine, CollarRollType, ShawlType, NotchShape, LapelStyle, LapelShape,
  Lining, SleeveHemShape, SleeveGodetStyle, SleevePleat, SleeveSeam, RaglanStyle, ArmholeType, PeplumStyle,
  KimonoStyle, SkirtWrapShape, MidriffStyle, CbBackStyle, InsetPleats, NumGores, NumTiers, SkirtFlounce,
  StrapStyle, CasingStyle, WaistFit, HemlineSweep, HemShape, GodetStyle, SleeveLenOption, Styleline,
  SheathLenOption, LStyle, LWaist, LDarts, NumBWaistDarts, CrotchCut, PantLegStyle, PantLenOption, FDarts
) VALUES (
  'Banded_Tank', 2, 1, 1, 'A sleeveless tank top with banded neck and armholes.', 1, 11, 1, 1, 1, 1, 1, 1, 1,
  3, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 4, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 3, 1, 1, 1, 4, 1, 0, 0, 0, 0, 0, 0, 0,
  0, 0
);
INSERT INTO StyleOptions (
  StyleName, GarmentType, Active, WildStyle, Description, Gender, UStyle, FNeckline, BNeckline, UClosure,
  BDarts, YokeSeam, YokeStyle, CollarStyleLine, CollarRollType, ShawlType, NotchShape, LapelStyle, LapelShape,
  Lining, SleeveHemShape, SleeveGodetStyle, SleevePleat, SleeveSeam, RaglanStyle, ArmholeType, PeplumStyle,
  KimonoStyle, SkirtWrapShape, MidriffStyle, CbBackStyle, InsetPleats, NumGores, NumTiers, SkirtFlounce,
  StrapStyle, CasingStyle, WaistFit, HemlineSweep, HemShape, GodetStyle, SleeveLenOption, Styleline,
  SheathLenOption, LStyle, LWaist, LDarts, NumBWaistDarts, CrotchCut, PantLegStyle, PantLenOption, FDarts
) VALUES (
  'Princess_Jacket', 4, 1, 1, 'A short sleeveless jacket with shoulder princess seams.', 1, 2, 1, 1, 1, 5, 1,
  1, 1, 3, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 3, 1, 1, 1, 4, 1, 1, 0, 0, 0, 0,
  0, 0, 0, 1
);
INSERT INTO StyleOptions (
  StyleName, GarmentType, Active, WildStyle, Description, Gender, UStyle, FNeckline, BNeckline, UClosure,
  BDarts, YokeSeam, YokeStyle, CollarStyleLine, CollarRollType, ShawlType, NotchShape, LapelStyle, LapelShape,
  Lining, SleeveHemShape, SleeveGodetStyle, SleevePleat, SleeveSeam, RaglanStyle, ArmholeType, PeplumStyle,
  KimonoStyle, SkirtWrapShape, MidriffStyle, CbBackStyle, InsetPleats, NumGores, NumTiers, SkirtFlounce,
  StrapStyle, CasingStyle, WaistFit, HemlineSweep, HemShape, GodetStyle, SleeveLenOption, Styleline,
  SheathLenOption, LStyle, LWaist, LDarts, NumBWaistDarts, CrotchCut, PantLegStyle, PantLenOption, FDarts
) VALUES (
  'Sailor_Pants', 6, 1, 1, 'Sailor pants with a waistband and slim legs.', 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
  0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 4, 1, 1, 1, 1, 1, 5, 0
);
INSERT INTO StyleText (
  StyleName, GarmentType, UStyle, LStyle, FNeckline, BNeckline, UClosure, BClosure, FDarts, BDarts, ULength,
  CollarStyle, CollarRollType, CollarStyleLine, ShawlType, NotchShape, LapelStyle, LapelShape, Lining,
  SleeveStyle, SleeveCuff, SleeveLenOption, SleeveGodetStyle, SleevePlacket, SleeveHemShape, RaglanStyle,
  SleevePleat, SleeveSeam, LPocket, WaistFit, HemlineSweep, HemlineTreatment, HemShape, GodetStyle,
  InsetPleats, MidriffStyle, KimonoStyle, FWaistStyle, BWaistStyle, UYoke, LYoke, YokeSeam, YokeStyle,
  NumTiers, NumGores, CbBackStyle, PeplumStyle, SkirtWrapShape, SkirtFlounce, TrainStyle, TrainWaist,
  TrainHemline, FDartShape, BDartShape, SheathLenOption, LClosure, LWaistline, LDarts, PantLenOption,
  PantsHemline, PantLegStyle, CrotchCut
) VALUES (
  'Banded_Tank', 2, 'Banded Tank', 'Classic', 'Jewel', 'Jewel', 'Single Breasted', 'No Closure', 'No Darts',
  'Shoulder', 'No Waistline', 'No Collar', 'Roll', 'Straight', 'Standard', 'Straight', 'Traditional',
  'Straight', 'Facings Only', 'No Sleeve', 'No Cuff', 'Wrist', 'Triangle', 'No Placket', 'Straight',
  'One Piece', 'Vertical', 'Tapered', 'No Pocket', 'Unfitted', 'Straight', 'None', 'Straight', 'Triangle',
  'Side Panel', 'Straight', 'Rounded', 'Straight', 'Straight', 'No Yoke', 'Straight', 'Armhole', 'Straight',
  '3 Tiers', '6 Gore', 'Straight', 'Straight', 'Straight', 'Circular', 'No Train', 'Fitted', 'Straight',
  'Straight', 'Straight', '', '', '', '', '', '', '', ''
);
INSERT INTO StyleText (
  StyleName, GarmentType, UStyle, LStyle, FNeckline, BNeckline, UClosure, BClosure, FDarts, BDarts, ULength,
  CollarStyle, CollarRollType, CollarStyleLine, ShawlType, NotchShape, LapelStyle, LapelShape, Lining,
  SleeveStyle, SleeveCuff, SleeveLenOption, SleeveGodetStyle, SleevePlacket, SleeveHemShape, RaglanStyle,
  SleevePleat, SleeveSeam, LPocket, WaistFit, HemlineSweep, HemlineTreatment, HemShape, GodetStyle,
  InsetPleats, MidriffStyle, KimonoStyle, FWaistStyle, BWaistStyle, UYoke, LYoke, YokeSeam, YokeStyle,
  NumTiers, NumGores, CbBackStyle, PeplumStyle, SkirtWrapShape, SkirtFlounce, TrainStyle, TrainWaist,
  TrainHemline, FDartShape, BDartShape, SheathLenOption, LClosure, LWaistline, LDarts, PantLenOption,
  PantsHemline, PantLegStyle, CrotchCut
) VALUES (
  'Princess_Jacket', 4, 'Shoulder Princess', 'Classic', 'Jewel', 'Jewel', 'Single Breasted', 'No Closure',
  'Shoulder Gored', 'Shoulder Gored', 'No Waistline', 'No Collar', 'Roll', 'Straight', 'Standard', 'Straight', 'Traditional',
  'Straight', 'Facings Only', 'No Sleeve', 'No Cuff', 'Wrist', 'Triangle', 'No Placket', 'Straight',
  'One Piece', 'Vertical', 'Tapered', 'No Pocket', 'Unfitted', 'Straight', 'None', 'Straight', 'Triangle',
  'Side Panel', 'Straight', 'Rounded', 'Straight', 'Straight', 'No Yoke', 'Straight', 'Armhole', 'Straight',
  '3 Tiers', '6 Gore', 'Straight', 'Straight', 'Straight', 'Circular', 'No Train', 'Fitted', 'Straight',
  'Straight', 'Straight', 'Short', '', '', '', '', '', '', ''
);
INSERT INTO StyleText (
  StyleName, GarmentType, UStyle, LStyle, FNeckline, BNeckline, UClosure, BClosure, FDarts, BDarts, ULength,
  CollarStyle, CollarRollType, CollarStyleLine, ShawlType, NotchShape, LapelStyle, LapelShape, Lining,
  SleeveStyle, SleeveCuff, SleeveLenOption, SleeveGodetStyle, SleevePlacket, SleeveHemShape, RaglanStyle,
  SleevePleat, SleeveSeam, LPocket, WaistFit, HemlineSweep, HemlineTreatment, HemShape, GodetStyle,
  InsetPleats, MidriffStyle, KimonoStyle, FWaistStyle, BWaistStyle, UYoke, LYoke, YokeSeam, YokeStyle,
  NumTiers, NumGores, CbBackStyle, PeplumStyle, SkirtWrapShape, SkirtFlounce, TrainStyle, TrainWaist,
  TrainHemline, FDartShape, BDartShape, SheathLenOption, LClosure, LWaistline, LDarts, PantLenOption,
  PantsHemline, PantLegStyle, CrotchCut
) VALUES (
  'Sailor_Pants', 6, '', 'Sailor', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
  '', '', '', '', '', '', 'Fitted', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
  '', '', '', '', '', '', '', 'No Closure', 'Waistband', 'Darts', 'Pant', 'None', 'Slim Cut', 'Slack Cut'
);
INSERT INTO StyleSettings (StyleName, GarmentType, ShoulderLength, NeckWidth, FNeckDepth, BNeckDepth) VALUES ('Banded_Tank', 2, -1, 2.25, 7, 1.5);
INSERT INTO StyleSettings (StyleName, GarmentType) VALUES ('Princess_Jacket', 4);
INSERT INTO StyleSettings (StyleName, GarmentType) VALUES ('Sailor_Pants', 6);
