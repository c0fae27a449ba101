-- 003 (pattern editor): the tables and columns it reads and writes in the shared charts database
-- (gsChartsData = Databases\<edition>Charts.sdf). To be merged by the lead into
-- 001_PMUpgradeWizard80/src/Databases/PMT8Charts.sql: Settings and Config add 003's columns to
-- the shared tables; PEStyles and PERecentFiles are 003's own. OpenPE and ResetPEToolbar hold the
-- text "True"/"False" (NVARCHAR), as 004 and 003 write them. The rows with ID = 0 are the ones
-- LoadSettings reads first and the UPDATEs target.

CREATE TABLE Settings (
  ID INT NOT NULL PRIMARY KEY,
  Units INT NULL, Skin NVARCHAR(50) NULL, UnGroup BIT NULL, ShowSuperTips BIT NULL, LastUpdate NVARCHAR(50) NULL,
  LastSavePath NVARCHAR(260) NULL, LastOpenPath NVARCHAR(260) NULL, OpenStyleName NVARCHAR(100) NULL,
  OpenPE NVARCHAR(5) NULL, OpenYC BIT NULL,
  AllToBlack BIT NULL, PrintMarks BIT NULL, PrintMarkStyle INT NULL, LineWidth INT NULL,
  ObjLineWidth INT NULL, ObjLineStyle INT NULL, ObjLineColor INT NULL, DefaultUserStyle NVARCHAR(100) NULL,
  PEFontName NVARCHAR(100) NULL, PETextHeight FLOAT NULL, PETextAngle FLOAT NULL, PETextColor INT NULL,
  PEWindowState INT NULL, ResetPEToolbar NVARCHAR(5) NULL
);
INSERT INTO Settings (ID, Units, Skin, UnGroup, ShowSuperTips, OpenPE, OpenYC, AllToBlack, PrintMarks, PrintMarkStyle,
  LineWidth, ObjLineWidth, ObjLineStyle, ObjLineColor, DefaultUserStyle, PEFontName, PETextHeight, PETextAngle,
  PETextColor, PEWindowState, ResetPEToolbar)
  VALUES (0, 0, 'Metropolis', 0, 0, 'False', 0, 0, 1, 0, 1, 0, 0, -16777216, '', 'Arial', 0.25, 0,
  -16777216, 0, 'False');

CREATE TABLE Config (
  ID INT NOT NULL PRIMARY KEY,
  WindowState INT NULL, LaunchInstance BIT NULL,
  formMainX INT NULL, formMainY INT NULL, formMainWidth INT NULL, formMainHeight INT NULL,
  formHelpX INT NULL, formHelpY INT NULL, formHelpWidth INT NULL, formHelpHeight INT NULL,
  formDockerX INT NULL, formDockerY INT NULL, formTextX INT NULL, formTextY INT NULL,
  formTapeMeasX INT NULL, formTapeMeasY INT NULL,
  SaveFiles BIT NULL, PrintMarks BIT NULL, PrintPDF BIT NULL,
  Reminder1 BIT NULL, Reminder2 BIT NULL, Reminder3 BIT NULL, Reminder4 BIT NULL, Reminder5 BIT NULL,
  RemShow1 INT NULL, RemShow2 INT NULL, RemShow3 INT NULL, RemShow4 INT NULL, RemShow5 INT NULL,
  RemText1 NVARCHAR(255) NULL, RemText2 NVARCHAR(255) NULL, RemText3 NVARCHAR(255) NULL, RemText4 NVARCHAR(255) NULL,
  RemText5 NVARCHAR(255) NULL,
  PELastSavedFile1 NVARCHAR(260) NULL
);
INSERT INTO Config (ID, WindowState, LaunchInstance, formMainX, formMainY, formMainWidth, formMainHeight, formHelpX,
  formHelpY, formHelpWidth, formHelpHeight, formDockerX, formDockerY, formTextX, formTextY, formTapeMeasX, formTapeMeasY,
  SaveFiles, PrintMarks, PrintPDF, Reminder1, Reminder2, Reminder3, Reminder4, Reminder5)
  VALUES (0, 0, 0, 100, 50, 1280, 800, 600, 225, 1000, 700, 400, 400, 400, 400, 400, 400,
  1, 1, 0, 0, 0, 0, 0, 0);

CREATE TABLE PEStyles (
  Name NVARCHAR(100) NOT NULL PRIMARY KEY,
  LineType INT NULL, Width INT NULL, Color INT NULL
);

CREATE TABLE PERecentFiles (
  ID INT NOT NULL PRIMARY KEY,
  Recent1 NVARCHAR(260) NULL, Recent2 NVARCHAR(260) NULL, Recent3 NVARCHAR(260) NULL, Recent4 NVARCHAR(260) NULL,
  Recent5 NVARCHAR(260) NULL, Recent6 NVARCHAR(260) NULL, Recent7 NVARCHAR(260) NULL, Recent8 NVARCHAR(260) NULL,
  Recent9 NVARCHAR(260) NULL, Recent10 NVARCHAR(260) NULL, Recent11 NVARCHAR(260) NULL, Recent12 NVARCHAR(260) NULL,
  Recent13 NVARCHAR(260) NULL, Recent14 NVARCHAR(260) NULL, Recent15 NVARCHAR(260) NULL, Recent16 NVARCHAR(260) NULL,
  Recent17 NVARCHAR(260) NULL, Recent18 NVARCHAR(260) NULL, Recent19 NVARCHAR(260) NULL, Recent20 NVARCHAR(260) NULL
);
INSERT INTO PERecentFiles (ID) VALUES (0);
