-- Tables of the stocktake counter (010_soldarorevision), shared with the shop's stocktake and goods;
-- columns are every one the parts read and write. Author/Created/GUID get defaults.
USE de;

CREATE TABLE IF NOT EXISTS Goods (
  tvCode INT AUTO_INCREMENT PRIMARY KEY,
  tvArt VARCHAR(128) NULL,
  tvName VARCHAR(500) NULL,
  tvSalePrice DOUBLE NOT NULL DEFAULT 0,
  tvLowPrice DOUBLE NOT NULL DEFAULT 0,
  tvGoodType INT NULL,
  tvIsMarked BOOLEAN NOT NULL DEFAULT 0,
  tvNalog INT NULL,
  tvParent INT NOT NULL DEFAULT 0,
  tvBonusMode INT NOT NULL DEFAULT 0,
  tvBonusValue INT NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS Barcode (
  bcData VARCHAR(64) NOT NULL,
  bcGood INT NOT NULL,
  KEY (bcData), KEY (bcGood));

CREATE TABLE IF NOT EXISTS Places (
  plcID INT AUTO_INCREMENT PRIMARY KEY,
  plcGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  plcAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  plcCreatedDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  plcDevision INT NOT NULL DEFAULT 0,
  plcMode INT NOT NULL DEFAULT 0,
  plcParent INT NULL,
  plcTitle INT NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS Revision (
  revID INT AUTO_INCREMENT PRIMARY KEY,
  revGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  revAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  revDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  revTitle VARCHAR(255) NOT NULL DEFAULT '',
  revComment TEXT NOT NULL DEFAULT '',
  revWarehouse INT NOT NULL DEFAULT 0,
  revDevision INT NULL,
  revLockChanges DATETIME NULL,
  revClosed DATETIME NULL,
  revCloser VARCHAR(128) NULL,
  revEx LONGTEXT NOT NULL DEFAULT '<data />');

-- The goods of a stocktake: reiCount is the quantity the books expect. Goods and their counts go with
-- their stocktake when the journal deletes it.
CREATE TABLE IF NOT EXISTS RevisionItems (
  reiID INT AUTO_INCREMENT PRIMARY KEY,
  reiRevision INT NOT NULL,
  reiTask INT NULL,
  reiCode INT NOT NULL,
  reiCount DOUBLE NOT NULL DEFAULT 0,
  reiComment VARCHAR(500) NOT NULL DEFAULT '',
  KEY (reiRevision, reiCode), FOREIGN KEY (reiRevision) REFERENCES Revision (revID) ON DELETE CASCADE);

-- What a counter counted of a stocktake's good at a place.
CREATE TABLE IF NOT EXISTS RevisionCount (
  recID INT AUTO_INCREMENT PRIMARY KEY,
  recEntry INT NOT NULL,
  recCount DOUBLE NOT NULL DEFAULT 0,
  recPlaceID INT NOT NULL DEFAULT 0,
  recComment VARCHAR(500) NOT NULL DEFAULT '',
  recManager VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  recDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (recEntry), FOREIGN KEY (recEntry) REFERENCES RevisionItems (reiID) ON DELETE CASCADE);

CREATE OR REPLACE VIEW shop_RevisionCountTotals AS
  SELECT recEntry, SUM(recCount) AS recCount FROM RevisionCount GROUP BY recEntry;

CREATE OR REPLACE VIEW shop_RevisionEntryHistory AS
  SELECT recID, recEntry, recCount, recPlaceID, recComment, recDate, recManager AS mngUID,
    IFNULL(mngName, recManager) AS mngName, CONCAT_WS('/', sec.plcTitle, Places.plcTitle) AS placeName
  FROM RevisionCount LEFT JOIN Managers ON mngUID = recManager LEFT JOIN Places ON plcID = recPlaceID LEFT JOIN Places sec ON sec.plcID = Places.plcParent;
