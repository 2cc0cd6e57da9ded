-- Shop (007): views of the documents, contracts, finance, cash-desk and acquiring jobs (issue 15).
-- Cash operations with their type, division, shop, contract and author (frmCashOutputs, frmIncassationBuild).
CREATE OR REPLACE VIEW cash_Outputs AS
  SELECT o.*, t.outtID, t.outtTitle, t.outtIO, t.outtReal, t.outtExternal, t.outtPointType, d.otdID, d.otdName, w.whID, w.whName, c.contID,
    IFNULL(m.mngName, o.outAuthor) AS mngName, IFNULL(a.mngName, o.outApplyer) AS appName
  FROM CashOutputs o INNER JOIN CashOutputsType t ON t.outtID = o.outType
  LEFT JOIN Devision d ON d.otdID = o.outDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Contract c ON c.contID = o.outContract
  LEFT JOIN Managers m ON m.mngUID = o.outAuthor LEFT JOIN Managers a ON a.mngUID = o.outApplyer;

-- Cash collections with the sum of the operations they took (incRealSumm) and where they were made (frmKKMIncash).
CREATE OR REPLACE VIEW cash_Incassations AS
  SELECT i.*, (SELECT SUM(o.outSumm) FROM CashOutputs o WHERE o.outIncassation = i.incID) AS incRealSumm,
    IFNULL(m.mngName, i.incAuthor) AS mngName, IFNULL(a.mngName, i.incApplyer) AS mngApplyer,
    d.otdName, w.whName, t.townTitle
  FROM CashIncassation i LEFT JOIN Managers m ON m.mngUID = i.incAuthor LEFT JOIN Managers a ON a.mngUID = i.incApplyer
  LEFT JOIN Devision d ON d.otdID = i.incDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Towns t ON t.townID = w.whTown;

-- Cash shortages and surpluses, placed at the division whose sales contract they hit (frmCashProblems).
CREATE OR REPLACE VIEW cash_problems_list AS
  SELECT p.*, d.otdID, d.otdName, w.whID, w.whName, IFNULL(m.mngName, p.corAuthor) AS mngName,
    IFNULL(a.mngName, p.corApplyer) AS closer
  FROM CashProblems p LEFT JOIN Devision d ON d.otdID = (SELECT MIN(x.otdID) FROM Devision x WHERE x.otdSaleContract = p.corContract)
  LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Managers m ON m.mngUID = p.corAuthor LEFT JOIN Managers a ON a.mngUID = p.corApplyer;

-- Retail contracts: the divisions' sales contracts with their firm (frmDevisionContractSelect).
CREATE OR REPLACE VIEW shop_SalesContracts AS
  SELECT c.*, o.orgINN, o.orgKPP FROM shop_Contracts c INNER JOIN Organisations o ON o.orgID = c.rsOrg
  WHERE c.contID IN (SELECT otdSaleContract FROM Devision);

-- Acquiring contracts: the divisions' acquiring contracts with the account and its bank (frmEquaringContracts).
CREATE OR REPLACE VIEW shop_ContractsEquaring AS
  SELECT c.*, IFNULL(rs.rsName, '') AS rsName, IFNULL(b.bnkName, '') AS bnkName FROM shop_Contracts c
  LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS LEFT JOIN OrganisationBanks b ON b.bnkID = rs.rsBIK
  WHERE c.contID IN (SELECT otdEquaring FROM Devision);

-- Credit contracts (type 7) (frmCreditContracts).
CREATE OR REPLACE VIEW shop_CreditContracts AS SELECT * FROM shop_Contracts WHERE contType = 7;

-- Reconciliation acts with their client, firm, shop and author (frmClientCompareActs).
CREATE OR REPLACE VIEW contract_CompareActs AS
  SELECT a.*, IFNULL(cl.clName, '') AS clName, o.orgID, IFNULL(o.orgName, '') AS orgName, d.otdName, w.whName,
    IFNULL(m.mngName, a.actAuthor) AS mngName
  FROM ClientCompareActs a LEFT JOIN Clients cl ON cl.clID = a.actClient LEFT JOIN Organisations o ON o.orgID = a.actFirm
  LEFT JOIN Devision d ON d.otdID = a.actDevision LEFT JOIN Warehouse w ON w.whID = a.actShop
  LEFT JOIN Managers m ON m.mngUID = a.actAuthor;

