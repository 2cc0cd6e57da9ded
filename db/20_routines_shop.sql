-- Views of the shop (007_soldaroshop): order lines with their goods, ends, transit, reserves and the goods list.
USE de;

-- Ends of goods by division and by warehouse, goods in transit to a division, open reserves (WareReserve).
CREATE OR REPLACE VIEW shop_GoodEnds AS
  SELECT wioGood AS wicGood, wioDevision AS wicDevision, SUM(wioCount) AS wicCount FROM WareIO WHERE wioActive = 1 GROUP BY wioGood, wioDevision;
CREATE OR REPLACE VIEW shop_WarehouseEnds AS
  SELECT wioGood, otdWarehouse AS wioWarehouse, SUM(wioCount) AS wioEnd FROM WareIO INNER JOIN Devision ON otdID = wioDevision WHERE wioActive = 1 GROUP BY wioGood, otdWarehouse;
CREATE OR REPLACE VIEW shop_WareTransit AS
  SELECT queueCode AS wteGood, queueDestinationDevision AS wteDevision, SUM(ABS(queueCount)) AS wteCount FROM WMSQueueIO
  WHERE queueCompleted IS NULL AND queueDiscarded IS NULL AND queueDestinationDevision IS NOT NULL GROUP BY queueCode, queueDestinationDevision;
CREATE OR REPLACE VIEW shop_GoodReserves AS
  SELECT wresGood, wresDevision, SUM(wresCount) AS wresCount FROM WareReserve WHERE wresClosed IS NULL GROUP BY wresGood, wresDevision;
CREATE OR REPLACE VIEW interf_OrderEntry2 AS
  SELECT e.*, g.tvCode, g.tvArt, g.tvName, g.tvSalePrice, g.tvLowPrice, g.tvGoodType, g.tvIsMarked, g.tvEd, g.tvWeight,
         g.tvWidth, g.tvHeight, g.tvDepth, g.tvIsLarge, g.tvIsGlass, g.tvClass, g.tvBonusMode, g.tvBonusValue, g.tvEx,
         IFNULL(g.tvManufacturer, '') AS manShot, ed.edName, en.wicCount, t.wteCount, r.wresCount
  FROM OrderEntry e LEFT JOIN Goods g ON g.tvCode = e.oreCode LEFT JOIN Edinica ed ON ed.edID = e.oreEd
  LEFT JOIN shop_GoodEnds en ON en.wicGood = e.oreCode AND en.wicDevision = e.oreDevision
  LEFT JOIN shop_WareTransit t ON t.wteGood = e.oreCode AND t.wteDevision = e.oreDevision
  LEFT JOIN shop_GoodReserves r ON r.wresGood = e.oreCode AND r.wresDevision = e.oreDevision;

-- The goods list of the goods browser: the catalogue with network-wide free, transit and reserved counts and the count
-- left of the good's marked-down goods (GoodsDamaged of its code, each left as the sum of its moves).
CREATE OR REPLACE VIEW shop_GoodsBrowse AS
  SELECT g.*, REPLACE(REPLACE(IFNULL(g.tvArt, ''), ' ', ''), '-', '') AS tvArtClear, IFNULL(g.tvManufacturer, '') AS manShot,
         IFNULL(e.cnt, 0) - IFNULL(r.cnt, 0) AS freetCount, IFNULL(e.cnt, 0) - IFNULL(r.cnt, 0) AS freesCount,
         t.cnt AS strCount, r.cnt AS shresReserved, d.cnt AS damCount
  FROM Goods g
  LEFT JOIN (SELECT wioGood, SUM(wioCount) cnt FROM WareIO WHERE wioActive = 1 GROUP BY wioGood) e ON e.wioGood = g.tvCode
  LEFT JOIN (SELECT wresGood, SUM(wresCount) cnt FROM shop_GoodReserves GROUP BY wresGood) r ON r.wresGood = g.tvCode
  LEFT JOIN (SELECT wteGood, SUM(wteCount) cnt FROM shop_WareTransit GROUP BY wteGood) t ON t.wteGood = g.tvCode
  LEFT JOIN (SELECT gdmCode, NULLIF(SUM(gdioCount), 0) cnt FROM GoodsDamaged INNER JOIN GoodsDamagedIO ON gdioItem = gdmID GROUP BY gdmCode) d ON d.gdmCode = g.tvCode;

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

-- A good's ends in the divisions of a warehouse (divisions holding none are left out).
CREATE OR REPLACE PROCEDURE shop_getendsbywh(wh INT, good INT)
  SELECT wicDevision, wicCount FROM shop_GoodEnds INNER JOIN Devision ON otdID = wicDevision
  WHERE otdWarehouse = wh AND wicGood = good AND wicCount <> 0;

-- The goods browser's division for a good of a warehouse: the given division if it holds stock, else the one holding most; 0 if none.
CREATE OR REPLACE FUNCTION shop_getdevforgood(good INT, wh INT, dev INT) RETURNS INT
  RETURN IFNULL((SELECT wicDevision FROM shop_GoodEnds INNER JOIN Devision ON otdID = wicDevision
    WHERE otdWarehouse = wh AND wicGood = good AND wicCount > 0 ORDER BY wicDevision = dev DESC, wicCount DESC LIMIT 1), 0);

