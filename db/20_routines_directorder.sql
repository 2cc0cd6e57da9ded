-- Views and routines of 004_soldarodirectorder, written from what its callers pass and read.
USE de;

-- The lines of the special orders with their order, division, client, author, contract type
-- (DynamicCollections scope 1), stock movements (ioCount: received and not issued, cioCount:
-- issued) and prepaid balance. Deleted lines are left out.
CREATE OR REPLACE VIEW direct_Journal AS
  SELECT e.*, o.*, v.otdID, v.otdName, v.otdWarehouse, IFNULL(w.whName, '') AS whName, c.clName,
    IFNULL(m.mngName, o.dioAuthor) AS mngName, IFNULL(t.dscName, '') AS contTypeName,
    io.ioCount, io.cioCount, b.balBalance,
    (SELECT MIN(r.wresID) FROM WareReserve r WHERE r.wresDirectLink = e.dieGUID AND r.wresClosed IS NULL) AS dieReserved
  FROM DirectOrderEntry e
  INNER JOIN DirectOrder o ON o.dioID = e.dieOrder
  LEFT JOIN Devision v ON v.otdID = o.dioDevision
  LEFT JOIN Warehouse w ON w.whID = v.otdWarehouse
  LEFT JOIN Clients c ON c.clID = o.dioContactID
  LEFT JOIN Managers m ON m.mngUID = o.dioAuthor
  LEFT JOIN Contract k ON k.contID = o.dioContract
  LEFT JOIN DynamicCollections t ON t.dscScope = 1 AND t.dscKey = CAST(k.contType AS CHAR)
  LEFT JOIN (SELECT diwEntry, SUM(IF(diwClient, -diwCount, diwCount)) AS ioCount, SUM(IF(diwClient, diwCount, 0)) AS cioCount
             FROM DirectIO GROUP BY diwEntry) io ON io.diwEntry = e.dieID
  LEFT JOIN (SELECT dimEntry, SUM(dimSumm) AS balBalance FROM DirectMoney GROUP BY dimEntry) b ON b.dimEntry = e.dieID
  WHERE e.dieDeleted IS NULL;

CREATE OR REPLACE VIEW direct_IOHistory AS
  SELECT d.*, IFNULL(m.mngName, d.diwAuthor) AS mngName FROM DirectIO d LEFT JOIN Managers m ON m.mngUID = d.diwAuthor;

CREATE OR REPLACE VIEW direct_moneyhistory AS
  SELECT d.*, IFNULL(m.mngName, d.dimAuthor) AS mngName FROM DirectMoney d LEFT JOIN Managers m ON m.mngUID = d.dimAuthor;

CREATE OR REPLACE VIEW direct_statushistory AS
  SELECT h.*, IFNULL(m.mngName, h.dshAuthor) AS mngName, IFNULL(s.disTitle, CAST(h.dshStatus AS CHAR)) AS disTitle
  FROM DirectStatusHistory h LEFT JOIN Managers m ON m.mngUID = h.dshAuthor LEFT JOIN DirectStatus s ON s.disID = h.dshStatus;

-- The contracts under the plural name the loss write-off looks the author's payroll contract up by.
CREATE OR REPLACE VIEW Contracts AS SELECT * FROM Contract;

DELIMITER //

-- What the line still lacks of full payment.
CREATE OR REPLACE FUNCTION direct_maxpaymentsum(entry INT) RETURNS DOUBLE NOT DETERMINISTIC
  RETURN (SELECT GREATEST(0, ROUND(e.dieCount * e.diePayPrice - IFNULL(SUM(d.dimSumm), 0), 2))
          FROM DirectOrderEntry e LEFT JOIN DirectMoney d ON d.dimEntry = e.dieID WHERE e.dieID = entry GROUP BY e.dieID, e.dieCount, e.diePayPrice) //

-- What of the line's prepayment may be refunded: the balance less the goods already issued.
CREATE OR REPLACE FUNCTION direct_maxreturnsum(entry INT) RETURNS DOUBLE NOT DETERMINISTIC
  RETURN (SELECT GREATEST(0, ROUND(IFNULL(balBalance, 0) - IFNULL(cioCount, 0) * diePayPrice, 2)) FROM direct_Journal WHERE dieID = entry) //

-- A line's new status: the history row and the line's status, title and date.
CREATE OR REPLACE PROCEDURE direct_setstatus(entry INT, status INT, comment TEXT)
BEGIN
  INSERT INTO DirectStatusHistory (dshEntry, dshStatus, dshComment) VALUES (entry, status, IFNULL(comment, ''));
  UPDATE DirectOrderEntry SET dieStatus = status, dieStatusDate = NOW(),
    dieStatusEx = IFNULL((SELECT disTitle FROM DirectStatus WHERE disID = status), '') WHERE dieID = entry;
END //

-- When an invoice packet closes: a task to each order's author for every line received under the
-- packet (DirectIO linked to the packet), once per line.
CREATE OR REPLACE PROCEDURE direct_NotifyTasksByWareCheck(packet INT)
BEGIN
  INSERT INTO Tasks (taskOwner, taskAuthor, taskTitle, taskMemo, taskLink, taskStatus)
    SELECT DISTINCT suser_sname(), suser_sname(), CONCAT('Поступил товар по заказу №', e.dieOrder), e.dieName, e.dieGUID, 1
    FROM DirectIO d INNER JOIN WareCheck w ON w.wchGUID = d.diwLink INNER JOIN DirectOrderEntry e ON e.dieID = d.diwEntry
    WHERE w.wchID = packet AND d.diwClient = 0 AND NOT EXISTS (SELECT 1 FROM Tasks x WHERE x.taskLink = e.dieGUID);
  INSERT INTO TasksLinks (tslParent, tslManager)
    SELECT t.taskID, o.dioAuthor FROM Tasks t INNER JOIN DirectOrderEntry e ON e.dieGUID = t.taskLink INNER JOIN DirectOrder o ON o.dioID = e.dieOrder
    WHERE NOT EXISTS (SELECT 1 FROM TasksLinks l WHERE l.tslParent = t.taskID)
      AND e.dieID IN (SELECT d.diwEntry FROM DirectIO d INNER JOIN WareCheck w ON w.wchGUID = d.diwLink WHERE w.wchID = packet);
END //

DELIMITER ;