-- Each contract's last reconciled date: the end of its last act, or the date set by hand, or its own date.
CREATE OR REPLACE VIEW contract_lastcompareact AS
  SELECT c.contID AS lastCont, GREATEST(IFNULL((SELECT MAX(a.actEnds) FROM ClientCompareActs a WHERE a.actContract = c.contID), c.contDate),
    IFNULL(c.contCompareOverride, c.contDate)) AS lastAct
  FROM Contract c;

-- Reconciliation state per contract: last reconciled date and the oldest act handed out but not signed back.
CREATE OR REPLACE VIEW contract_CompareActsState AS
  SELECT c.*, c.contClient AS clID, l.lastAct, c.contAssign AS assign,
    (SELECT MIN(a.actOuted) FROM ClientCompareActs a WHERE a.actContract = c.contID AND a.actCompleted IS NULL) AS unsignedDate,
    rs.rsOrg AS orgID, w.whID, w.whName
  FROM shop_Contracts c INNER JOIN contract_lastcompareact l ON l.lastCont = c.contID
  LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS LEFT JOIN Devision d ON d.otdID = c.contAssign
  LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse;

-- Bank-account documents with their account's firm, contract and author (frmBankIOJournal).
CREATE OR REPLACE VIEW bankio_Journal AS
  SELECT b.*, rs.rsOrg, IFNULL(o.orgName, '') AS orgName, c.contID, c.contTitle, c.clName, c.clINN, c.rsOrg AS contOrg, co.orgName AS contOrgName, IFNULL(m.mngName, b.bioAuthor) AS mngName
  FROM BankIO b INNER JOIN OrganisationRS rs ON rs.rsID = b.bioRS LEFT JOIN Organisations o ON o.orgID = rs.rsOrg
  LEFT JOIN shop_Contracts c ON c.contID = b.bioContract LEFT JOIN Organisations co ON co.orgID = c.rsOrg
  LEFT JOIN Managers m ON m.mngUID = b.bioAuthor;

-- Card payments with their division, shop and author (frmAcquaringRecords).
CREATE OR REPLACE VIEW acquaring_Reestr AS
  SELECT r.*, d.otdID, d.otdName, w.whID, w.whName, IFNULL(m.mngName, r.acqAuthor) AS mngName
  FROM AcquiringRecords r LEFT JOIN Devision d ON d.otdID = r.acqDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Managers m ON m.mngUID = r.acqAuthor;

-- Official documents with their contract's client and firm, division, author and sums (frmOrderDocuments, frmDocuments).
CREATE OR REPLACE VIEW shop_OrderDocuments AS
  SELECT d.*, c.clName, c.orgName, c.rsOrg AS orgID, dv.otdName, w.whName, w.whShotName, IFNULL(m.mngName, d.oddAuthor) AS mngName,
    s.odlSumm, s.odlNalogSumm, s.odlSumm AS odlGoodsSumm, CAST(NULL AS DOUBLE) AS odlWorksSumm,
    (SELECT SUM(ROUND(e.oreCount * e.oreNaturalLowPrice, 2)) FROM OrderDocumentLinks l INNER JOIN OrderEntry e ON e.oreOrder = l.odlOrder
     WHERE l.odlDocument = d.oddID) AS odlGoodsLow
  FROM OrderDocuments d LEFT JOIN shop_Contracts c ON c.contID = d.oddContract
  LEFT JOIN Devision dv ON dv.otdID = d.oddDevision LEFT JOIN Warehouse w ON w.whID = dv.otdWarehouse
  LEFT JOIN Managers m ON m.mngUID = d.oddAuthor LEFT JOIN shop_OrderDocumentsSumm s ON s.odlDocument = d.oddID;