-- Cost of a posted order's lines: the average price the goods came in at (incoming stock moves).
CREATE OR REPLACE PROCEDURE sys_recalcAVGInvoice(ord INT)
  UPDATE OrderEntry e
  INNER JOIN (SELECT wioGood, SUM(wioPrice * wioCount) / SUM(wioCount) AS avgPrice FROM WareIO
              WHERE wioCount > 0 AND wioActive = 1 AND wioPrice > 0 GROUP BY wioGood) a ON a.wioGood = e.oreCode
  SET e.oreNaturalLowPrice = ROUND(a.avgPrice, 2)
  WHERE e.oreOrder = ord;

-- What the orders included into an order add up to.
CREATE OR REPLACE VIEW shop_OrderIncludedSumm AS
  SELECT ordIncluded AS incOrder, SUM(ordSumm) AS incSumm FROM Orders WHERE ordIncluded IS NOT NULL AND ordDeleted IS NULL GROUP BY ordIncluded;

-- The shops list (frmShops): warehouses with their town and their count of divisions.
CREATE OR REPLACE VIEW shop_Warehouses AS
  SELECT w.*, (SELECT COUNT(*) FROM Devision d WHERE d.otdWarehouse = w.whID) AS whDev, t.townTitle, IFNULL(t.townID, 0) AS townOrder
  FROM Warehouse w LEFT JOIN Towns t ON t.townID = w.whTown;

-- Fiscal registers with their firm and responsible manager (frmKKMs), and the divisions linked to one (frmKKM).
CREATE OR REPLACE VIEW kkm_list AS
  SELECT c.*, IFNULL(o.orgName, '') AS orgName, m.mngName FROM Cash c
  LEFT JOIN Organisations o ON o.orgID = c.kkmFirm LEFT JOIN Managers m ON m.mngUID = c.kkmManager AND c.kkmManager <> '';
CREATE OR REPLACE VIEW buh_KKM2DevLinks AS
  SELECT l.*, d.otdName, IFNULL(w.whName, '') AS whName FROM CashLinks l
  INNER JOIN Devision d ON d.otdID = l.cshlDev LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse;

-- Each contract's money balance (sales post minus, payments plus), which the other parts join.
CREATE OR REPLACE VIEW shop_ContractBalance AS
  SELECT pioContract, SUM(pioSum) AS pioBalance FROM MoneyIO GROUP BY pioContract;

-- Contracts with their client, receiver and firm (frmSelectContract and the contract journals), and
-- each contract's internal balance (MoneyIOInternal). The contracts journal (frmContracts) also reads the
-- assignment (a warehouse, or a division with its warehouse), the manager, the type's name, the author and
-- frDate, the first executed shipment since the last payment. otdID/whID: the division or warehouse it is assigned to
-- (the cash-contract lists check access by them).
CREATE OR REPLACE VIEW shop_Contracts AS
  SELECT c.*, c.contClient AS clID, IFNULL(cl.clName, '') AS clName, IFNULL(cl.clINN, '') AS clINN, IFNULL(cl.clKPP, '') AS clKPP,
    IFNULL(cl.clOGRN, '') AS clOGRN, cl.clType, IFNULL(g.clName, '') AS getName, IFNULL(o.orgName, '') AS orgName, rs.rsOrg,
    aw.whShotName, ad.otdName, dw.whName AS devWhName, ad.otdID, aw.whID, wk.mngName AS workerName, IFNULL(t.dscName, '') AS typeName,
    IFNULL(m.mngName, c.contAuthor) AS mngName,
    (SELECT MIN(p.pioDate) FROM MoneyIO p WHERE p.pioContract = c.contID AND p.pioState = 1 AND p.pioSum < 0
      AND p.pioDate > IFNULL((SELECT MAX(q.pioDate) FROM MoneyIO q WHERE q.pioContract = c.contID AND q.pioState = 1 AND q.pioSum > 0), '1900-01-01')) AS frDate
  FROM Contract c LEFT JOIN Clients cl ON cl.clID = c.contClient LEFT JOIN Clients g ON g.clID = c.contGetter
  LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS LEFT JOIN Organisations o ON o.orgID = rs.rsOrg
  LEFT JOIN Warehouse aw ON aw.whID = c.contAssign LEFT JOIN Devision ad ON ad.otdID = c.contAssign
  LEFT JOIN Warehouse dw ON dw.whID = ad.otdWarehouse LEFT JOIN Managers wk ON wk.mngID = c.contManager
  LEFT JOIN DynamicCollections t ON t.dscScope = 1 AND t.dscKey = c.contType LEFT JOIN Managers m ON m.mngUID = c.contAuthor;
CREATE OR REPLACE VIEW contract_InternalBalance AS
  SELECT iioContract, SUM(iioSumm) AS iioSumm FROM MoneyIOInternal GROUP BY iioContract;

