-- Tables of soldaro.documents.ext: documents, their signing chains and the signing flows set up per type.
USE de;

CREATE TABLE IF NOT EXISTS Documents (
  docID INT AUTO_INCREMENT PRIMARY KEY,
  docGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  docType INT NOT NULL DEFAULT 0,
  docNumber INT NOT NULL DEFAULT 0,
  docDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  docOwner VARCHAR(128) NOT NULL DEFAULT '',
  docAuthor VARCHAR(128) NOT NULL DEFAULT '',
  docCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  docComment TEXT NOT NULL DEFAULT '',
  docFirm INT NOT NULL DEFAULT 0,
  docDevisioin INT NOT NULL DEFAULT 0,
  docLink CHAR(36) NULL,
  docEx LONGTEXT NOT NULL DEFAULT '<data />',
  docStatus INT NOT NULL DEFAULT 0,
  docStarted DATETIME NULL,
  docAccepted DATETIME NULL,
  docReason VARCHAR(1000) NOT NULL DEFAULT '',
  UNIQUE KEY (docGUID), KEY (docType, docNumber), KEY (docLink));

CREATE TABLE IF NOT EXISTS DocumentsChain (
  dchID INT AUTO_INCREMENT PRIMARY KEY,
  dchGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  dchDocument INT NOT NULL,
  dchLevel INT NOT NULL DEFAULT 1,
  dchManager INT NOT NULL,
  dchAnswerStatus INT NOT NULL DEFAULT 0,
  dchAnswered DATETIME NULL,
  dchMemo TEXT NOT NULL DEFAULT '',
  KEY (dchDocument), UNIQUE KEY (dchGUID), FOREIGN KEY (dchDocument) REFERENCES Documents (docID) ON DELETE CASCADE);

CREATE TABLE IF NOT EXISTS DocumentsFlows (
  dtmID INT AUTO_INCREMENT PRIMARY KEY,
  dtmGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  dtmDocumentType INT NOT NULL,
  dtmFirm INT NOT NULL DEFAULT 0,
  dtmDevision INT NULL,
  dtmWarehouse INT NULL,
  dtmLinkType INT NOT NULL DEFAULT 2,
  dtmObjectID INT NOT NULL DEFAULT 0,
  dtmLevel INT NOT NULL DEFAULT 1,
  KEY (dtmDocumentType, dtmFirm));
