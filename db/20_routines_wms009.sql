-- Views and routines of the warehouse part (009_soldarowms): the queue as the queue windows show it,
-- queue state per warehouse, pick tasks, routes, route scenarios; splitting, returning, receiving
-- and checking out queue entries. The shop's ware-document objects its jobs need come IF NOT EXISTS.
USE de;

-- The next division that goods of queue source typ go to from division src on the way to division
-- dest: the Via of the most specific valid route scenario, else dest itself (NULL: no divisions).
CREATE OR REPLACE FUNCTION wms_GetChainNextDevision(src INT, dest INT, typ INT) RETURNS INT
  RETURN IF(src IS NULL OR dest IS NULL, NULL, IFNULL((SELECT c.wrtrVia FROM WMSChains c
    INNER JOIN Devision s ON s.otdID = src INNER JOIN Devision d ON d.otdID = dest
    WHERE c.wrtrSourceWH = s.otdWarehouse AND IFNULL(c.wrtrSourceDevision, src) = src
      AND c.wrtrDestinationWH = d.otdWarehouse AND IFNULL(c.wrtrDestinationDevision, dest) = dest
      AND IFNULL(c.wrtrSource, typ) = typ AND (c.wrtrTill IS NULL OR c.wrtrTill >= CURDATE()) AND c.wrtrVia <> src
    ORDER BY c.wrtrSourceDevision IS NULL, c.wrtrDestinationDevision IS NULL, c.wrtrSource IS NULL LIMIT 1), dest));

CREATE OR REPLACE FUNCTION wms_GetChainNextWH(src INT, dest INT, typ INT) RETURNS INT
  RETURN (SELECT otdWarehouse FROM Devision WHERE otdID = wms_GetChainNextDevision(src, dest, typ));

CREATE OR REPLACE VIEW wms_QueueEntry AS
  SELECT q.*, g.tvName, g.tvArt, IFNULL(g.tvSalePrice, 0) AS tvSalePrice,
    NULLIF(g.tvManufacturer, '') AS manShot, IF(IFNULL(g.tvManufacturer, '') = '', 0, 1) AS manID,
    IFNULL(sw.whName, '') AS srcWH, sd.otdName AS srcDev, IFNULL(dw.whName, '') AS dstWH, q.queueDestinationWH AS dstWHID, dd.otdName AS dstDev,
    IFNULL(ELT(q.queueStatus, 'Ожидает сборки', 'Собирается', 'Собрано', 'В пути', 'Получено', 'В задаче сборки'), '') AS qstTitle,
    ROUND(TIMESTAMPDIFF(HOUR, q.queueStatusDate, NOW()) / 24, 1) AS qstTill, m.mngName AS statusAuthor,
    tw.whID AS transWHID, tw.whName AS transWH
  FROM WMSQueueIO q LEFT JOIN Goods g ON g.tvCode = q.queueCode
  LEFT JOIN Warehouse sw ON sw.whID = q.queueSourceWH LEFT JOIN Devision sd ON sd.otdID = q.queueSourceDevision
  LEFT JOIN Warehouse dw ON dw.whID = q.queueDestinationWH LEFT JOIN Devision dd ON dd.otdID = q.queueDestinationDevision
  LEFT JOIN Managers m ON m.mngUID = q.queueStatusAuthor
  LEFT JOIN Warehouse tw ON tw.whID = wms_GetChainNextWH(q.queueSourceDevision, q.queueDestinationDevision, q.queueSource);

-- Open entries (neither completed nor discarded) leaving and arriving at each active warehouse.
CREATE OR REPLACE VIEW wms_QueueStatePerWharehouse AS
  SELECT w.whID, w.whName, s.srcCount, s.srcWeight, s.srcVolume, s.srcLarge, s.srcWeights, s.srcMust,
    d.destCount, d.destWeight, d.destVolume
  FROM Warehouse w
  LEFT JOIN (SELECT queueSourceWH, COUNT(*) AS srcCount, SUM(queueWeight * queueCount) AS srcWeight, SUM(queueVolume * queueCount) AS srcVolume,
      SUM(queueIsLarge) AS srcLarge, SUM(queueWeight > 0) AS srcWeights, SUM(queueMust) AS srcMust
    FROM WMSQueueIO WHERE queueCompleted IS NULL AND queueDiscarded IS NULL GROUP BY queueSourceWH) s ON s.queueSourceWH = w.whID
  LEFT JOIN (SELECT queueDestinationWH, COUNT(*) AS destCount, SUM(queueWeight * queueCount) AS destWeight, SUM(queueVolume * queueCount) AS destVolume
    FROM WMSQueueIO WHERE queueCompleted IS NULL AND queueDiscarded IS NULL GROUP BY queueDestinationWH) d ON d.queueDestinationWH = w.whID
  WHERE w.whActive = 1;