-- The clients journal (frmClientsBalances): the money balance over the client's contracts, and that
-- balance once its open sales are posted.
CREATE OR REPLACE VIEW client_Journal AS
  SELECT c.*, IFNULL(m.mngName, c.clAuthor) AS mngName,
    (SELECT SUM(pioBalance) FROM shop_ContractBalance INNER JOIN Contract ON contID = pioContract WHERE contClient = c.clID) AS balSumm,
    (SELECT IFNULL(SUM(pioBalance), 0) FROM shop_ContractBalance INNER JOIN Contract ON contID = pioContract WHERE contClient = c.clID)
      - (SELECT IFNULL(SUM(ordSumm), 0) FROM Orders INNER JOIN Contract ON contID = ordContract WHERE contClient = c.clID AND ordCompleted IS NULL AND ordDeleted IS NULL) AS contOrders
  FROM Clients c LEFT JOIN Managers m ON m.mngUID = c.clAuthor;

-- The remote-sale pickup queue (frmRemoteSales): a line sold from another division's stock is
-- handed out in the sale's division (dest), from the line's division (src).
CREATE OR REPLACE VIEW shop_OrderRemoteSalesQueue AS
  SELECT q.*, o.ordID, o.ordCompleted, e.oreCode, g.tvArt, g.tvName, IFNULL(cl.clName, '') AS clName,
    sd.otdName AS srcDevName, IFNULL(sw.whName, '') AS srcWhName, IFNULL(m.mngName, q.remAuthor) AS remAuthorName,
    o.ordDevision AS destID, od.otdWarehouse AS destWh
  FROM OrdersRemoteQueue q INNER JOIN OrderEntry e ON e.oreID = q.remLink INNER JOIN Orders o ON o.ordID = e.oreOrder
  INNER JOIN Goods g ON g.tvCode = e.oreCode INNER JOIN Devision sd ON sd.otdID = e.oreDevision
  INNER JOIN Devision od ON od.otdID = o.ordDevision LEFT JOIN Warehouse sw ON sw.whID = sd.otdWarehouse
  LEFT JOIN Contract ct ON ct.contID = o.ordContract LEFT JOIN Clients cl ON cl.clID = ct.contClient
  LEFT JOIN Managers m ON m.mngUID = q.remAuthor;

-- Partner payouts journal (frmQSPartnerPays) with the payout's total.
CREATE OR REPLACE VIEW quickservice_PaysJoarnal AS
  SELECT p.*, IFNULL(qp.qspTitle, '') AS qspTitle, d.otdID, IFNULL(w.whName, '') AS whName, IFNULL(m.mngName, p.qspyAuthor) AS mngName,
    (SELECT SUM(qspeSum) FROM QuickServicePaysEntrys WHERE qspeDocument = p.qspyID) AS qspeSum
  FROM QuickServicePays p LEFT JOIN QuickServicePartners qp ON qp.qspID = p.qspyPartner
  LEFT JOIN Devision d ON d.otdID = p.qspyDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Managers m ON m.mngUID = p.qspyAuthor;

-- The bonus scheme in force today (its end day included) for the division (or its warehouse) doing
-- the sale, or common to all (neither set).
CREATE OR REPLACE PROCEDURE card_GetOrderBonusScheme(ord INT)
  SELECT g.* FROM CardSettingsGoods g INNER JOIN CardSettings s ON s.casID = g.casgSettings
  INNER JOIN Orders ON ordID = ord INNER JOIN Devision ON otdID = ordDevision
  WHERE (s.casDevision = ordDevision OR s.casWarehouse = otdWarehouse OR (s.casDevision = 0 AND s.casWarehouse = 0))
    AND CURDATE() BETWEEN DATE(s.casBegin) AND DATE(s.casEnds);

-- The next number of a document of a numbering scope, per firm and subdivision, restarting each
-- year (1), quarter (2), month (3) or week (4); noscopes (0) and self (-1) number straight on.
CREATE OR REPLACE FUNCTION shop_doc_getnumber(scope INT, firm INT, d DATETIME, numscope INT, subdev VARCHAR(255)) RETURNS INT
  RETURN 1 + IFNULL((SELECT MAX(oddNumber) FROM OrderDocuments LEFT JOIN OrganisationRS ON rsID = oddRS
    WHERE oddScope = scope AND IFNULL(rsOrg, 0) = firm AND oddDevision = subdev
      AND (numscope < 1 OR YEAR(oddDate) = YEAR(d)) AND (numscope <> 2 OR QUARTER(oddDate) = QUARTER(d))
      AND (numscope <> 3 OR MONTH(oddDate) = MONTH(d)) AND (numscope <> 4 OR WEEK(oddDate, 3) = WEEK(d, 3))), 0);

-- An express-service ticket added to a partner's payout (frmQSPartnerPay): the entry is paid the
-- ticket's sale sum, once; the new entry's ID comes back.
DELIMITER //
CREATE OR REPLACE PROCEDURE quickservice_AddQStoPay(pay INT, qs INT)
BEGIN
  IF EXISTS (SELECT 1 FROM QuickServicePaysEntrys WHERE qspeServiceID = qs) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Талон уже включен в выплату';
  END IF;
  INSERT INTO QuickServicePaysEntrys (qspeDocument, qspeServiceID, qspeSum)
    SELECT pay, qsID, ordSumm FROM QuickServices INNER JOIN Orders ON ordID = qsOrder WHERE qsID = qs;
  SELECT LAST_INSERT_ID();
END //
DELIMITER ;

