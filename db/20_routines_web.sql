-- Views and procedures of the online store (014_soldaroweb).
USE de;

-- Whether a price level is the administrators' one, and how many clients are bound to it.
CREATE OR REPLACE FUNCTION web_priceadmin(price INT) RETURNS BOOLEAN RETURN IFNULL((SELECT wedAdmin FROM WebPrices WHERE wedID = price), FALSE);
CREATE OR REPLACE FUNCTION web_pricelinks(price INT) RETURNS INT RETURN (SELECT COUNT(*) FROM Clients WHERE clWebPrices = price);

-- The order journal: orders with their warehouse, client, vendor and price level.
CREATE OR REPLACE VIEW web_Orders AS
  SELECT o.*, o.worCode AS worCodeInt, o.worBrand AS manShot, IFNULL(w.whID, 0) AS whID, IFNULL(w.whName, '') AS whName,
    IFNULL(c.clName, '') AS clName, IFNULL(c.clPhone, '') AS clPhone, IFNULL(v.clName, '') AS venName,
    IFNULL(p.wedTitle, '') AS wedTitle, web_priceadmin(o.worPriceLevel) AS wedAdmin
  FROM WebOrder o LEFT JOIN Warehouse w ON w.whID = o.worWarehouse LEFT JOIN Clients c ON c.clID = o.worClient
  LEFT JOIN Clients v ON v.clID = o.worVendor LEFT JOIN WebPrices p ON p.wedID = o.worPriceLevel;

-- Price levels with the number of clients bound to each.
CREATE OR REPLACE VIEW web_priceslist AS
  SELECT p.*, web_pricelinks(p.wedID) AS wedLinks FROM WebPrices p;

-- Vendors whose stock the price levels mark up (clients of the vendor type, 4).
CREATE OR REPLACE VIEW web_pricesvendors AS SELECT clID AS venID, clName AS venName FROM Clients WHERE clType = 4;

DELIMITER //
-- A client's web wallet: its top-ups taken at the cash desk (accepted cash operations of type 110).
CREATE OR REPLACE PROCEDURE web_WalletIO(client INT)
  SELECT kkmoID AS wepID, kkmoAccepted AS wepDate, CAST(kkmoSum AS DECIMAL(18,2)) AS wepSum,
    CONCAT('Пополнение в кассе, операция № ', kkmoID) AS wepDescription
  FROM KKMOperations WHERE kkmoType = 110 AND kkmoAccepted IS NOT NULL AND ExtractValue(kkmoEx, '/data/client') = CAST(client AS CHAR)
  ORDER BY kkmoAccepted DESC //

-- The vehicles a client was looked up with, latest first.
CREATE OR REPLACE PROCEDURE import_getvehicles(client INT)
  SELECT * FROM ImportVehicles WHERE vehClient = client ORDER BY vehLastUse DESC //

-- Goods of a brand and part number with their stock at the warehouse and in the whole network;
-- a single column "result" when there are none.
CREATE OR REPLACE PROCEDURE import_getendsquick(brand VARCHAR(128), oem VARCHAR(128), warehouse INT)
BEGIN
  IF EXISTS (SELECT 1 FROM Goods WHERE tvManufacturer = brand AND REPLACE(REPLACE(tvArt, ' ', ''), '-', '') = REPLACE(REPLACE(oem, ' ', ''), '-', '')) THEN
    CALL import_getends(brand, oem, NULL, warehouse);
  ELSE
    SELECT 0 AS result;
  END IF;
END //

-- Goods of a brand and part number and of the pairs in the table variable named by couples (NULL:
-- none), with their stock at the warehouse and in the whole network.
CREATE OR REPLACE PROCEDURE import_getends(brand VARCHAR(128), oem VARCHAR(128), couples VARCHAR(64), warehouse INT)
  EXECUTE IMMEDIATE CONCAT('SELECT g.tvCode, IFNULL(g.tvManufacturer, '''') AS manShot, CAST(IFNULL(g.tvManufacturer, '''') <> '''' AS INT) AS tvManufacturer,
      IFNULL(g.tvArt, '''') AS tvArt, IFNULL(g.tvName, '''') AS tvName, g.tvSalePrice,
      IFNULL((SELECT SUM(wioEnd) FROM shop_WarehouseEnds WHERE wioGood = g.tvCode AND wioWarehouse = ?), 0) AS tend,
      IFNULL((SELECT SUM(wioEnd) FROM shop_WarehouseEnds WHERE wioGood = g.tvCode), 0) AS totEnd
    FROM Goods g WHERE (g.tvManufacturer, REPLACE(REPLACE(g.tvArt, '' '', ''''), ''-'', '''')) IN (SELECT ?, REPLACE(REPLACE(?, '' '', ''''), ''-'', '''')',
    IF(couples IS NULL, '', CONCAT(' UNION SELECT brand, REPLACE(REPLACE(oem, '' '', ''''), ''-'', '''') FROM `', couples, '`')), ') ORDER BY g.tvCode')
    USING warehouse, brand, oem //
DELIMITER ;
