-- Views and routines of the trade-in part (008_soldarotradein): the journals of cars and of their
-- receipts, and the procedures its documents and forms call.
USE de;
CREATE OR REPLACE VIEW tradein_Journal AS
SELECT t.*, w.wdcID, w.wdcDate, wh.whID, wh.whName, d.otdName, mk.cmkTitle, md.cmdTitle,
  IFNULL(bm.mngName, '') AS buyerName, IFNULL(sc.clName, '') AS seller, IFNULL(oc.clName, '') AS whobuy, o.ordDate,
  (SELECT SUM(tidSum) FROM TradeinDrops WHERE tidAutoID = t.tiaID) AS tidSum,
  DATEDIFF(IFNULL(o.ordDate, NOW()), w.wdcDate) AS days,
  (SELECT COUNT(*) FROM AutoSettingsValues INNER JOIN AutoSettingsParams ON aspID = asvParam INNER JOIN AutoSettingsGroup ON asgID = aspGroup
    WHERE asgScope = 140 AND asvComplectation = t.tiaID AND asvValueString <> '') AS asvCount,
  (SELECT COUNT(*) FROM AutoSettingsParams INNER JOIN AutoSettingsGroup ON asgID = aspGroup WHERE asgScope = 140) AS asvTotal
FROM TradeinAutomobile t
  INNER JOIN WareDocuments w ON w.wdcID = t.tiaInvoice
  LEFT JOIN Warehouse wh ON wh.whID = w.wdcWarehouse
  LEFT JOIN Devision d ON d.otdID = w.wdcDevision
  LEFT JOIN CarModification cm ON cm.ccmID = t.tiaComplectation
  LEFT JOIN CarVariation cv ON cv.cvrID = cm.ccmVariation
  LEFT JOIN CarModels md ON md.cmdID = cv.cvrModel
  LEFT JOIN CarMarks mk ON mk.cmkID = md.cmdMark
  LEFT JOIN Managers bm ON bm.mngID = t.tiaBuyManager
  LEFT JOIN Clients sc ON sc.clID = t.tiaClient
  LEFT JOIN Orders o ON o.ordID = t.tiaSale AND t.tiaSale > 0
  LEFT JOIN Clients oc ON oc.clID = o.ordClient;

CREATE OR REPLACE VIEW tradein_WareJournal AS
SELECT w.wdcID, w.wdcDate, w.wdcCompleted, w.wdcSumm, w.wdcComment, IFNULL(c.clName, '') AS clName,
  IFNULL(m.mngName, w.wdcAuthor) AS mngName, IFNULL(wh.whName, '') AS whName, w.wdcWarehouse AS whID,
  CAST(ExtractValue(w.wdEx, '/data/autoid') AS INT) AS tiaID
FROM WareDocuments w
  LEFT JOIN Clients c ON c.clID = w.wdcClient
  LEFT JOIN Managers m ON m.mngUID = w.wdcAuthor
  LEFT JOIN Warehouse wh ON wh.whID = w.wdcWarehouse
WHERE w.wdcType = 300;

DELIMITER //
-- After the receipt is posted: the car enters the car register (Cars) under its VIN, once.
CREATE OR REPLACE PROCEDURE tradein_Convert(id INT)
BEGIN
  INSERT INTO Cars (carVIN, carGosNumber, carModification, carYear, carDocName, carClient, carTitle)
    SELECT tiaVIN, tiaGosNumber, tiaComplectation, tiaYear, tiaDocName, tiaClient, tiaDocName FROM TradeinAutomobile t
    WHERE tiaID = id AND NOT EXISTS (SELECT 1 FROM Cars WHERE carVIN = t.tiaVIN);
END //
-- The unsold trade-in cars behind a register car.
CREATE OR REPLACE PROCEDURE tradein_GetLinkedCar(car INT)
BEGIN
  SELECT t.tiaID FROM TradeinAutomobile t INNER JOIN Cars c ON c.carVIN = t.tiaVIN
  WHERE c.carID = car AND t.tiaInvoice > 0 AND t.tiaSale = 0;
END //
-- The money of a car: the payments of its receipt and of its sale, and its expenses.
CREATE OR REPLACE PROCEDURE tradein_FinanceLinks(auto INT)
BEGIN
  SELECT p.pioGUID AS itmLink, p.pioDate AS itmDate, IF(p.pioLink = o.ordGUID, 'Реализация', 'Приход') AS itmEtap,
    p.pioContract AS itmCont, IFNULL(dt.dscName, '') AS dscName, IF(p.pioIsInput, p.pioSum, -p.pioSum) AS itmSum,
    p.pioDescription AS itmDescription, m.mngName, c.clName
  FROM TradeinAutomobile t
    LEFT JOIN WareDocuments w ON w.wdcID = t.tiaInvoice
    LEFT JOIN Orders o ON o.ordID = t.tiaSale AND t.tiaSale > 0
    INNER JOIN MoneyIO p ON p.pioLink = w.wdcGUID OR p.pioLink = o.ordGUID
    LEFT JOIN Contract ct ON ct.contID = p.pioContract
    LEFT JOIN DynamicCollections dt ON dt.dscScope = 1 AND dt.dscKey = ct.contType
    LEFT JOIN Managers m ON m.mngUID = p.pioAuthor
    LEFT JOIN Clients c ON c.clID = ct.contClient
  WHERE t.tiaID = auto
  UNION ALL
  SELECT d.tidLink, d.tidDate, 'Расходы', 0, '', -d.tidSum, d.tidDescription, m.mngName, NULL
  FROM TradeinDrops d LEFT JOIN Managers m ON m.mngUID = d.tidAuthor
  WHERE d.tidAutoID = auto
  ORDER BY itmDate;
END //
-- The trade-in cars of an order that carry no trade-in discount yet.
CREATE OR REPLACE PROCEDURE tradein_GetOrderCars(ord INT)
BEGIN
  SELECT e.oreID, e.oreName, t.tiaID, t.tiaSalePrice, t.tiaBuyCost,
    IFNULL((SELECT SUM(tidSum) FROM TradeinDrops WHERE tidAutoID = t.tiaID), 0) AS tidSum
  FROM OrderEntry e INNER JOIN TradeinAutomobile t ON t.tiaID = CAST(ExtractValue(e.oreEx, '/data/autoid') AS INT)
  WHERE e.oreOrder = ord AND e.oreCode = 500030
    AND NOT EXISTS (SELECT 1 FROM OrderDiscounts WHERE ordisOrder = ord AND ordisType = 300 AND ordisEntry = e.oreID);
END //
-- The open repair orders of a VIN.
CREATE OR REPLACE PROCEDURE naryad_checkvin(vin VARCHAR(64))
BEGIN
  SELECT n.wknID, IFNULL(m.mngName, '') AS mngName FROM WorkNaryad n INNER JOIN Cars c ON c.carID = n.wknCar
    LEFT JOIN Managers m ON m.mngUID = n.wknManager
  WHERE c.carVIN = vin AND n.wknCompleted IS NULL AND n.wknDiscarded IS NULL;
END //
DELIMITER ;
