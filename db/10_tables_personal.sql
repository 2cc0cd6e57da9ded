-- Tables of 005_soldaropersonal: vacancies, time-clock devices, payroll settings, accruals and
-- corrections. Columns and types from what the code reads and writes; Author/Created/GUID get defaults.
USE de;

CREATE TABLE IF NOT EXISTS PersonalVacancy (
  vacID INT AUTO_INCREMENT PRIMARY KEY,
  vacTitle VARCHAR(255) NOT NULL DEFAULT '',
  vacDevision INT NOT NULL DEFAULT 0,
  vacCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  vacAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  vacActive BOOLEAN NOT NULL DEFAULT 1,
  vacZPFrom DOUBLE NOT NULL DEFAULT 0,
  vacZPTo DOUBLE NOT NULL DEFAULT 0,
  vacMode INT NOT NULL DEFAULT 0,
  vacTasks LONGTEXT NOT NULL DEFAULT '',
  vacMust LONGTEXT NOT NULL DEFAULT '',
  vacConditions LONGTEXT NOT NULL DEFAULT '',
  vacComment LONGTEXT NOT NULL DEFAULT '');

CREATE TABLE IF NOT EXISTS PersonalPretendent (
  preID INT AUTO_INCREMENT PRIMARY KEY,
  preVacancy INT NOT NULL,
  preAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  preCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  preName VARCHAR(255) NOT NULL DEFAULT '',
  prePhone VARCHAR(64) NOT NULL DEFAULT '',
  preBirth DATETIME NULL,
  preRateProf INT NOT NULL DEFAULT 0,
  preRateComm INT NOT NULL DEFAULT 0,
  preRateTotal INT NOT NULL DEFAULT 0,
  preComment LONGTEXT NOT NULL DEFAULT '',
  KEY (preVacancy), FOREIGN KEY (preVacancy) REFERENCES PersonalVacancy (vacID) ON DELETE CASCADE);

CREATE TABLE IF NOT EXISTS TabelDevice (
  tdvID INT NOT NULL PRIMARY KEY,
  tdvGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  tdvTitle VARCHAR(255) NOT NULL DEFAULT '',
  tdvSerial VARCHAR(128) NOT NULL DEFAULT '',
  tdvIP VARCHAR(64) NOT NULL DEFAULT '',
  tdvPort INT NOT NULL DEFAULT 0,
  tdvEx LONGTEXT NOT NULL DEFAULT '<data />');

CREATE TABLE IF NOT EXISTS KPITemplates (
  kpitID INT AUTO_INCREMENT PRIMARY KEY,
  kpitTitle VARCHAR(255) NOT NULL DEFAULT '',
  kpitActive BOOLEAN NOT NULL DEFAULT 1);

-- A pay setting: fund (zpsFound) of an employee, department or the whole (zpsObjectID 0).
CREATE TABLE IF NOT EXISTS FinanceZP (
  zpsID INT AUTO_INCREMENT PRIMARY KEY,
  zpsGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  zpsObjectID INT NOT NULL DEFAULT 0,
  zpsFound INT NOT NULL,
  zpsYear INT NULL,
  zpsMonth INT NULL,
  zpsValue DOUBLE NOT NULL DEFAULT 0,
  zpsEx LONGTEXT NOT NULL DEFAULT '<data />',
  zpsComment VARCHAR(1000) NOT NULL DEFAULT '',
  zpsDevision INT NULL,
  zpsBegin DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  zpsEnd DATETIME NULL,
  zpsAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  zpsCreateDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (zpsObjectID));
-- A setting for any department (Настройка оплаты shows 'Любое') is written with department 0;
-- it is kept as NULL, the mark of any department that the settings list's current-department filter reads.
CREATE TRIGGER IF NOT EXISTS FinanceZP_anydevision BEFORE INSERT ON FinanceZP FOR EACH ROW
  SET NEW.zpsDevision = NULLIF(NEW.zpsDevision, 0);
CREATE TRIGGER IF NOT EXISTS FinanceZP_anydevision_kept BEFORE UPDATE ON FinanceZP FOR EACH ROW
  SET NEW.zpsDevision = NULLIF(NEW.zpsDevision, 0);

-- An employee's accrual for a period, its entries by pay setting, and its corrections
-- (zpcIsPreout: an advance, deducted from the payout).
CREATE TABLE IF NOT EXISTS FinanceZPFixed (
  zfxID INT AUTO_INCREMENT PRIMARY KEY,
  zfxGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  zfxPeriod INT NOT NULL,
  zfxDevision INT NOT NULL DEFAULT 0,
  zfxPrimary BOOLEAN NOT NULL DEFAULT 0,
  zfxManager INT NOT NULL,
  zfxSumm DOUBLE NOT NULL DEFAULT 0,
  zfxAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  zfxCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  zfxOutputed DATETIME NULL,
  zfxOutputUser VARCHAR(128) NULL,
  zfxEx LONGTEXT NOT NULL DEFAULT '<data />',
  KEY (zfxPeriod, zfxManager));

CREATE TABLE IF NOT EXISTS FinanceZPFixedEntry (
  zpfID INT AUTO_INCREMENT PRIMARY KEY,
  zpfGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  zpfFix INT NOT NULL,
  zpfZPS INT NOT NULL DEFAULT 0,
  zpfSumIn DOUBLE NOT NULL DEFAULT 0,
  zpfSumOut DOUBLE NOT NULL DEFAULT 0,
  zpfPaySumm DOUBLE NOT NULL DEFAULT 0,
  zpfManual BOOLEAN NOT NULL DEFAULT 0,
  zpfAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  zpfCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  zpfEx LONGTEXT NOT NULL DEFAULT '<data />',
  KEY (zpfFix));

CREATE TABLE IF NOT EXISTS FinanceZPCorrectType (
  zpctID INT AUTO_INCREMENT PRIMARY KEY,
  zpctGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  zpctTitle VARCHAR(255) NOT NULL DEFAULT '',
  zpctActive BOOLEAN NOT NULL DEFAULT 1,
  zpctLevel INT NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS FinanceZPCorrect (
  zpcID INT AUTO_INCREMENT PRIMARY KEY,
  zpcGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  zpcFix INT NOT NULL,
  zpcComment VARCHAR(1000) NOT NULL DEFAULT '',
  zpcAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  zpcCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  zpcSum DOUBLE NOT NULL DEFAULT 0,
  zpcLocked BOOLEAN NOT NULL DEFAULT 0,
  zpcIsPreout BOOLEAN NOT NULL DEFAULT 0,
  zpcType INT NOT NULL DEFAULT 0,
  zpcLink VARCHAR(64) NULL,
  KEY (zpcFix));
