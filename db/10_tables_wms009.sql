-- Tables of the warehouse part (009_soldarowms): pick tasks, vehicles, routes and their stops,
-- route scenarios; and the shop's ware documents that its loading and moving jobs write and read
-- (IF NOT EXISTS: the shop's own definitions win when it has them).
USE de;

-- The queue windows order their warehouse trees by town (the shop's Towns).
ALTER TABLE Towns ADD COLUMN IF NOT EXISTS townOrder INT NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS WMSQueueTasks (
  qctID INT AUTO_INCREMENT PRIMARY KEY,
  qctGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  qctTitle VARCHAR(255) NOT NULL DEFAULT '',
  qctWarehouse INT NOT NULL DEFAULT 0,
  qctDevision INT NULL,
  qctManager VARCHAR(128) NOT NULL DEFAULT '',
  qctDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  qctCompleted DATETIME NULL,
  qctAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)));

CREATE TABLE IF NOT EXISTS WMSCars (
  wmcID INT AUTO_INCREMENT PRIMARY KEY,
  wmcTitle VARCHAR(255) NOT NULL DEFAULT '',
  wmcGPSID VARCHAR(64) NOT NULL DEFAULT '',
  wmcWidth INT NOT NULL DEFAULT 0,
  wmcHeight INT NOT NULL DEFAULT 0,
  wmcDepth INT NOT NULL DEFAULT 0,
  wmcWeight INT NOT NULL DEFAULT 0,
  wmcCanLarge BOOLEAN NOT NULL DEFAULT 0,
  wmcAvgSpeed INT NOT NULL DEFAULT 0,
  wmcKMCost DOUBLE NOT NULL DEFAULT 0,
  wmcActive BOOLEAN NOT NULL DEFAULT 1,
  wmcComment VARCHAR(1000) NOT NULL DEFAULT '',
  wmcMainDriver INT NULL);

CREATE TABLE IF NOT EXISTS WMSTracks (
  wmstID INT AUTO_INCREMENT PRIMARY KEY,
  wmstDriver INT NULL,
  wmstCar INT NULL,
  wmstSheduled DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  wmstAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  wmstCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP);

CREATE TABLE IF NOT EXISTS WMSTrackEntry (
  wmteID INT AUTO_INCREMENT PRIMARY KEY,
  wmteTrack INT NOT NULL,
  wmtePosition INT NOT NULL DEFAULT 0,
  wmtePoint INT NOT NULL,
  wmteDistance INT NOT NULL DEFAULT 0,
  wmteTime INT NOT NULL DEFAULT 0,
  KEY (wmteTrack));

-- Route scenarios: goods of queue source wrtrSource (NULL: any) going from a warehouse (division
-- NULL: any of it) to another go first to division wrtrVia; wrtrTill NULL: no end date.
CREATE TABLE IF NOT EXISTS WMSChains (
  wtrtID INT AUTO_INCREMENT PRIMARY KEY,
  wtrtGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wrtrSource INT NULL,
  wrtrSourceWH INT NOT NULL,
  wrtrSourceDevision INT NULL,
  wrtrDestinationWH INT NOT NULL,
  wrtrDestinationDevision INT NULL,
  wrtrVia INT NOT NULL,
  wrtrLength INT NOT NULL DEFAULT 0,
  wrtrTill DATETIME NULL,
  wrtrAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  wrtrCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP);

-- The T-SQL table type of ID lists (declare @ids [dbo].[intIDs]).
CREATE TABLE IF NOT EXISTS intIDs (ID INT NOT NULL);

CREATE TABLE IF NOT EXISTS WareDocuments (
  wdcID INT AUTO_INCREMENT PRIMARY KEY,
  wdcGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wdcDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  wdcType INT NOT NULL DEFAULT 0,
  wdcDevision INT NULL,
  wdcWarehouse INT NULL,
  wdcNumber VARCHAR(64) NOT NULL DEFAULT '',
  wdcOriginalReceived DATETIME NULL,
  wdcContract INT NOT NULL DEFAULT 0,
  wdcClient INT NOT NULL DEFAULT 0,
  wdcSumm DOUBLE NOT NULL DEFAULT 0,
  wdEx LONGTEXT NOT NULL DEFAULT '<data />',
  wdcCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  wdcAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  wdcCompleted DATETIME NULL,
  wdcCompleteUser VARCHAR(128) NULL,
  wdcFirstComplete DATETIME NULL,
  wdcComment VARCHAR(1000) NOT NULL DEFAULT '',
  wdcCheck INT NULL,
  wdcLink CHAR(36) NULL,
  wdcStatus INT NOT NULL DEFAULT 0,
  wdcVersion INT NOT NULL DEFAULT 0,
  KEY (wdcType), KEY (wdcLink));

CREATE TABLE IF NOT EXISTS WareDocumentsEntry (
  wdeID INT AUTO_INCREMENT PRIMARY KEY,
  wdeGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wdeDocument INT NOT NULL,
  wdeDevision INT NOT NULL DEFAULT 0,
  wdeCode INT NOT NULL DEFAULT 0,
  wdeName VARCHAR(500) NOT NULL DEFAULT '',
  wdeCount DOUBLE NOT NULL DEFAULT 0,
  wdePrice DOUBLE NOT NULL DEFAULT 0,
  wdeNalog DOUBLE NULL,
  wdeLink CHAR(36) NULL,
  wdeMarkID INT NULL,
  wdeIgnorePrice BOOLEAN NOT NULL DEFAULT 0,
  wdeEx LONGTEXT NOT NULL DEFAULT '<data />',
  KEY (wdeDocument), KEY (wdeLink));

CREATE TABLE IF NOT EXISTS WareTransitEntry (
  wteID INT AUTO_INCREMENT PRIMARY KEY,
  wteLink CHAR(36) NOT NULL,
  wtePacket INT NOT NULL DEFAULT 0,
  wteDevision INT NOT NULL,
  wteGood INT NOT NULL,
  wteCount DOUBLE NULL,
  KEY (wteLink));
