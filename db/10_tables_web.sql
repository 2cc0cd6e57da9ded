-- Tables of the online store (014_soldaroweb): web orders and their statuses, web price levels and
-- their markups, the catalogue's vehicles kept per client, the table type of brand/part pairs.
USE de;

CREATE TABLE IF NOT EXISTS WebOrderStatus (
  wosID INT NOT NULL PRIMARY KEY,
  wosTitle VARCHAR(128) NOT NULL DEFAULT '',
  wosActive BOOLEAN NOT NULL DEFAULT 1,
  wosPos INT NOT NULL DEFAULT 0);
INSERT IGNORE INTO WebOrderStatus (wosID, wosTitle, wosPos) VALUES
  (1, 'Новые', 1), (2, 'В обработке', 2), (3, 'Выкуплено', 3), (4, 'Получено', 4), (9, 'Отказ', 9);

CREATE TABLE IF NOT EXISTS WebOrder (
  worID INT AUTO_INCREMENT PRIMARY KEY,
  worGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  worLink CHAR(36) NULL,
  worSource INT NOT NULL DEFAULT 0,
  worCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  worCode INT NOT NULL DEFAULT 0,
  worClient INT NOT NULL DEFAULT 0,
  worStatus INT NOT NULL DEFAULT 1,
  worStatusDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  worBrand VARCHAR(128) NOT NULL DEFAULT '',
  worNumber VARCHAR(128) NOT NULL DEFAULT '',
  worTitle VARCHAR(500) NOT NULL DEFAULT '',
  worCount INT NOT NULL DEFAULT 1,
  worPrice DECIMAL(18,2) NOT NULL DEFAULT 0,
  worLowPrice DECIMAL(18,2) NOT NULL DEFAULT 0,
  worWarehouse INT NOT NULL DEFAULT 0,
  worVendor INT NOT NULL DEFAULT 0,
  worPriceLevel INT NOT NULL DEFAULT 0,
  KEY (worStatus));

CREATE TABLE IF NOT EXISTS WebPrices (
  wedID INT AUTO_INCREMENT PRIMARY KEY,
  wedGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wedTitle VARCHAR(255) NOT NULL DEFAULT '',
  wedActive BOOLEAN NOT NULL DEFAULT 1,
  wedAdmin BOOLEAN NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS WebPricesEntry (
  wpeID INT AUTO_INCREMENT PRIMARY KEY,
  wpeGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wpePrice INT NOT NULL,
  wpeVendor INT NOT NULL DEFAULT 0,
  wpeSum DECIMAL(18,2) NOT NULL DEFAULT 0,
  wpeDiscount DECIMAL(18,2) NOT NULL DEFAULT 0,
  KEY (wpePrice, wpeVendor));

CREATE TABLE IF NOT EXISTS ImportVehicles (
  vehID INT AUTO_INCREMENT PRIMARY KEY,
  vehGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  vehClient INT NOT NULL DEFAULT 0,
  vehSource VARCHAR(64) NOT NULL DEFAULT '',
  vehTitle VARCHAR(255) NOT NULL DEFAULT '',
  vehDescription VARCHAR(2000) NOT NULL DEFAULT '',
  vehVIN VARCHAR(32) NOT NULL DEFAULT '',
  vehCatalog VARCHAR(64) NOT NULL DEFAULT '',
  vehSSD VARCHAR(1000) NOT NULL DEFAULT '',
  vehLastUse DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  vehEx LONGTEXT NOT NULL DEFAULT '<data />',
  KEY (vehVIN), KEY (vehClient));

-- The table type dbo.import_brandoem: pairs of brand and part number.
CREATE TABLE IF NOT EXISTS import_brandoem (brand VARCHAR(128) NOT NULL, oem VARCHAR(128) NOT NULL);