-- Outputed documents of a sale not yet returned signed: while any exists the sale can't be unposted (DocumentTypeSF).
CREATE OR REPLACE PROCEDURE shop_checkoutputeddocs(ord INT)
  SELECT COUNT(*) FROM OrderDocumentLinks l INNER JOIN OrderDocuments d ON d.oddID = l.odlDocument
  WHERE l.odlOrder = ord AND d.oddOutputed IS NOT NULL AND d.oddReturned IS NULL;

-- Moves all money movements and sales of one contract onto another (frmContracts, "relink moves").
DELIMITER //
CREATE OR REPLACE PROCEDURE contract_redirect(src INT, dst INT)
BEGIN
  UPDATE MoneyIO SET pioContract = dst WHERE pioContract = src;
  UPDATE Orders SET ordContract = dst WHERE ordContract = src;
END //
DELIMITER ;

-- A reconciliation act's contracts (its own, or all its client's when it has none): balance before its period, money in and out within it (frmClientComareAct, frmClientCompareActReturnMark).
CREATE OR REPLACE PROCEDURE contract_actentry(act INT)
  SELECT c.contID, c.contTitle, c.contInNumber, cl.clName,
    IFNULL(SUM(CASE WHEN p.pioDate < a.actBegin THEN p.pioSum END), 0) AS bsaldoSumm,
    IFNULL(SUM(CASE WHEN p.pioDate >= a.actBegin AND p.pioDate < a.actEnds + INTERVAL 1 DAY AND p.pioSum > 0 THEN p.pioSum END), 0) AS inSumm,
    IFNULL(SUM(CASE WHEN p.pioDate >= a.actBegin AND p.pioDate < a.actEnds + INTERVAL 1 DAY AND p.pioSum < 0 THEN -p.pioSum END), 0) AS outSumm
  FROM ClientCompareActs a INNER JOIN Contract c ON c.contID = a.actContract OR (a.actContract = 0 AND c.contClient = a.actClient)
  LEFT JOIN Clients cl ON cl.clID = c.contClient LEFT JOIN MoneyIO p ON p.pioContract = c.contID
  WHERE a.actID = act GROUP BY c.contID, c.contTitle, c.contInNumber, cl.clName;

-- The client a bank statement line names by INN (and KPP, when given); 0 for none (frmBankInvoice).
CREATE OR REPLACE PROCEDURE clientbank_getclient(inn VARCHAR(16), kpp VARCHAR(16))
  SELECT IFNULL(MIN(clID), 0) FROM Clients WHERE clINN = inn AND inn <> '' AND (IFNULL(kpp, '') = '' OR clKPP = kpp OR clKPP = '');

-- The contracts of a statement line's counterparty (by INN, and KPP when given) on our account rs, with their balance (frmBankInvoice).
CREATE OR REPLACE PROCEDURE bank_clientbankcontragent(inn VARCHAR(16), kpp VARCHAR(16), rs VARCHAR(32))
  SELECT c.*, (SELECT SUM(p.pioSum) FROM MoneyIO p WHERE p.pioContract = c.contID) AS pioBalance
  FROM Contract c INNER JOIN Clients cl ON cl.clID = c.contClient
  WHERE cl.clINN = inn AND inn <> '' AND (IFNULL(kpp, '') = '' OR cl.clKPP = kpp OR cl.clKPP = '')
    AND c.contRS IN (SELECT rsID FROM OrganisationRS WHERE rsNumber = rs);

CREATE OR REPLACE PROCEDURE bank_clientbankvendor(inn VARCHAR(16), kpp VARCHAR(16), rs VARCHAR(32))
  CALL bank_clientbankcontragent(inn, kpp, rs);

