-- PM8Designer.sdf: the designer's galleries (modDesignerDB). Styles holds the main styles of each garment type in the
-- columns <GarmentType>, <GarmentType>Images, <GarmentType>Tags (the tag is the style code udtStyle.UStyle/LStyle).
-- The option tables (UpperStyleOptions for tops and jumpsuits, PantsOptions, FitGarmentOptions) hold for each option
-- column C the caption C, the picture CImage (Drawings\Designer\<area>\<name>.png) and the code CTag that the
-- style keeps (udtStyle field, as modDesignerDB.GetInitialGalleryItem reads it); tag -1 hides a choice.

CREATE TABLE Styles (
  FitGarments NVARCHAR(100) NULL,
  FitGarmentsImages NVARCHAR(100) NULL,
  FitGarmentsTags INT NULL,
  Shirts NVARCHAR(100) NULL,
  ShirtsImages NVARCHAR(100) NULL,
  ShirtsTags INT NULL,
  Jackets NVARCHAR(100) NULL,
  JacketsImages NVARCHAR(100) NULL,
  JacketsTags INT NULL,
  Jumpsuits NVARCHAR(100) NULL,
  JumpsuitsImages NVARCHAR(100) NULL,
  JumpsuitsTags INT NULL,
  Pants NVARCHAR(100) NULL,
  PantsImages NVARCHAR(100) NULL,
  PantsTags INT NULL,
  Accessories NVARCHAR(100) NULL,
  AccessoriesImages NVARCHAR(100) NULL,
  AccessoriesTags INT NULL
);
INSERT INTO Styles (FitGarments, FitGarmentsImages, FitGarmentsTags, Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags, Jumpsuits, JumpsuitsImages, JumpsuitsTags, Pants, PantsImages, PantsTags, Accessories, AccessoriesImages, AccessoriesTags) VALUES ('Fitting Shirt', 'Blank', 1, 'Classic', 'Blank', 1, 'Classic Jacket', 'Blank', 1, 'Jumpsuit', 'Blank', 1, 'Classic', 'Blank', 1, 'Neck Tie', 'Blank', 1);
INSERT INTO Styles (FitGarments, FitGarmentsImages, FitGarmentsTags, Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags, Jumpsuits, JumpsuitsImages, JumpsuitsTags, Pants, PantsImages, PantsTags, Accessories, AccessoriesImages, AccessoriesTags) VALUES ('Fitting Pants', 'Blank', 2, 'Casual', 'Blank', 2, 'Shoulder Princess', 'Blank', 2, 'Playsuit', 'Blank', 2, 'Jeans', 'Blank', 2, 'Tied Bow Tie', 'Blank', 2);
INSERT INTO Styles (FitGarments, FitGarmentsImages, FitGarmentsTags, Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags, Jumpsuits, JumpsuitsImages, JumpsuitsTags, Pants, PantsImages, PantsTags, Accessories, AccessoriesImages, AccessoriesTags) VALUES ('Fitting Leotard', 'Blank', 3, 'Dress Shirt', 'Blank', 3, 'Armscye Princess', 'Blank', 3, 'Leotard', 'Blank', 3, 'Pull On', 'Blank', 3, 'Bow Tie', 'Blank', 3);
INSERT INTO Styles (FitGarments, FitGarmentsImages, FitGarmentsTags, Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags, Jumpsuits, JumpsuitsImages, JumpsuitsTags, Pants, PantsImages, PantsTags, Accessories, AccessoriesImages, AccessoriesTags) VALUES ('Fitting Dress', 'Blank', 4, 'Oversized', 'Blank', 4, 'Peplum', 'Blank', 4, 'Skirted Leotard', 'Blank', 4, 'Sailor', 'Blank', 4, 'Cummerbund', 'Blank', 4);
INSERT INTO Styles (FitGarments, FitGarmentsImages, FitGarmentsTags, Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags, Jumpsuits, JumpsuitsImages, JumpsuitsTags, Pants, PantsImages, PantsTags) VALUES ('Fitting Skirt', 'Blank', 5, 'Caftan', 'Blank', 5, 'Tail Coat', 'Blank', 5, 'Bodysuit', 'Blank', 5, 'Culottes', 'Blank', 5);
INSERT INTO Styles (Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags, Jumpsuits, JumpsuitsImages, JumpsuitsTags, Pants, PantsImages, PantsTags) VALUES ('Bike Shirt', 'Blank', 6, 'Classic Vest', 'Blank', 6, 'Maillot', 'Blank', 6, 'Dojo Pants', 'Blank', 6);
INSERT INTO Styles (Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags, Jumpsuits, JumpsuitsImages, JumpsuitsTags) VALUES ('Raglan', 'Blank', 7, 'Bolero Vest', 'Blank', 7, 'Tankini', 'Blank', 7);
INSERT INTO Styles (Shirts, ShirtsImages, ShirtsTags, Jackets, JacketsImages, JacketsTags) VALUES ('Yoked', 'Blank', 8, 'Formal Vest', 'Blank', 8);
INSERT INTO Styles (Shirts, ShirtsImages, ShirtsTags) VALUES ('Panel Shirt', 'Blank', 9);
INSERT INTO Styles (Shirts, ShirtsImages, ShirtsTags) VALUES ('Side Placket', 'Blank', 10);
INSERT INTO Styles (Shirts, ShirtsImages, ShirtsTags) VALUES ('Banded Tank', 'Blank', 11);
INSERT INTO Styles (Shirts, ShirtsImages, ShirtsTags) VALUES ('Hooded Wrap', 'Blank', 12);
CREATE TABLE UpperStyleOptions (
  Yokes NVARCHAR(100) NULL,
  YokesImage NVARCHAR(100) NULL,
  YokesTag INT NULL,
  YokeSeam NVARCHAR(100) NULL,
  YokeSeamImage NVARCHAR(100) NULL,
  YokeSeamTag INT NULL,
  YokeStyle NVARCHAR(100) NULL,
  YokeStyleImage NVARCHAR(100) NULL,
  YokeStyleTag INT NULL,
  PeplumStyle NVARCHAR(100) NULL,
  PeplumStyleImage NVARCHAR(100) NULL,
  PeplumStyleTag INT NULL,
  Belts NVARCHAR(100) NULL,
  BeltsImage NVARCHAR(100) NULL,
  BeltsTag INT NULL,
  KimonoSeam NVARCHAR(100) NULL,
  KimonoSeamImage NVARCHAR(100) NULL,
  KimonoSeamTag INT NULL,
  FNeck NVARCHAR(100) NULL,
  FNeckImage NVARCHAR(100) NULL,
  FNeckTag INT NULL,
  BNeck NVARCHAR(100) NULL,
  BNeckImage NVARCHAR(100) NULL,
  BNeckTag INT NULL,
  UClosure NVARCHAR(100) NULL,
  UClosureImage NVARCHAR(100) NULL,
  UClosureTag INT NULL,
  BClosure NVARCHAR(100) NULL,
  BClosureImage NVARCHAR(100) NULL,
  BClosureTag INT NULL,
  FDarts NVARCHAR(100) NULL,
  FDartsImage NVARCHAR(100) NULL,
  FDartsTag INT NULL,
  BDarts NVARCHAR(100) NULL,
  BDartsImage NVARCHAR(100) NULL,
  BDartsTag INT NULL,
  NumFTorsoDarts NVARCHAR(100) NULL,
  NumFTorsoDartsImage NVARCHAR(100) NULL,
  NumFTorsoDartsTag INT NULL,
  NumBTorsoDarts NVARCHAR(100) NULL,
  NumBTorsoDartsImage NVARCHAR(100) NULL,
  NumBTorsoDartsTag INT NULL,
  NumFWaistDarts NVARCHAR(100) NULL,
  NumFWaistDartsImage NVARCHAR(100) NULL,
  NumFWaistDartsTag INT NULL,
  NumBWaistDarts NVARCHAR(100) NULL,
  NumBWaistDartsImage NVARCHAR(100) NULL,
  NumBWaistDartsTag INT NULL,
  WaistFit NVARCHAR(100) NULL,
  WaistFitImage NVARCHAR(100) NULL,
  WaistFitTag INT NULL,
  CbStyle NVARCHAR(100) NULL,
  CbStyleImage NVARCHAR(100) NULL,
  CbStyleTag INT NULL,
  SleeveStyle NVARCHAR(100) NULL,
  SleeveStyleImage NVARCHAR(100) NULL,
  SleeveStyleTag INT NULL,
  SleeveLenOption NVARCHAR(100) NULL,
  SleeveLenOptionImage NVARCHAR(100) NULL,
  SleeveLenOptionTag INT NULL,
  SleeveSeam NVARCHAR(100) NULL,
  SleeveSeamImage NVARCHAR(100) NULL,
  SleeveSeamTag INT NULL,
  SleeveHemShape NVARCHAR(100) NULL,
  SleeveHemShapeImage NVARCHAR(100) NULL,
  SleeveHemShapeTag INT NULL,
  SleeveCuff NVARCHAR(100) NULL,
  SleeveCuffImage NVARCHAR(100) NULL,
  SleeveCuffTag INT NULL,
  SleevePlacket NVARCHAR(100) NULL,
  SleevePlacketImage NVARCHAR(100) NULL,
  SleevePlacketTag INT NULL,
  SleeveRaglan NVARCHAR(100) NULL,
  SleeveRaglanImage NVARCHAR(100) NULL,
  SleeveRaglanTag INT NULL,
  CollarStyle NVARCHAR(100) NULL,
  CollarStyleImage NVARCHAR(100) NULL,
  CollarStyleTag INT NULL,
  CollarStyleline NVARCHAR(100) NULL,
  CollarStylelineImage NVARCHAR(100) NULL,
  CollarStylelineTag INT NULL,
  CollarBand NVARCHAR(100) NULL,
  CollarBandImage NVARCHAR(100) NULL,
  CollarBandTag INT NULL,
  CollarRollType NVARCHAR(100) NULL,
  CollarRollTypeImage NVARCHAR(100) NULL,
  CollarRollTypeTag INT NULL,
  CollarShawlType NVARCHAR(100) NULL,
  CollarShawlTypeImage NVARCHAR(100) NULL,
  CollarShawlTypeTag INT NULL,
  CollarShawlNotch NVARCHAR(100) NULL,
  CollarShawlNotchImage NVARCHAR(100) NULL,
  CollarShawlNotchTag INT NULL,
  CollarLapelStyle NVARCHAR(100) NULL,
  CollarLapelStyleImage NVARCHAR(100) NULL,
  CollarLapelStyleTag INT NULL,
  CollarLapelShape NVARCHAR(100) NULL,
  CollarLapelShapeImage NVARCHAR(100) NULL,
  CollarLapelShapeTag INT NULL,
  CollarNotchShape NVARCHAR(100) NULL,
  CollarNotchShapeImage NVARCHAR(100) NULL,
  CollarNotchShapeTag INT NULL,
  Linings NVARCHAR(100) NULL,
  LiningsImage NVARCHAR(100) NULL,
  LiningsTag INT NULL,
  HemlineSweep NVARCHAR(100) NULL,
  HemlineSweepImage NVARCHAR(100) NULL,
  HemlineSweepTag INT NULL,
  HemlineTreatment NVARCHAR(100) NULL,
  HemlineTreatmentImage NVARCHAR(100) NULL,
  HemlineTreatmentTag INT NULL,
  FHemShape NVARCHAR(100) NULL,
  FHemShapeImage NVARCHAR(100) NULL,
  FHemShapeTag INT NULL,
  Pleats NVARCHAR(100) NULL,
  PleatsImage NVARCHAR(100) NULL,
  PleatsTag INT NULL,
  Length NVARCHAR(100) NULL,
  LengthImage NVARCHAR(100) NULL,
  LengthTag INT NULL,
  IntegratedPocket NVARCHAR(100) NULL,
  IntegratedPocketImage NVARCHAR(100) NULL,
  IntegratedPocketTag INT NULL,
  PantLegStyle NVARCHAR(100) NULL,
  PantLegStyleImage NVARCHAR(100) NULL,
  PantLegStyleTag INT NULL,
  PantLength NVARCHAR(100) NULL,
  PantLengthImage NVARCHAR(100) NULL,
  PantLengthTag INT NULL,
  LeotardLegStyle NVARCHAR(100) NULL,
  LeotardLegStyleImage NVARCHAR(100) NULL,
  LeotardLegStyleTag INT NULL
);
INSERT INTO UpperStyleOptions (Yokes, YokesImage, YokesTag, YokeSeam, YokeSeamImage, YokeSeamTag, YokeStyle, YokeStyleImage, YokeStyleTag, PeplumStyle, PeplumStyleImage, PeplumStyleTag, Belts, BeltsImage, BeltsTag, KimonoSeam, KimonoSeamImage, KimonoSeamTag, FNeck, FNeckImage, FNeckTag, BNeck, BNeckImage, BNeckTag, UClosure, UClosureImage, UClosureTag, BClosure, BClosureImage, BClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, NumFTorsoDarts, NumFTorsoDartsImage, NumFTorsoDartsTag, NumBTorsoDarts, NumBTorsoDartsImage, NumBTorsoDartsTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, WaistFit, WaistFitImage, WaistFitTag, CbStyle, CbStyleImage, CbStyleTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveLenOption, SleeveLenOptionImage, SleeveLenOptionTag, SleeveSeam, SleeveSeamImage, SleeveSeamTag, SleeveHemShape, SleeveHemShapeImage, SleeveHemShapeTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, SleevePlacket, SleevePlacketImage, SleevePlacketTag, SleeveRaglan, SleeveRaglanImage, SleeveRaglanTag, CollarStyle, CollarStyleImage, CollarStyleTag, CollarStyleline, CollarStylelineImage, CollarStylelineTag, CollarBand, CollarBandImage, CollarBandTag, CollarRollType, CollarRollTypeImage, CollarRollTypeTag, CollarShawlType, CollarShawlTypeImage, CollarShawlTypeTag, CollarShawlNotch, CollarShawlNotchImage, CollarShawlNotchTag, CollarLapelStyle, CollarLapelStyleImage, CollarLapelStyleTag, CollarLapelShape, CollarLapelShapeImage, CollarLapelShapeTag, CollarNotchShape, CollarNotchShapeImage, CollarNotchShapeTag, Linings, LiningsImage, LiningsTag, HemlineSweep, HemlineSweepImage, HemlineSweepTag, HemlineTreatment, HemlineTreatmentImage, HemlineTreatmentTag, FHemShape, FHemShapeImage, FHemShapeTag, Pleats, PleatsImage, PleatsTag, Length, LengthImage, LengthTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, LeotardLegStyle, LeotardLegStyleImage, LeotardLegStyleTag) VALUES ('Front Yoke OFF', 'Blank', 1, 'Seamless', 'Blank', 0, 'Straight', 'Blank', 1, 'Straight', 'Blank', 1, 'Front Belt OFF', 'Blank', 1, 'Kimono', 'Blank', 1, 'Jewel', 'Blank', 1, 'Jewel', 'Blank', 1, 'No Closure', 'Blank', 0, 'No Closure', 'Blank', 0, 'No Darts', 'Blank', 0, 'No Darts', 'Blank', 0, 'None', 'Blank', 0, 'None', 'Blank', 0, 'None', 'Blank', 0, 'None', 'Blank', 0, 'Fitted', 'Blank', 1, 'Center Back Fold', 'Blank', 1, 'Sleeveless', 'Blank', 0, 'Short', 'Blank', 1, 'Underarm', 'Blank', 1, 'Straight', 'Blank', 1, 'No Cuff', 'Blank', 0, 'No Placket', 'Blank', 0, 'One Piece', 'Blank', 1, 'No Collar', 'Blank', 0, 'Straight', 'Blank', 1, 'No Band', 'Blank', 0, 'Flat', 'Blank', 1, 'Notched Collar', 'Blank', 1, 'Square', 'Blank', 1, 'Notched', 'Blank', 1, 'Straight', 'Blank', 1, 'Square', 'Blank', 1, 'Facings', 'Blank', 1, 'Straight', 'Blank', 1, 'None', 'Blank', 0, 'Straight', 'Blank', 1, 'Center Front OFF', 'Blank', 1, 'Waist', 'Blank', 1, 'No Pocket', 'Blank', 0, 'Slim Cut', 'Blank', 1, 'Shorts', 'Blank', 1, 'Low Cut', 'Blank', 1);
INSERT INTO UpperStyleOptions (Yokes, YokesImage, YokesTag, YokeSeam, YokeSeamImage, YokeSeamTag, YokeStyle, YokeStyleImage, YokeStyleTag, PeplumStyle, PeplumStyleImage, PeplumStyleTag, Belts, BeltsImage, BeltsTag, KimonoSeam, KimonoSeamImage, KimonoSeamTag, FNeck, FNeckImage, FNeckTag, BNeck, BNeckImage, BNeckTag, UClosure, UClosureImage, UClosureTag, BClosure, BClosureImage, BClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, NumFTorsoDarts, NumFTorsoDartsImage, NumFTorsoDartsTag, NumBTorsoDarts, NumBTorsoDartsImage, NumBTorsoDartsTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, WaistFit, WaistFitImage, WaistFitTag, CbStyle, CbStyleImage, CbStyleTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveLenOption, SleeveLenOptionImage, SleeveLenOptionTag, SleeveSeam, SleeveSeamImage, SleeveSeamTag, SleeveHemShape, SleeveHemShapeImage, SleeveHemShapeTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, SleevePlacket, SleevePlacketImage, SleevePlacketTag, SleeveRaglan, SleeveRaglanImage, SleeveRaglanTag, CollarStyle, CollarStyleImage, CollarStyleTag, CollarStyleline, CollarStylelineImage, CollarStylelineTag, CollarBand, CollarBandImage, CollarBandTag, CollarRollType, CollarRollTypeImage, CollarRollTypeTag, CollarShawlType, CollarShawlTypeImage, CollarShawlTypeTag, CollarShawlNotch, CollarShawlNotchImage, CollarShawlNotchTag, CollarLapelStyle, CollarLapelStyleImage, CollarLapelStyleTag, CollarLapelShape, CollarLapelShapeImage, CollarLapelShapeTag, CollarNotchShape, CollarNotchShapeImage, CollarNotchShapeTag, Linings, LiningsImage, LiningsTag, HemlineSweep, HemlineSweepImage, HemlineSweepTag, HemlineTreatment, HemlineTreatmentImage, HemlineTreatmentTag, FHemShape, FHemShapeImage, FHemShapeTag, Pleats, PleatsImage, PleatsTag, Length, LengthImage, LengthTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, LeotardLegStyle, LeotardLegStyleImage, LeotardLegStyleTag) VALUES ('Back Yoke OFF', 'Blank', 2, 'Chest', 'Blank', 1, 'Vee', 'Blank', 2, 'Flared', 'Blank', 2, 'Back Belt OFF', 'Blank', 2, 'Dolman', 'Blank', 2, 'Jeweled Vee', 'Blank', 2, 'Scoop', 'Blank', 2, 'Single Breasted', 'Blank', 1, 'Back Zipper', 'Blank', 1, 'Shoulder Gored', 'Blank', 1, 'Shoulder Dart', 'Blank', 1, 'One', 'Blank', 1, 'One', 'Blank', 1, 'One', 'Blank', 1, 'One', 'Blank', 1, 'Semi-Fitted', 'Blank', 2, 'Center Back Seam', 'Blank', 2, 'Facing', 'Blank', 1, 'Elbow', 'Blank', 2, 'Back', 'Blank', 2, 'Gathered', 'Blank', 2, 'Barrel', 'Blank', 1, 'Tailored', 'Blank', 1, 'Two Piece', 'Blank', 2, 'Mandarin', 'Blank', 9, 'Curved', 'Blank', 2, 'Band', 'Blank', 1, 'Partial Roll', 'Blank', 2, 'Open Front', 'Blank', 2, 'Round', 'Blank', 2, 'Peaked', 'Blank', 2, 'Curved', 'Blank', 2, 'Round', 'Blank', 2, 'Lined', 'Blank', 2, 'Flared', 'Blank', 2, 'Faced Hem', 'Blank', 1, 'Shirttail', 'Blank', 2, 'Center Back OFF', 'Blank', 2, 'High Hip', 'Blank', 2, 'Patch', 'Blank', 1, 'Straight', 'Blank', 2, 'Bermuda', 'Blank', 2, 'Regular', 'Blank', 2);
INSERT INTO UpperStyleOptions (YokeSeam, YokeSeamImage, YokeSeamTag, YokeStyle, YokeStyleImage, YokeStyleTag, PeplumStyle, PeplumStyleImage, PeplumStyleTag, KimonoSeam, KimonoSeamImage, KimonoSeamTag, FNeck, FNeckImage, FNeckTag, BNeck, BNeckImage, BNeckTag, UClosure, UClosureImage, UClosureTag, BClosure, BClosureImage, BClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, NumFTorsoDarts, NumFTorsoDartsImage, NumFTorsoDartsTag, NumBTorsoDarts, NumBTorsoDartsImage, NumBTorsoDartsTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, WaistFit, WaistFitImage, WaistFitTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveLenOption, SleeveLenOptionImage, SleeveLenOptionTag, SleeveSeam, SleeveSeamImage, SleeveSeamTag, SleeveHemShape, SleeveHemShapeImage, SleeveHemShapeTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, SleevePlacket, SleevePlacketImage, SleevePlacketTag, CollarStyle, CollarStyleImage, CollarStyleTag, CollarRollType, CollarRollTypeImage, CollarRollTypeTag, CollarShawlType, CollarShawlTypeImage, CollarShawlTypeTag, CollarLapelStyle, CollarLapelStyleImage, CollarLapelStyleTag, HemlineTreatment, HemlineTreatmentImage, HemlineTreatmentTag, FHemShape, FHemShapeImage, FHemShapeTag, Pleats, PleatsImage, PleatsTag, Length, LengthImage, LengthTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, LeotardLegStyle, LeotardLegStyleImage, LeotardLegStyleTag) VALUES ('Shoulders', 'Blank', 2, 'Curved', 'Blank', 3, 'Gathered', 'Blank', 3, 'Gusseted', 'Blank', 3, 'Crew', 'Blank', 3, 'V-Neck', 'Blank', 3, 'Double Breasted', 'Blank', 2, 'Gusset', 'Blank', 2, 'Armscye Gored', 'Blank', 2, 'Neck Dart', 'Blank', 2, 'Two', 'Blank', 2, 'Two', 'Blank', 2, 'Two', 'Blank', 2, 'Two', 'Blank', 2, 'Unfitted', 'Blank', 3, 'Set-In', 'Blank', 2, 'Three Quarter', 'Blank', 3, 'Front', 'Blank', 3, 'Curved', 'Blank', 3, 'French', 'Blank', 2, 'Bias Bound', 'Blank', 2, 'Band', 'Blank', 10, 'Full Roll', 'Blank', 3, 'Wing Collar', 'Blank', 3, 'Cloverleaf', 'Blank', 3, 'Ruffle', 'Blank', 2, 'Weskit', 'Blank', 3, 'Side OFF', 'Blank', 3, 'Hip', 'Blank', 3, 'Welt', 'Blank', 2, 'Chevron', 'Blank', 3, 'Knee', 'Blank', 3, 'High Cut', 'Blank', 3);
INSERT INTO UpperStyleOptions (YokeSeam, YokeSeamImage, YokeSeamTag, YokeStyle, YokeStyleImage, YokeStyleTag, FNeck, FNeckImage, FNeckTag, BNeck, BNeckImage, BNeckTag, UClosure, UClosureImage, UClosureTag, BClosure, BClosureImage, BClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveLenOption, SleeveLenOptionImage, SleeveLenOptionTag, SleeveSeam, SleeveSeamImage, SleeveSeamTag, SleeveHemShape, SleeveHemShapeImage, SleeveHemShapeTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, CollarStyle, CollarStyleImage, CollarStyleTag, CollarRollType, CollarRollTypeImage, CollarRollTypeTag, HemlineTreatment, HemlineTreatmentImage, HemlineTreatmentTag, FHemShape, FHemShapeImage, FHemShapeTag, Pleats, PleatsImage, PleatsTag, Length, LengthImage, LengthTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, LeotardLegStyle, LeotardLegStyleImage, LeotardLegStyleTag) VALUES ('Side Seam', 'Blank', 3, 'Pointed', 'Blank', 4, 'Scoop', 'Blank', 4, 'Curved Vee', 'Blank', 4, 'Front Zipper', 'Blank', 3, 'Back Opening', 'Blank', 5, 'Neck Gored', 'Blank', 3, 'Armscye Dart', 'Blank', 3, 'Three', 'Blank', 3, 'Three', 'Blank', 3, 'Bell', 'Blank', 3, 'Wrist', 'Blank', 4, 'Overarm', 'Blank', 4, 'Pointed', 'Blank', 4, 'Band', 'Blank', 3, 'Peter Pan', 'Blank', 12, 'Stand', 'Blank', 4, 'Flounce', 'Blank', 3, 'Round Front', 'Blank', 4, 'Front Kick OFF', 'Blank', 4, 'Mid Thigh', 'Blank', 4, 'Flap', 'Blank', 3, 'Pedal Pusher', 'Blank', 4, 'Capri', 'Blank', 4, 'Boy Leg', 'Blank', 4);
INSERT INTO UpperStyleOptions (YokeSeam, YokeSeamImage, YokeSeamTag, FNeck, FNeckImage, FNeckTag, BNeck, BNeckImage, BNeckTag, UClosure, UClosureImage, UClosureTag, BClosure, BClosureImage, BClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveHemShape, SleeveHemShapeImage, SleeveHemShapeTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, CollarStyle, CollarStyleImage, CollarStyleTag, HemlineTreatment, HemlineTreatmentImage, HemlineTreatmentTag, FHemShape, FHemShapeImage, FHemShapeTag, Pleats, PleatsImage, PleatsTag, Length, LengthImage, LengthTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag) VALUES ('Armscye Seam', 'Blank', 4, 'V-Neck', 'Blank', 5, 'Square', 'Blank', 5, 'Button Placket', 'Blank', 4, 'Back Hooks', 'Blank', 6, 'Center Gored', 'Blank', 4, 'Center Dart', 'Blank', 4, 'Bishop', 'Blank', 4, 'Notched', 'Blank', 5, 'Western', 'Blank', 4, 'Sailor', 'Blank', 15, 'Godets', 'Blank', 4, 'Round Side', 'Blank', 5, 'Back Vent OFF', 'Blank', 5, 'Knee', 'Blank', 5, 'Side Seam', 'Blank', 6, 'Shorts', 'Blank', 5, 'Pant', 'Blank', 5);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, BNeck, BNeckImage, BNeckTag, UClosure, UClosureImage, UClosureTag, BClosure, BClosureImage, BClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveHemShape, SleeveHemShapeImage, SleeveHemShapeTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, CollarStyle, CollarStyleImage, CollarStyleTag, HemlineTreatment, HemlineTreatmentImage, HemlineTreatmentTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Curved Vee', 'Blank', 6, 'Boat', 'Blank', 6, 'Hidden Placket', 'Blank', 5, 'Lacing', 'Blank', 7, 'French Vee Dart', 'Blank', 5, 'Shoulder Gored', 'Blank', 5, 'Split', 'Blank', 5, 'Pleated', 'Blank', 6, 'Roll Up', 'Blank', 5, 'Notched', 'Blank', 18, 'Peplum', 'Blank', 5, 'Side Seam Slant', 'Blank', 7);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, BNeck, BNeckImage, BNeckTag, UClosure, UClosureImage, UClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveHemShape, SleeveHemShapeImage, SleeveHemShapeTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, CollarStyle, CollarStyleImage, CollarStyleTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Boat', 'Blank', 7, 'Crew', 'Blank', 7, 'Surplice', 'Blank', 10, 'Waist Dart Turned to Armhole', 'Blank', 6, 'Armscye Gored', 'Blank', 6, 'Cap', 'Blank', 6, 'Wing', 'Blank', 7, 'Wing', 'Blank', 6, 'Shawl', 'Blank', 20, 'Yoke', 'Blank', 9);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, UClosure, UClosureImage, UClosureTag, FDarts, FDartsImage, FDartsTag, BDarts, BDartsImage, BDartsTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, CollarStyle, CollarStyleImage, CollarStyleTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Vee Boat', 'Blank', 8, 'Side Button', 'Blank', 11, 'Waist Dart', 'Blank', 7, 'Armscye Unsewn', 'Blank', 7, 'Short Cap', 'Blank', 7, 'Angled', 'Blank', 7, 'Convertible', 'Blank', 25, 'Yoke Curved', 'Blank', 10);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, UClosure, UClosureImage, UClosureTag, BDarts, BDartsImage, BDartsTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, CollarStyle, CollarStyleImage, CollarStyleTag) VALUES ('Square', 'Blank', 9, 'Diagonal', 'Blank', 12, 'Back Vent', 'Blank', 8, 'Pleated', 'Blank', 8, 'Mock French', 'Blank', 8, 'Stand', 'Blank', 27);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, UClosure, UClosureImage, UClosureTag, BDarts, BDartsImage, BDartsTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag, CollarStyle, CollarStyleImage, CollarStyleTag) VALUES ('Lapel', 'Blank', 10, 'Front Opening', 'Blank', 14, 'Action Pleat', 'Blank', 9, 'Two Piece', 'Blank', 9, 'Tabbed', 'Blank', 9, 'Shirt', 'Blank', 28);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, UClosure, UClosureImage, UClosureTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Shawl', 'Blank', 11, 'Band', 'Blank', 16, 'Overarm Seam', 'Blank', 10, 'Ribbing', 'Blank', 10);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Surplice', 'Blank', 12, 'Oversized', 'Blank', 11, 'Shirt', 'Blank', 11);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Band', 'Blank', 13, 'Raglan', 'Blank', 12, 'Casing', 'Blank', 12);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Diagonal', 'Blank', 14, 'Dolman', 'Blank', 13, 'Binding', 'Blank', 13);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Shelley', 'Blank', 15, 'Darted Split', 'Blank', 14, 'Facing', 'Blank', 14);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Gathered', 'Blank', 16, 'Binding', 'Blank', 15, 'Ruffle', 'Blank', 15);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Taj', 'Blank', 17, 'Kimono', 'Blank', 16, 'Flounce', 'Blank', 16);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag, SleeveCuff, SleeveCuffImage, SleeveCuffTag) VALUES ('Tunic', 'Blank', 18, 'Center Placket', 'Blank', 17, 'Zipper Facing', 'Blank', 17);
INSERT INTO UpperStyleOptions (FNeck, FNeckImage, FNeckTag, SleeveStyle, SleeveStyleImage, SleeveStyleTag) VALUES ('Plunge', 'Blank', 19, 'Mock Two Piece', 'Blank', 18);
CREATE TABLE PantsOptions (
  Waistline NVARCHAR(100) NULL,
  WaistlineImage NVARCHAR(100) NULL,
  WaistlineTag INT NULL,
  DartStyle NVARCHAR(100) NULL,
  DartStyleImage NVARCHAR(100) NULL,
  DartStyleTag INT NULL,
  PantLegStyle NVARCHAR(100) NULL,
  PantLegStyleImage NVARCHAR(100) NULL,
  PantLegStyleTag INT NULL,
  PantLength NVARCHAR(100) NULL,
  PantLengthImage NVARCHAR(100) NULL,
  PantLengthTag INT NULL,
  NumFWaistDarts NVARCHAR(100) NULL,
  NumFWaistDartsImage NVARCHAR(100) NULL,
  NumFWaistDartsTag INT NULL,
  NumBWaistDarts NVARCHAR(100) NULL,
  NumBWaistDartsImage NVARCHAR(100) NULL,
  NumBWaistDartsTag INT NULL,
  Closure NVARCHAR(100) NULL,
  ClosureImage NVARCHAR(100) NULL,
  ClosureTag INT NULL,
  Hemline NVARCHAR(100) NULL,
  HemlineImage NVARCHAR(100) NULL,
  HemlineTag INT NULL,
  IntegratedPocket NVARCHAR(100) NULL,
  IntegratedPocketImage NVARCHAR(100) NULL,
  IntegratedPocketTag INT NULL
);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, DartStyle, DartStyleImage, DartStyleTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, Closure, ClosureImage, ClosureTag, Hemline, HemlineImage, HemlineTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('No Waistline', 'Blank', 0, 'Darts', 'Blank', 1, 'Slim Cut', 'Blank', 1, 'Shorts', 'Blank', 1, 'None', 'Blank', 0, 'None', 'Blank', 0, 'No Closure', 'Blank', 0, 'None', 'Blank', 0, 'No Pocket', 'Blank', 0);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, DartStyle, DartStyleImage, DartStyleTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, Closure, ClosureImage, ClosureTag, Hemline, HemlineImage, HemlineTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Waistband', 'Blank', 1, 'Pleats', 'Blank', 2, 'Straight', 'Blank', 2, 'Bermuda', 'Blank', 2, 'One', 'Blank', 1, 'One', 'Blank', 1, 'Front Zipper', 'Blank', 3, 'Ribbing', 'Blank', 4, 'Patch', 'Blank', 1);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, Closure, ClosureImage, ClosureTag, Hemline, HemlineImage, HemlineTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Facing', 'Blank', 2, 'Chevron', 'Blank', 3, 'Knee', 'Blank', 3, 'Two', 'Blank', 2, 'Two', 'Blank', 2, 'Back Zipper', 'Blank', 6, 'Cuffed', 'Blank', 3, 'Welt', 'Blank', 2);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, NumFWaistDarts, NumFWaistDartsImage, NumFWaistDartsTag, NumBWaistDarts, NumBWaistDartsImage, NumBWaistDartsTag, Closure, ClosureImage, ClosureTag, Hemline, HemlineImage, HemlineTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Casing', 'Blank', 3, 'Pedal Pusher', 'Blank', 4, 'Capri', 'Blank', 4, 'Three', 'Blank', 3, 'Three', 'Blank', 3, 'Side Zipper', 'Blank', 7, 'Band', 'Blank', 2, 'Flap', 'Blank', 3);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, PantLegStyle, PantLegStyleImage, PantLegStyleTag, PantLength, PantLengthImage, PantLengthTag, Closure, ClosureImage, ClosureTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Elastic Back', 'Blank', 4, 'Shorts', 'Blank', 5, 'Pant', 'Blank', 5, 'Zipper Fly', 'Blank', 8, 'Side Seam', 'Blank', 6);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, Closure, ClosureImage, ClosureTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Elastic Front', 'Blank', 5, 'Button Fly', 'Blank', 9, 'Side Seam Slant', 'Blank', 7);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Contoured', 'Blank', 6, 'Yoke', 'Blank', 9);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag, IntegratedPocket, IntegratedPocketImage, IntegratedPocketTag) VALUES ('Drawstring', 'Blank', 7, 'Yoke Curved', 'Blank', 10);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag) VALUES ('Ribbing', 'Blank', 8);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag) VALUES ('Buckle', 'Blank', 9);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag) VALUES ('Suspenders', 'Blank', 10);
INSERT INTO PantsOptions (Waistline, WaistlineImage, WaistlineTag) VALUES ('Curved', 'Blank', 11);
CREATE TABLE FitGarmentOptions (
  FWaistDarts NVARCHAR(100) NULL,
  FWaistDartsImage NVARCHAR(100) NULL,
  FWaistDartsTag INT NULL,
  BWaistDarts NVARCHAR(100) NULL,
  BWaistDartsImage NVARCHAR(100) NULL,
  BWaistDartsTag INT NULL,
  BDarts NVARCHAR(100) NULL,
  BDartsImage NVARCHAR(100) NULL,
  BDartsTag INT NULL
);
INSERT INTO FitGarmentOptions (FWaistDarts, FWaistDartsImage, FWaistDartsTag, BWaistDarts, BWaistDartsImage, BWaistDartsTag, BDarts, BDartsImage, BDartsTag) VALUES ('None', 'Blank', 0, 'None', 'Blank', 0, 'No Darts', 'Blank', 0);
INSERT INTO FitGarmentOptions (FWaistDarts, FWaistDartsImage, FWaistDartsTag, BWaistDarts, BWaistDartsImage, BWaistDartsTag, BDarts, BDartsImage, BDartsTag) VALUES ('One', 'Blank', 1, 'One', 'Blank', 1, 'Shoulder Dart', 'Blank', 1);
INSERT INTO FitGarmentOptions (FWaistDarts, FWaistDartsImage, FWaistDartsTag, BWaistDarts, BWaistDartsImage, BWaistDartsTag, BDarts, BDartsImage, BDartsTag) VALUES ('Two', 'Blank', 2, 'Two', 'Blank', 2, 'Neck Dart', 'Blank', 2);
INSERT INTO FitGarmentOptions (FWaistDarts, FWaistDartsImage, FWaistDartsTag, BWaistDarts, BWaistDartsImage, BWaistDartsTag, BDarts, BDartsImage, BDartsTag) VALUES ('Three', 'Blank', 3, 'Three', 'Blank', 3, 'Armscye Dart', 'Blank', 3);
INSERT INTO FitGarmentOptions (BDarts, BDartsImage, BDartsTag) VALUES ('Center Dart', 'Blank', 4);
INSERT INTO FitGarmentOptions (BDarts, BDartsImage, BDartsTag) VALUES ('Shoulder Gored', 'Blank', 5);
INSERT INTO FitGarmentOptions (BDarts, BDartsImage, BDartsTag) VALUES ('Armscye Gored', 'Blank', 6);
INSERT INTO FitGarmentOptions (BDarts, BDartsImage, BDartsTag) VALUES ('Armscye Unsewn', 'Blank', 7);
INSERT INTO FitGarmentOptions (BDarts, BDartsImage, BDartsTag) VALUES ('Back Vent', 'Blank', 8);
INSERT INTO FitGarmentOptions (BDarts, BDartsImage, BDartsTag) VALUES ('Action Pleat', 'Blank', 9);