CREATE OR REPLACE VIEW wms_QueueTasks AS
  SELECT t.*, IFNULL(m.mngName, t.qctManager) AS mngName,
    (SELECT COUNT(*) FROM WMSQueueIO WHERE queueTask = t.qctID AND queueCompleted IS NULL) AS taskCount
  FROM WMSQueueTasks t LEFT JOIN Managers m ON m.mngUID = t.qctManager;

CREATE OR REPLACE VIEW wms_TracksJournal AS
  SELECT t.wmstID, t.wmstSheduled, IFNULL(m.mngName, '') AS drvName, c.wmcTitle, e.wmteCount, e.wmteDistance
  FROM WMSTracks t LEFT JOIN Managers m ON m.mngID = t.wmstDriver LEFT JOIN WMSCars c ON c.wmcID = t.wmstCar
  LEFT JOIN (SELECT wmteTrack, COUNT(*) AS wmteCount, SUM(wmteDistance) AS wmteDistance FROM WMSTrackEntry GROUP BY wmteTrack) e ON e.wmteTrack = t.wmstID;

DELIMITER //
-- Splits count off queue entry entry into a new entry of its own, in the same state.
CREATE OR REPLACE PROCEDURE wms_extract(entry INT, count DOUBLE)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM WMSQueueIO WHERE queueID = entry AND queueCount > count AND count > 0 AND queueCompleted IS NULL) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Не верное количество для разбиения позиции очереди';
  END IF;
  INSERT INTO WMSQueueIO (queueGUID, queueDate, queueSource, queueSourceEx, queueStatus, queueStatusDate, queueStatusAuthor, queueStatusEx,
      queueLink, queueCode, queueName, queueCount, queueSourceWH, queueSourceDevision, queueDestinationWH, queueDestinationDevision,
      queueWeight, queueVolume, queueIsLarge, queueMust, queueLocked, queuePriority, queueComment, queueFlag, queueTask, queueCollected)
    SELECT @g := UUID(), queueDate, queueSource, queueSourceEx, queueStatus, NOW(), SUBSTRING_INDEX(USER(), '@', 1), CONCAT('Выделено из №', queueID),
      queueLink, queueCode, queueName, count, queueSourceWH, queueSourceDevision, queueDestinationWH, queueDestinationDevision,
      queueWeight, queueVolume, queueIsLarge, queueMust, queueLocked, queuePriority, queueComment, queueFlag, queueTask, queueCollected
    FROM WMSQueueIO WHERE queueID = entry;
  UPDATE WMSQueueIO SET queueCount = queueCount - count WHERE queueID = entry;
  -- A sent entry's stock moves and transit record are split with it, so each part returns or arrives with its own count.
  SET @src = (SELECT queueGUID FROM WMSQueueIO WHERE queueID = entry);
  INSERT INTO WareIO (wioLink, wioDirectLink, wioDate, wioGood, wioCount, wioDevision, wioPrice, wioActive, wioLock, wioSource, wioComment)
    SELECT wioLink, @g, wioDate, wioGood, SIGN(wioCount) * count, wioDevision, wioPrice, wioActive, wioLock, wioSource, wioComment
    FROM WareIO WHERE wioDirectLink = @src;
  UPDATE WareIO SET wioCount = wioCount - SIGN(wioCount) * count WHERE wioDirectLink = @src;
  INSERT INTO WareTransitEntry (wteLink, wtePacket, wteDevision, wteGood, wteCount)
    SELECT @g, wtePacket, wteDevision, wteGood, count FROM WareTransitEntry WHERE wteLink = @src;
  UPDATE WareTransitEntry SET wteCount = wteCount - count WHERE wteLink = @src;
