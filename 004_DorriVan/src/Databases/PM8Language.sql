-- PM8Language.sdf: the translations of the program's texts (modLanguages.GetTranslation reads the row whose Original
-- is the English text and takes the column of udtGlobal.Language). A text without a row stays in English.
CREATE TABLE Translations (
  Original NVARCHAR(255) NOT NULL PRIMARY KEY, Spanish NVARCHAR(255) NULL, German NVARCHAR(255) NULL,
  French NVARCHAR(255) NULL, Chinese NVARCHAR(255) NULL, ChineseTraditional NVARCHAR(255) NULL
);
