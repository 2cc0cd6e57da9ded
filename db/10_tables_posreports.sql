-- Tables and views of 013_soldaroposreports (user-defined data exports).
USE de;

CREATE TABLE IF NOT EXISTS DataReports (
  drepID INT AUTO_INCREMENT PRIMARY KEY,
  drepGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  drepTitle VARCHAR(255) NOT NULL DEFAULT '',
  drepEx LONGTEXT NOT NULL DEFAULT '<data />',
  drepSQL LONGTEXT NOT NULL DEFAULT '',
  drepAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  drepMode INT NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS DataReportsParams (
  drpmID INT AUTO_INCREMENT PRIMARY KEY,
  drpmGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  drpmReport INT NOT NULL DEFAULT 0,
  drpmName VARCHAR(128) NOT NULL DEFAULT '',
  drpmTitle VARCHAR(255) NOT NULL DEFAULT '',
  drpmType INT NOT NULL DEFAULT 0,
  drpmEx LONGTEXT NOT NULL DEFAULT '<data />',
  drpmLast VARCHAR(1000) NOT NULL DEFAULT '',
  drpmPos INT NOT NULL DEFAULT 1,
  KEY (drpmReport));

-- drrType 0: drrObject is a Managers.mngID; 1: a DevisionManagersRoles.dmrID.
CREATE TABLE IF NOT EXISTS DataReportsRights (
  drrID INT AUTO_INCREMENT PRIMARY KEY,
  drrGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  drrLink CHAR(36) NULL,
  drrReport INT NOT NULL DEFAULT 0,
  drrType INT NOT NULL DEFAULT 0,
  drrObject INT NOT NULL DEFAULT 0,
  KEY (drrReport));

CREATE OR REPLACE VIEW datareports_List AS
  SELECT r.*, IFNULL(m.mngName, r.drepAuthor) AS mngName
  FROM DataReports r LEFT JOIN Managers m ON m.mngUID = r.drepAuthor;

CREATE OR REPLACE VIEW dataexport_access AS
  SELECT a.*, m.mngName, d.dmrTitle
  FROM DataReportsRights a
  LEFT JOIN Managers m ON a.drrType = 0 AND m.mngID = a.drrObject
  LEFT JOIN DevisionManagersRoles d ON a.drrType = 1 AND d.dmrID = a.drrObject;
