-- PM8Photos.sdf: the style photos database, current version (the upgrade wizard replaces it with the older one).
CREATE TABLE StylePhotos (
  StyleName NVARCHAR(100) NULL, GarmentType INT NULL
);
