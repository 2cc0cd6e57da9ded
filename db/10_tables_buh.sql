-- Tables of 003_soldarobuh (accounting: incoming documents, cash operations, cash sections).
-- Columns and types from what the code reads and writes; Author/Created/GUID get defaults.
USE de;

CREATE TABLE IF NOT EXISTS ExternalDocuments (
  indID INT AUTO_INCREMENT PRIMARY KEY,
  indGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  indType INT NOT NULL DEFAULT 0,
  indNumber VARCHAR(64) NOT NULL DEFAULT '',
  indDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  indApplyDate DATETIME NULL,
  indContract INT NOT NULL DEFAULT 0,
  indSumm DOUBLE NOT NULL DEFAULT 0,
  indNalog DOUBLE NOT NULL DEFAULT 0,
  indComment VARCHAR(1000) NOT NULL DEFAULT '',
  indEDO BOOLEAN NOT NULL DEFAULT 0,
  indLink CHAR(36) NULL,
  indLinkEx CHAR(36) NULL,
  indFiles INT NOT NULL DEFAULT 0,
  `indEx` LONGTEXT NOT NULL DEFAULT '<data />',
  indApplyed DATETIME NULL,
  indApplyer VARCHAR(128) NULL,
  indAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  indCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (indGUID), KEY (indLink), KEY (indContract));

-- Tax lines of an incoming document (ctrlInvoiceNalogs): rate, sum with tax, tax; they go with their
-- document when the journal deletes it.
CREATE TABLE IF NOT EXISTS ExternalDocumentNalogs (
  ednID INT AUTO_INCREMENT PRIMARY KEY,
  ednDocument INT NOT NULL,
  ednStavka DOUBLE NOT NULL DEFAULT 0,
  ednSumm DOUBLE NOT NULL DEFAULT 0,
  ednNalog DOUBLE NOT NULL DEFAULT 0,
  KEY (ednDocument), FOREIGN KEY (ednDocument) REFERENCES ExternalDocuments (indID) ON DELETE CASCADE);

CREATE TABLE IF NOT EXISTS KKMOperations (
  kkmoID INT AUTO_INCREMENT PRIMARY KEY,
  kkmoGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  kkmoLink CHAR(36) NULL,
  kkmoMode INT NOT NULL DEFAULT 0,
  kkmoType INT NOT NULL DEFAULT 0,
  kkmoDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  kkmoCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  kkmoAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  kkmoDescription VARCHAR(1000) NOT NULL DEFAULT '',
  kkmoKKM INT NOT NULL DEFAULT 0,
  kkmoKKMContract INT NOT NULL DEFAULT 0,
  kkmoContract INT NOT NULL DEFAULT 0,
  kkmoSum DOUBLE NOT NULL DEFAULT 0,
  kkmoDevision INT NOT NULL DEFAULT 0,
  kkmoEx LONGTEXT NOT NULL DEFAULT '<data />',
  kkmoGoodTitle VARCHAR(255) NOT NULL DEFAULT '',
  kkmoGoodMode INT NOT NULL DEFAULT 0,
  kkmoGoodPaymode INT NOT NULL DEFAULT 0,
  kkmoPaymentMode INT NOT NULL DEFAULT 0,
  kkmoAccepted DATETIME NULL,
  kkmoAcceptor VARCHAR(128) NULL,
  kkmoSection INT NOT NULL DEFAULT 0,
  kkmoKKMNalog INT NOT NULL DEFAULT 6,
  kkmoKKMPayMode INT NOT NULL DEFAULT 0,
  kkmoNeedFiscal BOOLEAN NOT NULL DEFAULT 1,
  kkmoNeedSign BOOLEAN NOT NULL DEFAULT 0,
  kkmoVersion INT NOT NULL DEFAULT 1,
  kkmoSigned DATETIME NULL,
  kkmoSigner VARCHAR(128) NULL,
  kkmoManager INT NOT NULL DEFAULT 0,
  kkmoDDS INT NOT NULL DEFAULT 0,
  kkmoAttach INT NOT NULL DEFAULT 0,
  kkmoDiscard BOOLEAN NOT NULL DEFAULT 0,
  kkmoFiscalized BOOLEAN NOT NULL DEFAULT 0,
  KEY (kkmoGUID), KEY (kkmoLink));

CREATE TABLE IF NOT EXISTS KKMOperationEntry (
  kkmeID INT AUTO_INCREMENT PRIMARY KEY,
  kkmeGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  kkmeParent INT NOT NULL DEFAULT 0,
  kkmeLink CHAR(36) NULL,
  kkmeName VARCHAR(255) NOT NULL DEFAULT '',
  kkmeCount DOUBLE NOT NULL DEFAULT 0,
  kkmePrice DOUBLE NOT NULL DEFAULT 0,
  kkmeDevision INT NOT NULL DEFAULT 0,
  kkmeNalog INT NOT NULL DEFAULT 0,
  kkmeType INT NOT NULL DEFAULT 1,
  kkmeMode INT NOT NULL DEFAULT 4,
  kkmeSource INT NOT NULL DEFAULT 0,
  kkmeLocked BOOLEAN NOT NULL DEFAULT 0,
  KEY (kkmeParent));

CREATE TABLE IF NOT EXISTS CashSections (
  cshsID INT AUTO_INCREMENT PRIMARY KEY,
  cshsGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  cshsTitle VARCHAR(255) NOT NULL DEFAULT '',
  cshsKKMID INT NOT NULL DEFAULT 0,
  cshsActive BOOLEAN NOT NULL DEFAULT 1);