-- A retail contract's cash per day over a period, with the balance before it (frmCashInfo history).
CREATE OR REPLACE PROCEDURE shop_kassainfo("begin" DATETIME, "end" DATETIME, cont INT)
  SELECT CAST(pioDate AS DATE) AS caldate,
    (SELECT IFNULL(SUM(b.pioSum), 0) FROM MoneyIO b WHERE b.pioContract = cont AND b.pioDate < "begin") AS saldobegin,
    SUM(CASE WHEN pioSum > 0 THEN pioSum ELSE 0 END) AS insumm, SUM(CASE WHEN pioSum < 0 THEN -pioSum ELSE 0 END) AS outsumm
  FROM MoneyIO WHERE pioContract = cont AND pioDate BETWEEN "begin" AND "end" GROUP BY CAST(pioDate AS DATE) ORDER BY caldate;

-- A retail contract's day: opening balance, money in, money out, closing balance (frmCashInfo).
CREATE OR REPLACE PROCEDURE shop_kassatoday(dt DATETIME, cont INT)
  SELECT 'Остаток на начало дня' AS ctitle, IFNULL(SUM(pioSum), 0) AS csum, 1 AS bolded FROM MoneyIO WHERE pioContract = cont AND pioDate < CAST(dt AS DATE)
  UNION ALL SELECT 'Поступления', SUM(pioSum), 0 FROM MoneyIO WHERE pioContract = cont AND CAST(pioDate AS DATE) = CAST(dt AS DATE) AND pioSum > 0
  UNION ALL SELECT 'Расходы', SUM(pioSum), 0 FROM MoneyIO WHERE pioContract = cont AND CAST(pioDate AS DATE) = CAST(dt AS DATE) AND pioSum < 0
  UNION ALL SELECT 'Остаток на конец дня', IFNULL(SUM(pioSum), 0), 1 FROM MoneyIO WHERE pioContract = cont AND pioDate < CAST(dt AS DATE) + INTERVAL 1 DAY;

-- Register turnovers per day: receipts (type 0 sale, others return) and card payments, of one register or one firm's (frmCashZ).
CREATE OR REPLACE PROCEDURE kassa_cashrecords("begin" DATETIME, "end" DATETIME, cash INT, firm INT)
  SELECT dt, SUM(inSum) AS inSum, SUM(outSum) AS outSum, SUM(inCardSum) AS inCardSum, SUM(outCardSum) AS outCardSum,
    CAST(NULL AS DOUBLE) AS inRSSum, CAST(NULL AS DOUBLE) AS outRSSum FROM (
    SELECT CAST(r.cshDate AS DATE) AS dt, CASE WHEN r.cshType = 0 THEN r.cshSumm END AS inSum, CASE WHEN r.cshType <> 0 THEN r.cshSumm END AS outSum,
      NULL AS inCardSum, NULL AS outCardSum
    FROM CashRecords r INNER JOIN Cash k ON k.kkmID = r.cshCash
    WHERE r.cshDate BETWEEN "begin" AND "end" AND (cash IS NULL OR r.cshCash = cash) AND (firm IS NULL OR k.kkmFirm = firm)
    UNION ALL
    SELECT CAST(a.acqDate AS DATE), NULL, NULL, CASE WHEN a.acqAmount > 0 THEN a.acqAmount END, CASE WHEN a.acqAmount < 0 THEN -a.acqAmount END
    FROM AcquiringRecords a WHERE a.acqDate BETWEEN "begin" AND "end" AND a.acqDevision IN
      (SELECT l.cshlDev FROM CashLinks l INNER JOIN Cash k ON k.kkmID = l.cshlCash WHERE (cash IS NULL OR k.kkmID = cash) AND (firm IS NULL OR k.kkmFirm = firm))) t
  GROUP BY dt ORDER BY dt;

-- Card payments of a firm's divisions (through their acquiring contract's account) over a period (frmAcquaringCompare).
CREATE OR REPLACE PROCEDURE bank_acquaringrecords(org INT, d0 DATETIME, d1 DATETIME)
  SELECT a.* FROM AcquiringRecords a INNER JOIN Devision d ON d.otdID = a.acqDevision INNER JOIN Contract c ON c.contID = d.otdEquaring
  INNER JOIN OrganisationRS rs ON rs.rsID = c.contRS WHERE rs.rsOrg = org AND a.acqDate BETWEEN d0 AND d1 ORDER BY a.acqDate;

