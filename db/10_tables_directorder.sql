-- Tables of 004_soldarodirectorder (special orders for goods not in the price list): the orders,
-- their lines, prepayments, stock movements and status history. Author/Created/GUID get defaults.
USE de;

CREATE TABLE IF NOT EXISTS DirectOrder (
  dioID INT AUTO_INCREMENT PRIMARY KEY,
  dioGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  dioCreateDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  dioRunned DATETIME NULL,
  dioDevision INT NOT NULL DEFAULT 0,
  dioAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  dioContract INT NOT NULL DEFAULT 0,
  dioContactID INT NULL,
  dioContacts VARCHAR(500) NOT NULL DEFAULT '',
  dioPhone VARCHAR(64) NOT NULL DEFAULT '',
  dioNotify INT NOT NULL DEFAULT 0,
  dioDescription TEXT NOT NULL DEFAULT '',
  dioEx LONGTEXT NOT NULL DEFAULT '<data />',
  dioClosed DATETIME NULL,
  dioCRC VARCHAR(16) NOT NULL DEFAULT '',
  dioCanPay BOOLEAN NOT NULL DEFAULT 0,
  dioNotPayed BOOLEAN NOT NULL DEFAULT 0,
  KEY (dioDevision), KEY (dioContract));

-- dieSource: the GoodVendor (catalogue) ID; dieStatus: DirectStatus.disID, dieStatusEx its title.
CREATE TABLE IF NOT EXISTS DirectOrderEntry (
  dieID INT AUTO_INCREMENT PRIMARY KEY,
  dieGUID CHAR(36) NULL DEFAULT (UUID()),
  dieOrder INT NOT NULL,
  dieSource INT NOT NULL DEFAULT 0,
  dieArt VARCHAR(128) NOT NULL DEFAULT '',
  dieName VARCHAR(500) NOT NULL DEFAULT '',
  dieCount DOUBLE NOT NULL DEFAULT 0,
  diePrice DOUBLE NOT NULL DEFAULT 0,
  dieSalePrice DOUBLE NOT NULL DEFAULT 0,
  dieDiscountedPrice DOUBLE NOT NULL DEFAULT 0,
  diePayPrice DOUBLE NOT NULL DEFAULT 0,
  dieSerial VARCHAR(128) NOT NULL DEFAULT '',
  dieComment TEXT NOT NULL DEFAULT '',
  dieEx LONGTEXT NOT NULL DEFAULT '<data />',
  dieStatus INT NOT NULL DEFAULT 0,
  dieStatusEx VARCHAR(255) NOT NULL DEFAULT '',
  dieStatusDate DATETIME NULL,
  dieStop DATETIME NULL,
  dieShipment INT NOT NULL DEFAULT 0,
  dieVendor VARCHAR(255) NOT NULL DEFAULT '',
  dieNeedReserve BOOLEAN NOT NULL DEFAULT 0,
  dieGoodLink CHAR(36) NULL,
  dieDeleted DATETIME NULL,
  dieDeleter VARCHAR(128) NULL,
  KEY (dieOrder), KEY (dieGUID));

-- Prepayments (+) and refunds (-) of one line; dimManual rows may be deleted by hand.
CREATE TABLE IF NOT EXISTS DirectMoney (
  dimID INT AUTO_INCREMENT PRIMARY KEY,
  dimGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  dimLink CHAR(36) NULL,
  dimEntry INT NOT NULL,
  dimSumm DOUBLE NOT NULL DEFAULT 0,
  dimAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  dimCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  dimComment TEXT NOT NULL DEFAULT '',
  dimManual BOOLEAN NOT NULL DEFAULT 0,
  KEY (dimEntry));

-- Stock movements of one line: diwClient 0 goods received (a write-off is negative), 1 issued to the client.
CREATE TABLE IF NOT EXISTS DirectIO (
  diwID INT AUTO_INCREMENT PRIMARY KEY,
  diwLink CHAR(36) NULL,
  diwEntry INT NOT NULL,
  diwCount DOUBLE NOT NULL DEFAULT 0,
  diwPrice DOUBLE NOT NULL DEFAULT 0,
  diwClient BOOLEAN NOT NULL DEFAULT 0,
  diwComment VARCHAR(255) NOT NULL DEFAULT '',
  diwAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  diwDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (diwEntry));

CREATE TABLE IF NOT EXISTS DirectStatus (
  disID INT NOT NULL PRIMARY KEY,
  disTitle VARCHAR(255) NOT NULL DEFAULT '');
INSERT IGNORE INTO DirectStatus (disID, disTitle) VALUES (0, 'Создан'), (1, 'Запущен в работу'), (14, 'Списан в убыток');

CREATE TABLE IF NOT EXISTS DirectStatusHistory (
  dshID INT AUTO_INCREMENT PRIMARY KEY,
  dshEntry INT NOT NULL,
  dshStatus INT NOT NULL DEFAULT 0,
  dshDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  dshAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  dshComment TEXT NOT NULL DEFAULT '',
  KEY (dshEntry));

