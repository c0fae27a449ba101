-- PMT8.ini: the licence database of the PMT edition. Its presence beside the programs names the edition; the
-- programs read Settings WHERE Program = @Program (LicenseID, Password). It ships with no licence row, so every
-- program stays in evaluation mode.
CREATE TABLE Settings (
  Program NVARCHAR(10) NOT NULL PRIMARY KEY, LicenseID INT NULL, Password NVARCHAR(100) NULL
);
