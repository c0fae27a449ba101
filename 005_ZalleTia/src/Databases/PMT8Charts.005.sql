-- 005_ZalleTia (yardage calculator): the tables and columns it reads and writes in the shared charts database
-- <Program>Charts.sdf. For the lead to merge into 001_PMUpgradeWizard80/src/Databases/PMT8Charts.sql:
--   Settings, Config and StyleOptions already stand there; add the columns listed here that are missing
--   (and the values of their row 0); YCRecentFiles, Layouts and Stripes are 005's own and go in whole.
-- As it stands this file also makes a charts database that 005 runs on by itself (its tests use it so).
-- Booleans are written by the program as 'True'/'False' text in some UPDATEs, which SQLite keeps as text.
CREATE TABLE Settings (
  ID INT NOT NULL PRIMARY KEY,
  Units INT NULL, Skin NVARCHAR(50) NULL, Rotate BIT NULL, ShowSuperTips BIT NULL, LastUpdate NVARCHAR(50) NULL,
  LastSavePath NVARCHAR(260) NULL, LastOpenPath NVARCHAR(260) NULL, OpenStyleName NVARCHAR(100) NULL,
  OpenYC BIT NULL, IsLayout BIT NULL,
  AllToBlack BIT NULL, PrintMarks BIT NULL, PrintMarkStyle INT NULL, LineWidth INT NULL,
  YCFontName NVARCHAR(100) NULL, YCTextHeight FLOAT NULL, YCTextAngle FLOAT NULL, YCTextColor INT NULL,
  YCWindowState INT NULL
);
INSERT INTO Settings (ID, Units, Skin, Rotate, ShowSuperTips, LastUpdate, LastSavePath, LastOpenPath, OpenStyleName,
  OpenYC, IsLayout, AllToBlack, PrintMarks, PrintMarkStyle, LineWidth, YCFontName, YCTextHeight, YCTextAngle,
  YCTextColor, YCWindowState)
  VALUES (0, 0, 'Metropolis', 0, 1, 'October 01, 2026', '', '', '', 0, 0, 0, 0, 0, 1, 'Arial', 1, 0, -16777216, 0);

CREATE TABLE Config (
  ID INT NOT NULL PRIMARY KEY,
  WindowState INT NULL,
  formMainX INT NULL, formMainY INT NULL, formMainWidth INT NULL, formMainHeight INT NULL,
  formHelpX INT NULL, formHelpY INT NULL, formHelpWidth INT NULL, formHelpHeight INT NULL,
  formDockerX INT NULL, formDockerY INT NULL, formTextX INT NULL, formTextY INT NULL,
  SaveFiles BIT NULL, PrintMarks BIT NULL, PrintPDF BIT NULL,
  Reminder1 BIT NULL, Reminder2 BIT NULL, Reminder3 BIT NULL, Reminder4 BIT NULL, Reminder5 BIT NULL,
  RemShow1 INT NULL, RemShow2 INT NULL, RemShow3 INT NULL, RemShow4 INT NULL, RemShow5 INT NULL,
  RemText1 NVARCHAR(255) NULL, RemText2 NVARCHAR(255) NULL, RemText3 NVARCHAR(255) NULL, RemText4 NVARCHAR(255) NULL,
  RemText5 NVARCHAR(255) NULL,
  LaunchInstance BIT NULL, YCLastSavedFile1 NVARCHAR(260) NULL
);
INSERT INTO Config (ID, WindowState, formMainX, formMainY, formMainWidth, formMainHeight, formHelpX, formHelpY,
  formHelpWidth, formHelpHeight, formDockerX, formDockerY, formTextX, formTextY, SaveFiles, PrintMarks, PrintPDF,
  Reminder1, Reminder2, Reminder3, Reminder4, Reminder5, RemShow1, RemShow2, RemShow3, RemShow4, RemShow5,
  RemText1, RemText2, RemText3, RemText4, RemText5, LaunchInstance, YCLastSavedFile1)
  VALUES (0, 0, 500, 200, 1280, 720, 600, 225, 1000, 700, 200, 200, 200, 200, 0, 0, 0,
  0, 0, 0, 0, 0, 0, 0, 0, 0, 0, '', '', '', '', '', 1, '');

CREATE TABLE StyleOptions (
  StyleName NVARCHAR(100) NULL, GarmentType INT NULL, LayoutSaved BIT NULL
);

CREATE TABLE YCRecentFiles (
  ID INT NOT NULL PRIMARY KEY,
  Recent1 NVARCHAR(260) NULL, Recent2 NVARCHAR(260) NULL, Recent3 NVARCHAR(260) NULL, Recent4 NVARCHAR(260) NULL,
  Recent5 NVARCHAR(260) NULL, Recent6 NVARCHAR(260) NULL, Recent7 NVARCHAR(260) NULL, Recent8 NVARCHAR(260) NULL,
  Recent9 NVARCHAR(260) NULL, Recent10 NVARCHAR(260) NULL, Recent11 NVARCHAR(260) NULL, Recent12 NVARCHAR(260) NULL,
  Recent13 NVARCHAR(260) NULL, Recent14 NVARCHAR(260) NULL, Recent15 NVARCHAR(260) NULL, Recent16 NVARCHAR(260) NULL,
  Recent17 NVARCHAR(260) NULL, Recent18 NVARCHAR(260) NULL, Recent19 NVARCHAR(260) NULL, Recent20 NVARCHAR(260) NULL
);
INSERT INTO YCRecentFiles (ID) VALUES (0);

CREATE TABLE Layouts (
  StyleName NVARCHAR(100) NULL, GarmentType INT NULL, LayoutName NVARCHAR(100) NULL,
  Length FLOAT NULL, Width FLOAT NULL, TopSelvage FLOAT NULL, BottomSelvage FLOAT NULL,
  iSpreadType INT NULL, sSpreadType NVARCHAR(20) NULL, Swatch NVARCHAR(260) NULL, Fabric NVARCHAR(255) NULL,
  LayoutImage IMAGE NULL, SwatchImage IMAGE NULL
);

CREATE TABLE Stripes (
  StripeName NVARCHAR(100) NULL,
  RepeatWidth FLOAT NULL, RepeatLength FLOAT NULL, NumHorzStripes INT NULL, NumVertStripes INT NULL,
  Width0 FLOAT NULL, Width1 FLOAT NULL, Width2 FLOAT NULL, Width3 FLOAT NULL, Width4 FLOAT NULL,
  Width5 FLOAT NULL, Width6 FLOAT NULL, Width7 FLOAT NULL, Width8 FLOAT NULL, Width9 FLOAT NULL,
  WidthColor0 INT NULL, WidthColor1 INT NULL, WidthColor2 INT NULL, WidthColor3 INT NULL, WidthColor4 INT NULL,
  WidthColor5 INT NULL, WidthColor6 INT NULL, WidthColor7 INT NULL, WidthColor8 INT NULL, WidthColor9 INT NULL,
  Length0 FLOAT NULL, Length1 FLOAT NULL, Length2 FLOAT NULL, Length3 FLOAT NULL, Length4 FLOAT NULL,
  Length5 FLOAT NULL, Length6 FLOAT NULL, Length7 FLOAT NULL, Length8 FLOAT NULL, Length9 FLOAT NULL,
  LengthColor0 INT NULL, LengthColor1 INT NULL, LengthColor2 INT NULL, LengthColor3 INT NULL, LengthColor4 INT NULL,
  LengthColor5 INT NULL, LengthColor6 INT NULL, LengthColor7 INT NULL, LengthColor8 INT NULL, LengthColor9 INT NULL
);
