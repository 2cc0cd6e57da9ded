-- Tables of 001_soldaroactives (assets: the register, their stock movements, asset documents).
-- Columns from what the code reads and writes; Author/Created/GUID get defaults.
USE de;

CREATE TABLE IF NOT EXISTS Actives (
  actID INT AUTO_INCREMENT PRIMARY KEY,
  actGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  actParent INT NULL,
  actExternalNumber VARCHAR(64) NOT NULL DEFAULT '',
  actCreateDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  actAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  actType INT NOT NULL DEFAULT 0,
  actTitle VARCHAR(500) NOT NULL DEFAULT '',
  actSerial VARCHAR(128) NOT NULL DEFAULT '',
  actWarehouse INT NULL,
  actDevision INT NULL,
  actManager VARCHAR(128) NULL,
  actPrice DOUBLE NULL DEFAULT 0,
  actLink CHAR(36) NULL,
  actComment VARCHAR(1000) NOT NULL DEFAULT '',
  actPlace VARCHAR(500) NOT NULL DEFAULT '',
  actFree BOOLEAN NOT NULL DEFAULT 0,
  actEx LONGTEXT NOT NULL DEFAULT '<data />',
  actDeleted DATETIME NULL,
  actDeleter VARCHAR(128) NULL,
  KEY (actParent), KEY (actLink));

CREATE TABLE IF NOT EXISTS ActivesIO (
  aioID INT AUTO_INCREMENT PRIMARY KEY,
  aioGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  aioLink CHAR(36) NULL,
  aioEntry INT NOT NULL,
  aioCount DOUBLE NOT NULL DEFAULT 0,
  aioPrice DOUBLE NOT NULL DEFAULT 0,
  aioDevision INT NOT NULL DEFAULT 0,
  aioComment VARCHAR(1000) NOT NULL DEFAULT '',
  aioDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  aioAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  aioCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (aioEntry), KEY (aioLink));

CREATE TABLE IF NOT EXISTS ActiveDocuments (
  actdID INT AUTO_INCREMENT PRIMARY KEY,
  actdGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  actdLink CHAR(36) NULL,
  actdType INT NOT NULL DEFAULT 0,
  actdInNumber VARCHAR(64) NOT NULL DEFAULT '',
  actdDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  actdComment VARCHAR(1000) NOT NULL DEFAULT '',
  actdEx LONGTEXT NOT NULL DEFAULT '<data />',
  actdAuthor VARCHAR(128) NOT NULL DEFAULT '',
  actdContract INT NOT NULL DEFAULT 0,
  actdDevision INT NOT NULL DEFAULT 0,
  actdCompleted DATETIME NULL,
  actdCompleter VARCHAR(128) NULL,
  actdFirstCompleted DATETIME NULL);

CREATE TABLE IF NOT EXISTS ActiveDocumentsEntry (
  acdeID INT AUTO_INCREMENT PRIMARY KEY,
  acdeGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  acdeLink CHAR(36) NULL,
  acdeDocument INT NOT NULL,
  acdeEntry INT NOT NULL,
  acdeCount DOUBLE NOT NULL DEFAULT 0,
  acdePrice DOUBLE NOT NULL DEFAULT 0,
  acdeComment VARCHAR(1000) NOT NULL DEFAULT '',
  acdeEx LONGTEXT NOT NULL DEFAULT '<data />',
  acdeAuthor VARCHAR(128) NOT NULL DEFAULT '',
  acdeCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (acdeDocument));

-- The code writes the author of a document and of its lines as ''; the server puts the login there.
CREATE TRIGGER IF NOT EXISTS ActiveDocuments_author BEFORE INSERT ON ActiveDocuments FOR EACH ROW
  SET NEW.actdAuthor = IF(NEW.actdAuthor = '', SUBSTRING_INDEX(USER(), '@', 1), NEW.actdAuthor);
CREATE TRIGGER IF NOT EXISTS ActiveDocumentsEntry_author BEFORE INSERT ON ActiveDocumentsEntry FOR EACH ROW
  SET NEW.acdeAuthor = IF(NEW.acdeAuthor = '', SUBSTRING_INDEX(USER(), '@', 1), NEW.acdeAuthor);
-- A saved document or line is rewritten with the author it was read with ('' while new): it keeps its own.
CREATE TRIGGER IF NOT EXISTS ActiveDocuments_author_kept BEFORE UPDATE ON ActiveDocuments FOR EACH ROW
  SET NEW.actdAuthor = IF(NEW.actdAuthor = '', OLD.actdAuthor, NEW.actdAuthor);
CREATE TRIGGER IF NOT EXISTS ActiveDocumentsEntry_author_kept BEFORE UPDATE ON ActiveDocumentsEntry FOR EACH ROW
  SET NEW.acdeAuthor = IF(NEW.acdeAuthor = '', OLD.acdeAuthor, NEW.acdeAuthor);
