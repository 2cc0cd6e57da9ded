-- Views of the shop (007_soldaroshop): order lines with their goods, ends, transit, reserves and the goods list.
USE de;

CREATE OR REPLACE VIEW interf_OrderEntry2 AS
  SELECT e.*, g.tvCode, g.tvArt, g.tvName, g.tvSalePrice, g.tvLowPrice, g.tvGoodType, g.tvIsMarked, g.tvEd, g.tvWeight,
         g.tvWidth, g.tvHeight, g.tvDepth, g.tvIsLarge, g.tvIsGlass, g.tvClass, g.tvBonusMode, g.tvBonusValue, g.tvEx,
         IFNULL(g.tvManufacturer, '') AS manShot, NULL AS edName, NULL AS wicCount, NULL AS wteCount, NULL AS wresCount
  FROM OrderEntry e LEFT JOIN Goods g ON g.tvCode = e.oreCode;

-- Ends of goods by division and by warehouse, goods in transit to a division, reserves of open orders.
CREATE OR REPLACE VIEW shop_GoodEnds AS
  SELECT wioGood AS wicGood, wioDevision AS wicDevision, SUM(wioCount) AS wicCount FROM WareIO WHERE wioActive = 1 GROUP BY wioGood, wioDevision;
CREATE OR REPLACE VIEW shop_WarehouseEnds AS
  SELECT wioGood, otdWarehouse AS wioWarehouse, SUM(wioCount) AS wioEnd FROM WareIO INNER JOIN Devision ON otdID = wioDevision WHERE wioActive = 1 GROUP BY wioGood, otdWarehouse;
CREATE OR REPLACE VIEW shop_WareTransit AS
  SELECT queueCode AS wteGood, queueDestinationDevision AS wteDevision, SUM(ABS(queueCount)) AS wteCount FROM WMSQueueIO
  WHERE queueCompleted IS NULL AND queueDiscarded IS NULL AND queueDestinationDevision IS NOT NULL GROUP BY queueCode, queueDestinationDevision;
CREATE OR REPLACE VIEW shop_GoodReserves AS
  SELECT oreCode AS wresGood, oreDevision AS wresDevision, SUM(oreCount) AS wresCount FROM OrderEntry INNER JOIN Orders ON ordID = oreOrder
  WHERE ordReserved IS NOT NULL AND ordCompleted IS NULL AND ordDeleted = 0 GROUP BY oreCode, oreDevision;

-- The goods list of the goods browser: the catalogue with network-wide free, transit and reserved counts.
CREATE OR REPLACE VIEW shop_GoodsBrowse AS
  SELECT g.*, REPLACE(REPLACE(IFNULL(g.tvArt, ''), ' ', ''), '-', '') AS tvArtClear, IFNULL(g.tvManufacturer, '') AS manShot,
         IFNULL(e.cnt, 0) - IFNULL(r.cnt, 0) AS freetCount, IFNULL(e.cnt, 0) - IFNULL(r.cnt, 0) AS freesCount,
         t.cnt AS strCount, r.cnt AS shresReserved, CAST(NULL AS DOUBLE) AS damCount
  FROM Goods g
  LEFT JOIN (SELECT wioGood, SUM(wioCount) cnt FROM WareIO WHERE wioActive = 1 GROUP BY wioGood) e ON e.wioGood = g.tvCode
  LEFT JOIN (SELECT wresGood, SUM(wresCount) cnt FROM shop_GoodReserves GROUP BY wresGood) r ON r.wresGood = g.tvCode
  LEFT JOIN (SELECT wteGood, SUM(wteCount) cnt FROM shop_WareTransit GROUP BY wteGood) t ON t.wteGood = g.tvCode;

-- Shortages of an order's stock goods in their divisions (no rows: every line is covered).
CREATE OR REPLACE PROCEDURE shop_GoodsCheckEndsByOrder(ord INT)
  SELECT w.whID, d.otdName, w.whName, e.oreCode, g.tvName, '' AS edName,
         SUM(e.oreCount) - IFNULL(MAX(en.wicCount), 0) AS need, 0 AS oreTransit, 0 AS oreReserved
  FROM OrderEntry e
  INNER JOIN Goods g ON g.tvCode = e.oreCode AND IFNULL(g.tvGoodType, 0) = 0
  INNER JOIN Devision d ON d.otdID = e.oreDevision
  INNER JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN shop_GoodEnds en ON en.wicGood = e.oreCode AND en.wicDevision = e.oreDevision
  WHERE e.oreOrder = ord AND e.oreWHMove = 1
  GROUP BY w.whID, d.otdName, w.whName, e.oreCode, g.tvName
  HAVING need > 0;

-- Cost of a posted order's lines: the average price the goods came in at (incoming stock moves).
CREATE OR REPLACE PROCEDURE sys_recalcAVGInvoice(ord INT)
  UPDATE OrderEntry e
  INNER JOIN (SELECT wioGood, SUM(wioPrice * wioCount) / SUM(wioCount) AS avgPrice FROM WareIO
              WHERE wioCount > 0 AND wioActive = 1 AND wioPrice > 0 GROUP BY wioGood) a ON a.wioGood = e.oreCode
  SET e.oreNaturalLowPrice = ROUND(a.avgPrice, 2)
  WHERE e.oreOrder = ord;

-- What the orders included into an order add up to.
CREATE OR REPLACE VIEW shop_OrderIncludedSumm AS
  SELECT ordIncluded AS incOrder, SUM(ordSumm) AS incSumm FROM Orders WHERE ordIncluded IS NOT NULL AND ordDeleted = 0 GROUP BY ordIncluded;