CREATE OR REPLACE VIEW quickservice_PayEntrys AS
  SELECT e.*, q.qsID, q.qsDate, q.qsOrder, IFNULL(cl.clName, '') AS clName FROM QuickServicePaysEntrys e
  INNER JOIN QuickServices q ON q.qsID = e.qspeServiceID INNER JOIN Orders o ON o.ordID = q.qsOrder
  LEFT JOIN Contract ct ON ct.contID = o.ordContract LEFT JOIN Clients cl ON cl.clID = ct.contClient;

-- What the sales included into a sale add up to (frmOrder, contract types).
CREATE OR REPLACE PROCEDURE order_includedsum(ord INT)
  SELECT IFNULL(SUM(ordSumm), 0) FROM Orders WHERE ordIncluded = ord AND ordDeleted IS NULL;

-- A sale closed with no lines and no documents is dropped (frmOrder on close).
CREATE OR REPLACE PROCEDURE order_clearempty(ord INT)
  DELETE FROM Orders WHERE ordID = ord AND ordCompleted IS NULL
    AND NOT EXISTS (SELECT 1 FROM OrderEntry WHERE oreOrder = ord) AND NOT EXISTS (SELECT 1 FROM OrderDocumentLinks WHERE odlOrder = ord);

-- A contract's summary (ContractState; a sale with no contract gets zeros): its money balance (sales
-- post minus, payments plus), that balance once its open sales are posted, posted sales with no
-- handed-out document, open sales free to include, and its debt limit against the debt in use.
-- Reconciliation acts count none here.
CREATE OR REPLACE PROCEDURE shop_ContractState(cont INT)
  SELECT b.bal AS balanceOfficial, b.bal AS balanceCurrent, b.bal - o.openSumm AS balanceInternal,
    u.cnt AS unoutedCount, u.summ AS unoutedSumm, u.days AS onoutDays, o.openSumm AS includeFree,
    NULL AS actLast, 0 AS actLastDays, 0 AS actUnacted, 0 AS actUnactedSum, 0 AS actUnsignedCount, 0 AS actUnsignedWait,
    IFNULL(c.contPayDolgLimit, 0) AS limitSum, GREATEST(-b.bal, 0) AS limitAlready, IFNULL(c.contPayDolgLimit, 0) AS dolgLimit
  FROM (SELECT cont AS k) k LEFT JOIN Contract c ON c.contID = k.k
  CROSS JOIN (SELECT IFNULL(SUM(pioBalance), 0) AS bal FROM shop_ContractBalance WHERE pioContract = cont) b
  CROSS JOIN (SELECT IFNULL(SUM(ordSumm), 0) AS openSumm FROM Orders WHERE ordContract = cont AND ordCompleted IS NULL AND ordDeleted IS NULL AND ordIncluded IS NULL) o
  CROSS JOIN (SELECT COUNT(*) AS cnt, IFNULL(SUM(ordSumm), 0) AS summ, MAX(DATEDIFF(NOW(), ordCompleted)) AS days FROM Orders
              WHERE ordContract = cont AND ordCompleted IS NOT NULL AND ordDeleted IS NULL AND NOT EXISTS
              (SELECT 1 FROM OrderDocumentLinks INNER JOIN OrderDocuments ON oddID = odlDocument WHERE odlOrder = ordID AND oddOutputed IS NOT NULL)) u;

-- Express works a sale can take (ctrlRealisationQuickService): all works of the active partners,
-- or those of one partner.
CREATE OR REPLACE PROCEDURE quickservice_WorksList(dev INT)
  SELECT DISTINCT w.* FROM QuickServiceWorks w INNER JOIN QuickServicePartnerWorks ON qspwWork = w.qswID
  INNER JOIN QuickServicePartners ON qspID = qspwPartner WHERE qspActive = 1 ORDER BY w.qswTitle;
CREATE OR REPLACE PROCEDURE quickservice_WorksListFromPartner(partner INT)
  SELECT w.* FROM QuickServiceWorks w INNER JOIN QuickServicePartnerWorks ON qspwWork = w.qswID
  WHERE qspwPartner = partner ORDER BY w.qswTitle;

-- Posting a partner payout (QuickServicePays.Accept): marked accepted, and on a contract that keeps
-- an internal balance its total is credited to the partner; unposting undoes both.
DELIMITER //
CREATE OR REPLACE PROCEDURE quickservice_PayAccept(pay INT, internal BIT)
BEGIN
  UPDATE QuickServicePays SET qspyAccepted = NOW(), qspyAcceptor = SUBSTRING_INDEX(USER(), '@', 1) WHERE qspyID = pay;
  INSERT INTO MoneyIO (pioLink, pioContract, pioSum, pioDevision, pioIsInput, pioDescription)
    SELECT qspyGUID, qspyContract, IFNULL(qspeSum, 0), qspyDevision, 1, CONCAT('Выплата партнеру №', qspyID)
    FROM quickservice_PaysJoarnal WHERE qspyID = pay AND internal = 1;
END //
CREATE OR REPLACE PROCEDURE quickservice_PayUnAccept(pay INT)
BEGIN
  DELETE FROM MoneyIO WHERE pioLink = (SELECT qspyGUID FROM QuickServicePays WHERE qspyID = pay);
  UPDATE QuickServicePays SET qspyAccepted = NULL, qspyAcceptor = NULL WHERE qspyID = pay;
END //
DELIMITER ;

