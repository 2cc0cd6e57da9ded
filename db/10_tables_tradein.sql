-- Tables of the trade-in part (008_soldarotradein): the used cars taken in, their expenses,
-- and the directors texted about sales.
USE de;
CREATE TABLE IF NOT EXISTS TradeinAutomobile (
  tiaID INT AUTO_INCREMENT PRIMARY KEY,
  tiaVIN VARCHAR(64) NOT NULL DEFAULT '',
  tiaClient INT NOT NULL DEFAULT 0,
  tiaComplectation INT NOT NULL DEFAULT 0,
  tiaDocName VARCHAR(255) NOT NULL DEFAULT '',
  tiaPTS VARCHAR(64) NOT NULL DEFAULT '',
  tiaPTSDate DATETIME NULL,
  tiaYear INT NOT NULL DEFAULT 0,
  tiaColor VARCHAR(100) NOT NULL DEFAULT '',
  tiaBuyDate DATETIME NULL,
  tiaBuyCost DOUBLE NOT NULL DEFAULT 0,
  tiaBuyManager INT NOT NULL DEFAULT 0,
  tiaSalePrice DOUBLE NOT NULL DEFAULT 0,
  tiaRun INT NOT NULL DEFAULT 0,
  tiaGosNumber VARCHAR(20) NOT NULL DEFAULT '',
  tiaEngineNumber VARCHAR(64) NOT NULL DEFAULT '',
  tiaNoPay BOOLEAN NOT NULL DEFAULT 0,
  tiaBuyMode INT NOT NULL DEFAULT 0,
  tiaBuyReturn DOUBLE NOT NULL DEFAULT 0,
  tiaCreditDebt DOUBLE NOT NULL DEFAULT 0,
  tiaDirectLost DOUBLE NOT NULL DEFAULT 0,
  tiaInvoice INT NOT NULL DEFAULT 0,
  tiaSale INT NOT NULL DEFAULT 0,
  tiaPayPrice DOUBLE NOT NULL DEFAULT 0,
  tiaImageStatus INT NOT NULL DEFAULT 0,
  tiaReserved DATETIME NULL,
  tiaReservedPhone VARCHAR(64) NULL,
  tiaPublish BOOLEAN NOT NULL DEFAULT 0,
  tiaGettedPTS BOOLEAN NOT NULL DEFAULT 0,
  tiaCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  tiaAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (tiaVIN), KEY (tiaInvoice));
CREATE TABLE IF NOT EXISTS TradeinDrops (
  tidID INT AUTO_INCREMENT PRIMARY KEY,
  tidAutoID INT NOT NULL,
  tidLink CHAR(36) NULL,
  tidDescription VARCHAR(1000) NOT NULL DEFAULT '',
  tidSum DOUBLE NOT NULL DEFAULT 0,
  tidDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  tidAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (tidAutoID), KEY (tidLink));
CREATE TABLE IF NOT EXISTS TradeinMsgSettings (
  timsID INT AUTO_INCREMENT PRIMARY KEY,
  timsWarehouse INT NOT NULL,
  timsDevision INT NOT NULL,
  timsManager INT NOT NULL);
-- What the characteristic dialogs (frmAutoSetting*) read and write besides the shop's columns.
ALTER TABLE AutoSettingsParams ADD COLUMN IF NOT EXISTS aspMust BOOLEAN NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS aspEx LONGTEXT NOT NULL DEFAULT '<data />';
ALTER TABLE AutoSettingsValues ADD COLUMN IF NOT EXISTS asvValueNumber DOUBLE NOT NULL DEFAULT 0;