END //

-- Returns a sent entry to its sender: the sending's stock moves and transit record are undone and
-- the entry goes to status 7 (the queues' "Возвраты"), the reason in its status text.
CREATE OR REPLACE PROCEDURE wms_ReturnEntry(id INT, reason VARCHAR(1000))
BEGIN
  DECLARE g CHAR(36);
  SELECT queueGUID INTO g FROM WMSQueueIO WHERE queueID = id AND queueCompleted IS NULL;
  IF g IS NULL THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Позиция очереди не найдена или уже завершена';
  END IF;
  DELETE FROM WareIO WHERE wioDirectLink = g;
  DELETE FROM WareTransitEntry WHERE wteLink = g;
  UPDATE WMSQueueIO SET queueStatus = 7, queueStatusDate = NOW(), queueStatusAuthor = SUBSTRING_INDEX(USER(), '@', 1),
    queueStatusEx = CONCAT('Возврат: ', reason), queueCollected = NULL WHERE queueID = id;
END //

-- Receives the listed entries (the ID table named ids) at their destination: their transit records
-- go and they are completed there.
CREATE OR REPLACE PROCEDURE wms_TransitCopy(ids VARCHAR(64))
BEGIN
  SET @q = CONCAT('DELETE FROM WareTransitEntry WHERE wteLink IN (SELECT queueGUID FROM WMSQueueIO WHERE queueID IN (SELECT ID FROM `', ids, '`))');
  PREPARE st FROM @q; EXECUTE st; DEALLOCATE PREPARE st;
  SET @q = CONCAT('UPDATE WMSQueueIO SET queueStatus = 5, queueStatusDate = NOW(), queueStatusAuthor = SUBSTRING_INDEX(USER(), ''@'', 1), ',
    'queueCompleted = NOW(), queueResultDestination = queueDestinationDevision WHERE queueStatus = 4 AND queueID IN (SELECT ID FROM `', ids, '`)');
  PREPARE st FROM @q; EXECUTE st; DEALLOCATE PREPARE st;
END //

-- An internal move (type 2000) posted: its queue entries that were collected are sent.
CREATE OR REPLACE PROCEDURE wms_checkoutdocument(doc INT)
  UPDATE WMSQueueIO SET queueStatus = 4, queueStatusDate = NOW(), queueStatusAuthor = SUBSTRING_INDEX(USER(), '@', 1),
    queueStatusEx = CONCAT('Перемещение ', doc)
  WHERE queueStatus = 3 AND queueGUID IN (SELECT wdeLink FROM WareDocumentsEntry WHERE wdeDocument = doc) //

-- The shop's: a posted document may leave no good of its lines below zero in their division.
CREATE PROCEDURE IF NOT EXISTS waredoc_CheckEnds(doc INT)
BEGIN
  IF EXISTS (SELECT 1 FROM WareDocumentsEntry e INNER JOIN shop_GoodEnds ON wicGood = e.wdeCode AND wicDevision = e.wdeDevision
             WHERE e.wdeDocument = doc AND e.wdeCount < 0 AND wicCount < 0) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Недостаточно остатков товара для проведения документа';
  END IF;
END //
DELIMITER ;

CREATE FUNCTION IF NOT EXISTS sys_getwarehousebywde(doc INT) RETURNS INT
  RETURN IFNULL((SELECT otdWarehouse FROM WareDocumentsEntry INNER JOIN Devision ON otdID = wdeDevision WHERE wdeDocument = doc LIMIT 1),
    (SELECT wdcWarehouse FROM WareDocuments WHERE wdcID = doc));

CREATE VIEW IF NOT EXISTS shop_WareIODocumentEntry AS
  SELECT e.wdeID, e.wdeGUID, e.wdeDocument, e.wdeDevision, e.wdeCode, IF(e.wdeName = '', IFNULL(g.tvName, ''), e.wdeName) AS wdeName,
    e.wdeCount, e.wdePrice, e.wdeNalog, e.wdeLink, e.wdeMarkID, e.wdeIgnorePrice, e.wdeEx, g.tvName, g.tvArt, g.tvSalePrice, g.tvEd, g.tvGoodType
  FROM WareDocumentsEntry e LEFT JOIN Goods g ON g.tvCode = e.wdeCode;