-- A bonus card in a sale (frmOrder, frmQuickSale): its points, those in force, and those spent as
-- bonus discounts (type 2) in open sales; rfm_type 0 is no RFM segment (none is computed here);
-- card_outer the warehouse the card was issued at (its first movement's) when not this one.
CREATE OR REPLACE PROCEDURE card_GetStat(card INT, wh INT)
  SELECT IFNULL(SUM(cardioSum), 0) AS `full`, IFNULL(SUM(CASE WHEN cardioActivate <= NOW() THEN cardioSum END), 0) AS `current`,
    (SELECT IFNULL(SUM(ordisSum), 0) FROM OrderDiscounts INNER JOIN Orders ON ordID = ordisOrder
     WHERE ordisType = 2 AND ordCard = card AND ordCompleted IS NULL AND ordDeleted IS NULL) AS used, 0 AS rfm_type,
    IFNULL((SELECT whName FROM card_List WHERE cardID = card AND whID <> wh), '') AS card_outer
  FROM CardsIO WHERE cardioCard = card AND cardioActive = 1;

-- What a sale document covers (OrderDocument): its sales' sum and the tax included in it.
CREATE OR REPLACE VIEW shop_OrderDocumentsSumm AS
  SELECT l.odlDocument, SUM(ROUND(ROUND(e.oreCount, 4) * ROUND(e.orePayPrice, 2), 2)) AS odlSumm,
    SUM(CASE WHEN e.oreNalog = 0 THEN 0 ELSE ROUND(ROUND(ROUND(e.oreCount, 4) * ROUND(e.orePayPrice, 2), 2) * e.oreNalog / (100 + e.oreNalog), 2) END) AS odlNalogSumm
  FROM OrderDocumentLinks l INNER JOIN OrderEntry e ON e.oreOrder = l.odlOrder GROUP BY l.odlDocument;

-- A phone being registered (frmClientCreateFL, the number without its country digit): the client
-- already holding it and that client's active card, 0 for none.
CREATE OR REPLACE PROCEDURE card_checknumber(phone VARCHAR(32), mode INT)
  SELECT IFNULL(cl.id, 0) AS client, IFNULL((SELECT MAX(cardNumber) FROM Cards WHERE cardClient = cl.id AND cardActive = 1), 0) AS card
  FROM (SELECT MAX(clID) AS id FROM Clients WHERE phone <> '' AND clPhone LIKE CONCAT('%', phone)) cl;

-- Reserving a sale's goods (frmOrderReserve, frmRequestMode): per stock line its division's end,
-- the end in the sale's division, what other open reserves and transit hold there, and the supply
-- request moving it (WMSQueueIO linked to the line). A reserve marks the sale (ordReserved) with
-- its mode (1 guaranteed sale, 0 prepaid) in ordEx and opens a WareReserve row (source 1 Реализация,
-- linked to the sale and the line) per stock line; removing it clears the mark and closes the rows.
CREATE OR REPLACE PROCEDURE shop_OrderReserve(ord INT)
  SELECT e.oreCode, e.oreCount, e.oreDevision, g.tvName, g.tvLocked, IF(o.ordReserved IS NULL, 0, e.oreCount) AS tvCurrentReserved,
    (SELECT IFNULL(SUM(wicCount), 0) FROM shop_GoodEnds WHERE wicGood = e.oreCode AND wicDevision = e.oreDevision) AS tvEnd,
    (SELECT IFNULL(SUM(wicCount), 0) FROM shop_GoodEnds WHERE wicGood = e.oreCode AND wicDevision = o.ordDevision) AS tvMyEnd,
    (SELECT IFNULL(SUM(r.wresCount), 0) FROM WareReserve r WHERE r.wresGood = e.oreCode AND r.wresDevision = e.oreDevision
       AND r.wresClosed IS NULL AND IFNULL(r.wresLink, '') <> o.ordGUID) AS tvReserved,
    (SELECT IFNULL(SUM(wteCount), 0) FROM shop_WareTransit WHERE wteGood = e.oreCode AND wteDevision = e.oreDevision) AS tvTransit,
    d.otdID, d.otdName, IFNULL(w.whID, 0) AS whID, IFNULL(w.whName, '') AS whName,
    q.queueID, q.queueDiscarded, q.queueDiscardReason, q.queueStatusDate, q.queueStatusEx, q.queueStatusAuthor AS qstAuthor,
    CASE q.queueStatus WHEN 1 THEN 'Ожидает команды' WHEN 2 THEN 'Сборка' WHEN 3 THEN 'Собрано' WHEN 4 THEN 'В пути' WHEN 5 THEN 'Доставлено' ELSE 'В задаче' END AS qstTitle
  FROM OrderEntry e INNER JOIN Orders o ON o.ordID = e.oreOrder INNER JOIN Goods g ON g.tvCode = e.oreCode AND IFNULL(g.tvGoodType, 0) = 0
  INNER JOIN Devision d ON d.otdID = e.oreDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN WMSQueueIO q ON q.queueLink = e.oreGUID
  WHERE e.oreOrder = ord AND e.oreWHMove = 1;

-- Days a reserve waits for delivery: the distances (whDistance) of the other warehouses its lines come from.
CREATE OR REPLACE PROCEDURE order_reservecheck(ord INT)
  SELECT IFNULL(SUM(w.whDistance), 0) FROM Warehouse w WHERE w.whID IN
    (SELECT d.otdWarehouse FROM OrderEntry INNER JOIN Devision d ON d.otdID = oreDevision WHERE oreOrder = ord)
    AND w.whID <> (SELECT otdWarehouse FROM Orders INNER JOIN Devision ON otdID = ordDevision WHERE ordID = ord);

DELIMITER //
CREATE OR REPLACE PROCEDURE shop_OrderReserveCreate(ord INT, garant INT)
BEGIN
  UPDATE Orders SET ordReserved = NOW(),
    ordEx = IF(ordEx LIKE '%</data>', REPLACE(REGEXP_REPLACE(ordEx, '<reservemode>[^<]*</reservemode>', ''), '</data>', CONCAT('<reservemode>', garant, '</reservemode></data>')),
               CONCAT('<data><reservemode>', garant, '</reservemode></data>'))
  WHERE ordID = ord AND ordCompleted IS NULL;
  INSERT INTO WareReserve (wresSource, wresLink, wresDirectLink, wresGood, wresDevision, wresCount)
    SELECT 1, o.ordGUID, e.oreGUID, e.oreCode, e.oreDevision, e.oreCount
    FROM OrderEntry e INNER JOIN Orders o ON o.ordID = e.oreOrder INNER JOIN Goods g ON g.tvCode = e.oreCode AND IFNULL(g.tvGoodType, 0) = 0
    WHERE e.oreOrder = ord AND e.oreWHMove = 1 AND o.ordCompleted IS NULL
      AND NOT EXISTS (SELECT 1 FROM WareReserve r WHERE r.wresDirectLink = e.oreGUID AND r.wresClosed IS NULL);
END //
CREATE OR REPLACE PROCEDURE shop_OrderReserveRemove(ord INT)
BEGIN
  UPDATE WareReserve SET wresClosed = NOW(), wresCloser = SUBSTRING_INDEX(USER(), '@', 1)
    WHERE wresSource = 1 AND wresClosed IS NULL AND wresLink = (SELECT ordGUID FROM Orders WHERE ordID = ord AND ordCompleted IS NULL);
  UPDATE Orders SET ordReserved = NULL WHERE ordID = ord AND ordCompleted IS NULL;
END //
DELIMITER ;

-- A contract's own norm-hour prices, one a car class (ctrlPersonalWorkCost); NULL is "no price".
CREATE TABLE IF NOT EXISTS WorksTimeContractCosts (wcncID INT AUTO_INCREMENT PRIMARY KEY, wcncContract INT NOT NULL DEFAULT 0,
  wcncCost DOUBLE NULL, KEY (wcncContract));
ALTER TABLE WorksTimeContractCosts ADD COLUMN IF NOT EXISTS wcncClass INT NOT NULL DEFAULT 0;
CREATE OR REPLACE PROCEDURE works_CreateContractCosts(contract INT)
  INSERT INTO WorksTimeContractCosts (wcncContract, wcncClass)
  SELECT contract, cclID FROM CarClass WHERE cclID NOT IN (SELECT wcncClass FROM WorksTimeContractCosts WHERE wcncContract = contract);
CREATE OR REPLACE PROCEDURE works_GetContractCosts(contract INT)
  SELECT c.wcncID, c.wcncCost, k.cclTitle FROM WorksTimeContractCosts c INNER JOIN CarClass k ON k.cclID = c.wcncClass
  WHERE c.wcncContract = contract ORDER BY k.cclTitle;
-- Organisation.GetNalogByDate: the VAT rate of a firm's goods of a type on a date; only a firm on the
-- general regime (orgNalogMode 1, "ОСН") charges VAT: 18 % until 2019, 20 % from 2019.
CREATE OR REPLACE FUNCTION shop_get_nalog(org INT, d DATE, goodtype INT) RETURNS DOUBLE
  RETURN IF((SELECT orgNalogMode FROM Organisations WHERE orgID = org) = 1, IF(d < '2019-01-01', 18, 20), 0);
-- The division editor: a warehouse's departments with their branding, the firms' accounts, a department's staff and roles.
CREATE OR REPLACE VIEW shop_interf_devisionlist AS SELECT d.*, b.bndTitle FROM Devision d LEFT JOIN Brandings b ON b.bndID = d.otdBranding;
CREATE OR REPLACE VIEW shop_interf_rsperorg AS
  SELECT rs.*, o.orgName, IFNULL(b.bnkName, '') AS bnkName FROM OrganisationRS rs INNER JOIN Organisations o ON o.orgID = rs.rsOrg LEFT JOIN OrganisationBanks b ON b.bnkID = rs.rsBIK;
CREATE OR REPLACE VIEW shop_DevisionManagers AS
  SELECT dm.*, m.mngName, r.dmrTitle FROM DevisionManagers dm INNER JOIN Managers m ON m.mngUID = dm.devmManager LEFT JOIN DevisionManagersRoles r ON r.dmrID = dm.devmRole;
-- An account's divisions with their warehouse and department names (frmRS).
CREATE OR REPLACE VIEW org_RSLinks AS
  SELECT l.*, w.whName, d.otdName FROM OrganisationRSLink l INNER JOIN Devision d ON d.otdID = l.orslDev LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse;
-- A contract's contacts with an e-mail, with their kind's name (Contract.GetContacts: the mail receivers of printed documents).
CREATE OR REPLACE PROCEDURE contract_GetContactsEmail(cont INT)
  SELECT c.cctType, c.cctFIO, c.cctEmail, c.cctDolgn, IFNULL(t.dscName, '') AS dscName FROM ContractContacts c
  LEFT JOIN DynamicCollections t ON t.dscScope = 11 AND t.dscKey = CAST(c.cctType AS CHAR)
  WHERE c.cctContract = cont AND c.cctActive = 1 AND c.cctEmail <> '' ORDER BY c.cctIndex, c.cctID;
-- The main contracts of a bonus account: those whose credit or insurance programme pays its commission to it
-- (bonuscontract), with their client and state-1 balances, in full and due by now (frmContractTypeBonus).
CREATE OR REPLACE PROCEDURE contract_bonuslinks(cont INT)
  SELECT c.*, IFNULL(cl.clName, '') AS clName, b.cubBalance, b.pioBalance FROM Contract c LEFT JOIN Clients cl ON cl.clID = c.contClient
  LEFT JOIN (SELECT pioContract, SUM(pioSum) AS pioBalance, SUM(CASE WHEN pioPayDate <= NOW() THEN pioSum ELSE 0 END) AS cubBalance
             FROM MoneyIO WHERE pioState = 1 GROUP BY pioContract) b ON b.pioContract = c.contID
  WHERE c.contID IN (SELECT crpContract FROM CreditPrograms WHERE ExtractValue(crpEx, '/data/bonuscontract') = CAST(cont AS CHAR)
                     UNION SELECT insContract FROM InsurancePrograms WHERE ExtractValue(insEx, '/data/bonuscontract') = CAST(cont AS CHAR))
  ORDER BY c.contID;
-- The main contracts above a contract, theirs in turn, that are overdue (due balance below zero): a bonus
-- account pays nothing out and ships nothing while one is (ContractTypeBonus.HaveParentDrops).
CREATE OR REPLACE PROCEDURE bonus_getlinks(cont INT)
  WITH RECURSIVE p (id) AS (SELECT cont
    UNION SELECT crpContract FROM CreditPrograms INNER JOIN p ON ExtractValue(crpEx, '/data/bonuscontract') = CAST(p.id AS CHAR)
    UNION SELECT insContract FROM InsurancePrograms INNER JOIN p ON ExtractValue(insEx, '/data/bonuscontract') = CAST(p.id AS CHAR))
  SELECT pioContract AS cont, ROUND(SUM(pioSum), 2) AS cubBalance FROM MoneyIO INNER JOIN p ON p.id = pioContract
  WHERE p.id <> cont AND pioState = 1 AND pioPayDate <= NOW() GROUP BY pioContract HAVING ROUND(SUM(pioSum), 2) < 0 ORDER BY pioContract;
-- A contract's full balance before a sale posts (OrderType): the internal one (sales as posted), the official
-- one (MoneyIO), and its posted sales with no handed-out document, their sum and the first one's date.
CREATE OR REPLACE PROCEDURE contract_fullbalance(cont INT)
  SELECT i.bal AS doced, o.bal AS official, u.summ AS undoced, u.firstundoc
  FROM (SELECT IFNULL(SUM(iioSumm), 0) AS bal FROM MoneyIOInternal WHERE iioContract = cont) i
  CROSS JOIN (SELECT IFNULL(SUM(pioSum), 0) AS bal FROM MoneyIO WHERE pioContract = cont) o
  CROSS JOIN (SELECT IFNULL(SUM(ordSumm), 0) AS summ, MIN(ordCompleted) AS firstundoc FROM Orders
              WHERE ordContract = cont AND ordCompleted IS NOT NULL AND ordDeleted IS NULL AND NOT EXISTS
              (SELECT 1 FROM OrderDocumentLinks INNER JOIN OrderDocuments ON oddID = odlDocument WHERE odlOrder = ordID AND oddOutputed IS NOT NULL)) u;
-- The contract groups in use (the contract card's group box).
CREATE OR REPLACE PROCEDURE contract_GetGroups()
  SELECT DISTINCT contGroup FROM Contract WHERE contGroup <> '' ORDER BY contGroup;
-- A contract's activity for the task that closes old contracts: its sales and the last one, its last payment
-- received; no call log is kept here (calls is NULL).
CREATE OR REPLACE PROCEDURE contract_QuickInfo(cont INT)
  SELECT COUNT(*) AS orders, MAX(ordDate) AS lastorder,
    (SELECT MAX(pioDate) FROM MoneyIO WHERE pioContract = cont AND pioSum > 0) AS lastmoney, NULL AS calls
  FROM Orders WHERE ordContract = cont AND ordDeleted IS NULL;
-- Eliminating a duplicate client (frmClientsBalances): its contracts, sales, cards, cars and work orders go to the other one, and it is dropped.
DELIMITER //
CREATE OR REPLACE PROCEDURE client_replcae(old INT, cl INT)
BEGIN
  UPDATE Contract SET contClient = cl WHERE contClient = old;
  UPDATE Contract SET contGetter = cl WHERE contGetter = old;
  UPDATE Orders SET ordClient = cl WHERE ordClient = old;
  UPDATE Orders SET ordGetter = cl WHERE ordGetter = old;
  UPDATE Cards SET cardClient = cl WHERE cardClient = old;
  UPDATE Cars SET carClient = cl WHERE carClient = old;
  UPDATE WorkNaryad SET wknClient = cl WHERE wknClient = old;
  DELETE FROM Clients WHERE clID = old;
END //
DELIMITER ;
-- A marked-down good's moves with their author and warehouse (frmGoodDamaged).
CREATE OR REPLACE VIEW damaged_IO AS
  SELECT io.*, IFNULL(m.mngName, io.gdioAuthor) AS mngName, IFNULL(w.whName, '') AS whName FROM GoodsDamagedIO io
  LEFT JOIN Managers m ON m.mngUID = io.gdioAuthor LEFT JOIN Devision d ON d.otdID = io.gdioDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse;
-- The marked-down goods (lines 500027, damagedid) a sale takes beyond their ends: one row each, with the shortfall (GoodTypeDamaged).
CREATE OR REPLACE PROCEDURE damaged_CheckEnds(ord INT)
  SELECT g.gdmID, g.gdmName, n.need - IFNULL((SELECT SUM(gdioCount) FROM GoodsDamagedIO WHERE gdioItem = g.gdmID), 0) AS lost
  FROM (SELECT ExtractValue(oreEx, '/data/damagedid') AS item, SUM(oreCount) AS need FROM OrderEntry
        WHERE oreOrder = ord AND oreCode = 500027 GROUP BY ExtractValue(oreEx, '/data/damagedid')) n
  INNER JOIN GoodsDamaged g ON CAST(g.gdmID AS CHAR) = n.item
  WHERE n.need > IFNULL((SELECT SUM(gdioCount) FROM GoodsDamagedIO WHERE gdioItem = g.gdmID), 0);
-- A good's ends per warehouse (the goods browser's warehouse popup).
CREATE OR REPLACE PROCEDURE goods_BrowseEnds(good INT)
  SELECT e.wioWarehouse AS wheWarehouse, w.whName, e.wioEnd AS wheFact FROM shop_WarehouseEnds e
  INNER JOIN Warehouse w ON w.whID = e.wioWarehouse WHERE e.wioGood = good AND e.wioEnd <> 0 ORDER BY w.whName;
-- A contract's posted sales still open to be paid off in cash (frmCashExLinkOrders: the non-cash
-- debt paid in cash locks them, ordLockLevel 1), with their sum, author and warehouse.
CREATE OR REPLACE PROCEDURE order_readytonalichka(cont INT)
  SELECT o.ordID, o.ordDate, IFNULL(s.oreSumm, 0) AS oreSumm, o.ordComment, IFNULL(m.mngName, o.ordAuthor) AS mngName,
    IFNULL(w.whName, '') AS whName, o.ordIncluded
  FROM Orders o LEFT JOIN shop_OrderSums s ON s.oreOrder = o.ordID LEFT JOIN Managers m ON m.mngUID = o.ordAuthor
  LEFT JOIN Devision d ON d.otdID = o.ordDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  WHERE o.ordContract = cont AND o.ordCompleted IS NOT NULL AND o.ordDeleted IS NULL AND o.ordLockLevel = 0 ORDER BY o.ordDate;
