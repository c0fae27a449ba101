-- PMT8Charts.sdf: the charts database of the PMT edition, current version (the one the upgrade wizard replaces
-- with the converted older file). Each table holds the columns the programs read and write.
CREATE TABLE Config (
  ID INT NOT NULL PRIMARY KEY,
  WindowState INT NULL,
  formMainX INT NULL, formMainY INT NULL, formMainWidth INT NULL, formMainHeight INT NULL,
  formHelpX INT NULL, formHelpY INT NULL, formHelpWidth INT NULL, formHelpHeight INT NULL,
  formDockerX INT NULL, formDockerY INT NULL, formTextX INT NULL, formTextY INT NULL,
  formTapeMeasX INT NULL, formTapeMeasY INT NULL
);
INSERT INTO Config (ID, WindowState, formMainX, formMainY, formMainWidth, formMainHeight, formHelpX, formHelpY,
  formHelpWidth, formHelpHeight, formDockerX, formDockerY, formTextX, formTextY, formTapeMeasX, formTapeMeasY)
  VALUES (0, 0, 500, 200, 1280, 720, 600, 225, 1000, 700, 200, 200, 200, 200, 200, 200);

CREATE TABLE Settings (
  ID INT NOT NULL PRIMARY KEY,
  Upgraded BIT NULL, Language NVARCHAR(50) NULL, PrintSquare BIT NULL, ShowSuperTips BIT NULL,
  InterfaceStyle INT NULL, DefaultUserStyle NVARCHAR(100) NULL
);
INSERT INTO Settings (ID, Upgraded, PrintSquare) VALUES (0, 0, 1);

CREATE TABLE Charts (
  ChartType INT NULL, Gender INT NULL
);

CREATE TABLE StyleOptions (
  GarmentType INT NULL,
  CollectionName NVARCHAR(100) NULL, CollectionDescription NVARCHAR(100) NULL, IsCollectionStyle BIT NULL,
  NeckFinish INT NULL, CorsetTabStyle INT NULL, SleeveTreatment INT NULL, TrimType INT NULL, CircleType INT NULL,
  ShelfBra BIT NULL
);

CREATE TABLE StyleText (
  GarmentType INT NULL,
  NeckFinish NVARCHAR(20) NULL, CorsetTabs NVARCHAR(20) NULL, SleeveTreatment NVARCHAR(20) NULL,
  TrimStyle NVARCHAR(20) NULL, CircleType NVARCHAR(20) NULL, BWaistShape NVARCHAR(20) NULL, FWaistShape NVARCHAR(20) NULL
);

CREATE TABLE StyleSettings (
  GarmentType INT NULL,
  TorsoCir FLOAT NULL, BodiceGathers FLOAT NULL, ZipperType INT NULL, PantHemMove FLOAT NULL,
  ShortsInseamLength FLOAT NULL, NeckSplit FLOAT NULL, BeltWidth FLOAT NULL
);

CREATE TABLE StyleSettings2 (
  GarmentType INT NULL
);

CREATE TABLE FitDefaults (
  PantHemMove FLOAT NULL, NeckSplit FLOAT NULL, BustPoint FLOAT NULL, FDarts INT NULL
);

CREATE TABLE Defaults (
  TopWaistLen FLOAT NULL, TopHighHipLen FLOAT NULL, TopHipLen FLOAT NULL, TopMidThighLen FLOAT NULL,
  TopKneeLen FLOAT NULL, TopLengthOption FLOAT NULL
);

CREATE TABLE PEStyles (
  Name NVARCHAR(100) NULL, LineType INT NULL, Width INT NULL, Color FLOAT NULL
);
INSERT INTO PEStyles (Name, LineType, Width, Color) VALUES ('Default', 0, 0, -16777216);
INSERT INTO PEStyles (Name, LineType, Width, Color) VALUES ('TraceMode', 0, 4, -4194112);