-- Each sale's sum over its lines (frmDocumentWizard, frmBankInvoice, frmReincludeOrders).
CREATE OR REPLACE VIEW shop_OrderSums AS
  SELECT oreOrder, SUM(ROUND(ROUND(oreCount, 4) * ROUND(orePayPrice, 2), 2)) AS oreSumm FROM OrderEntry GROUP BY oreOrder;

-- Sales with their client, receiver, car, division, firm and author (frmDocumentWizard, frmOrdersJournal).
CREATE OR REPLACE VIEW shop_Orders AS
  SELECT o.*, IFNULL(cl.clName, '') AS clName, g.clName AS clGetName, car.carGosNumber, d.otdName, w.whName, w.whShotName, rs.rsOrg,
    EXISTS (SELECT 1 FROM OrderDocumentLinks l WHERE l.odlOrder = o.ordID) AS hasDocLink, IFNULL(m.mngName, o.ordAuthor) AS mngName,
    IFNULL(ct.dscName, '') AS ctName, org.orgName, mk.cmkTitle
  FROM Orders o LEFT JOIN Clients cl ON cl.clID = o.ordClient LEFT JOIN Clients g ON g.clID = o.ordGetter
  LEFT JOIN Cars car ON car.carID = o.ordCar LEFT JOIN Devision d ON d.otdID = o.ordDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Contract c ON c.contID = o.ordContract LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS LEFT JOIN Managers m ON m.mngUID = o.ordAuthor
  LEFT JOIN DynamicCollections ct ON ct.dscScope = 1 AND ct.dscKey = c.contType LEFT JOIN Organisations org ON org.orgID = rs.rsOrg LEFT JOIN CarMarks mk ON mk.cmkID = car.carMark;

-- Each firm's access right (orgacc_<orgID>, defined by the accounting part) for the administrator as the firm is added.
CREATE OR REPLACE TRIGGER Organisations_AdminRight AFTER INSERT ON Organisations FOR EACH ROW
  UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', CONCAT('<orgacc_', NEW.orgID, '>True</orgacc_', NEW.orgID, '></data>')) WHERE secID = 1;

-- A new act is written with its date unset; it is dated when it is made.
CREATE OR REPLACE TRIGGER compareacts_dated BEFORE INSERT ON ClientCompareActs FOR EACH ROW
  SET NEW.actDate = IFNULL(NEW.actDate, NOW());

-- A contract's money movements with their author (frmContractDetails).
CREATE OR REPLACE VIEW shop_ContractDetails AS
  SELECT p.*, IFNULL(m.mngName, p.pioAuthor) AS mngName FROM MoneyIO p LEFT JOIN Managers m ON m.mngUID = p.pioAuthor;
-- A contract's balance at the start of a day: its executed movements dated before it (frmContractDetails).
CREATE OR REPLACE FUNCTION shop_getmoneyiosaldo(cont INT, d DATETIME) RETURNS DOUBLE
  RETURN (SELECT IFNULL(SUM(pioSum), 0) FROM MoneyIO WHERE pioContract = cont AND pioState = 1 AND pioDate < d);
-- Each contract's last executed shipment (minus) and payment (plus) (frmContracts).
CREATE OR REPLACE VIEW shop_contractLastMoneyIOMinus AS
  SELECT pioContract AS minusContract, MAX(pioDate) AS minusDate FROM MoneyIO WHERE pioSum < 0 AND pioState = 1 GROUP BY pioContract;
CREATE OR REPLACE VIEW shop_contractLastMoneyIOplus AS
  SELECT pioContract AS plusContract, MAX(pioDate) AS plusDate FROM MoneyIO WHERE pioSum > 0 AND pioState = 1 GROUP BY pioContract;