-- The open sales of a contract a sale of summ can be included into (AutoAcceptModule): not the
-- sale itself, not included themselves, whose sum less what is included in them still holds summ.
CREATE OR REPLACE PROCEDURE shop_getfreesumms(contract INT, summ DOUBLE, `order` INT)
  SELECT o.ordID, o.ordDate, o.ordComment, o.ordSumm AS oreSumm, o.ordIncludedSumm AS incSumm, IFNULL(w.whName, '') AS whName,
    IFNULL(d.otdName, '') AS otdName, IFNULL(m.mngName, o.ordAuthor) AS mngName
  FROM Orders o LEFT JOIN Devision d ON d.otdID = o.ordDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Managers m ON m.mngUID = o.ordAuthor
  WHERE o.ordContract = contract AND o.ordID <> `order` AND o.ordCompleted IS NULL AND o.ordDeleted IS NULL AND o.ordIncluded IS NULL
    AND ROUND(o.ordSumm - o.ordIncludedSumm, 2) >= ROUND(summ, 2) ORDER BY o.ordDate;
-- Posted sales on credit contracts (type 7, ContractTypeCredit) that a bank payment may pay:
-- the credit agreement number and borrower kept on the sale, the receiver's INN.
CREATE OR REPLACE PROCEDURE clientbank_creditsdump()
  SELECT o.ordID, o.ordContract, ExtractValue(o.ordEx, '/data/creditKD') AS creditDog, o.ordSumm AS oreSumm,
    ExtractValue(o.ordEx, '/data/creditFIO') AS creditFIO, IFNULL(cl.clINN, '') AS clINN
  FROM Orders o INNER JOIN Contract c ON c.contID = o.ordContract AND c.contType = 7 LEFT JOIN Clients cl ON cl.clID = o.ordGetter
  WHERE o.ordCompleted IS NOT NULL AND o.ordDeleted IS NULL;
