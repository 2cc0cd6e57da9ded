-- Shop (007): views of the documents, contracts, finance, cash-desk and acquiring jobs.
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

-- Retail contracts (type 0, as frmDevisionContractSelect adds them) with their firm.
CREATE OR REPLACE VIEW shop_SalesContracts AS
  SELECT c.*, o.orgINN, o.orgKPP FROM shop_Contracts c INNER JOIN Organisations o ON o.orgID = c.rsOrg
  WHERE c.contType = 0;

-- Acquiring contracts (type 5, Cards, as frmEquaringContracts adds them) with the account and its bank.
CREATE OR REPLACE VIEW shop_ContractsEquaring AS
  SELECT c.*, IFNULL(rs.rsName, '') AS rsName, IFNULL(b.bnkName, '') AS bnkName FROM shop_Contracts c
  LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS LEFT JOIN OrganisationBanks b ON b.bnkID = rs.rsBIK
  WHERE c.contType = 5;

-- Credit contracts (type 7) with the rest of their bank's client row (frmCreditContracts reads a Client from each).
CREATE OR REPLACE VIEW shop_CreditContracts AS
  SELECT c.*, cl.clGlobalID, cl.clFullName, cl.clAddress, cl.clComment, cl.clActive, cl.clOKPO, cl.clFirm, cl.clRegDate, cl.clPhone,
    cl.clCheckExclude, cl.clPhoneChecked, cl.clSex, cl.clBirth, cl.clEx, cl.clWebCredit, cl.clWebPrices
  FROM shop_Contracts c INNER JOIN Clients cl ON cl.clID = c.contClient WHERE c.contType = 7;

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
  SELECT c.*, l.lastAct, c.contAssign AS assign,
    (SELECT MIN(a.actOuted) FROM ClientCompareActs a WHERE a.actContract = c.contID AND a.actCompleted IS NULL) AS unsignedDate,
    rs.rsOrg AS orgID, w.whName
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

-- A retail contract's cash per day over a period, with the balance before it; money out is negative (frmCashInfo history).
CREATE OR REPLACE PROCEDURE shop_kassainfo("begin" DATETIME, "end" DATETIME, cont INT)
  SELECT CAST(pioDate AS DATE) AS caldate,
    (SELECT IFNULL(SUM(b.pioSum), 0) FROM MoneyIO b WHERE b.pioContract = cont AND b.pioDate < "begin") AS saldobegin,
    SUM(CASE WHEN pioSum > 0 THEN pioSum ELSE 0 END) AS insumm, SUM(CASE WHEN pioSum < 0 THEN pioSum ELSE 0 END) AS outsumm
  FROM MoneyIO WHERE pioContract = cont AND pioDate BETWEEN "begin" AND "end" GROUP BY CAST(pioDate AS DATE) ORDER BY caldate;

-- A retail contract's day: opening balance, money in, money out, closing balance (frmCashInfo).
CREATE OR REPLACE PROCEDURE shop_kassatoday(dt DATETIME, cont INT)
  SELECT 'Остаток на начало дня' AS ctitle, IFNULL(SUM(pioSum), 0) AS csum, 1 AS bolded FROM MoneyIO WHERE pioContract = cont AND pioDate < CAST(dt AS DATE)
  UNION ALL SELECT 'Поступления', SUM(pioSum), 0 FROM MoneyIO WHERE pioContract = cont AND CAST(pioDate AS DATE) = CAST(dt AS DATE) AND pioSum > 0
  UNION ALL SELECT 'Расходы', SUM(pioSum), 0 FROM MoneyIO WHERE pioContract = cont AND CAST(pioDate AS DATE) = CAST(dt AS DATE) AND pioSum < 0
  UNION ALL SELECT 'Остаток на конец дня', IFNULL(SUM(pioSum), 0), 1 FROM MoneyIO WHERE pioContract = cont AND pioDate < CAST(dt AS DATE) + INTERVAL 1 DAY;

-- A contract's postings that belong to a sale, with the sale, its client and who posted (frmCashInfo's opened day rows).
CREATE OR REPLACE VIEW shop_kassarealisations AS
  SELECT p.pioContract, p.pioDate, p.pioSum, p.pioDescription, o.ordID, o.ordContract, o.ordSumm,
    IFNULL(cl.clName, '') AS clName, IFNULL(m.mngName, p.pioAuthor) AS mngName
  FROM MoneyIO p INNER JOIN Orders o ON o.ordGUID = p.pioLink
  LEFT JOIN Clients cl ON cl.clID = o.ordClient LEFT JOIN Managers m ON m.mngUID = p.pioAuthor;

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

-- Card payments of a firm's divisions (through their acquiring contract's account) over a period, with the
-- sale or ware document (acqLink) they paid (frmAcquaringCompare).
CREATE OR REPLACE PROCEDURE bank_acquaringrecords(org INT, d0 DATETIME, d1 DATETIME)
  SELECT a.*, o.ordID, w.wdcID, w.wdcType FROM AcquiringRecords a INNER JOIN Devision d ON d.otdID = a.acqDevision INNER JOIN Contract c ON c.contID = d.otdEquaring
  INNER JOIN OrganisationRS rs ON rs.rsID = c.contRS LEFT JOIN Orders o ON o.ordGUID = a.acqLink LEFT JOIN WareDocuments w ON w.wdcGUID = a.acqLink
  WHERE rs.rsOrg = org AND a.acqDate BETWEEN d0 AND d1 ORDER BY a.acqDate;

-- Each sale's sum over its lines (frmDocumentWizard, frmBankInvoice, frmReincludeOrders).
CREATE OR REPLACE VIEW shop_OrderSums AS
  SELECT oreOrder, SUM(ROUND(ROUND(oreCount, 4) * ROUND(orePayPrice, 2), 2)) AS oreSumm FROM OrderEntry GROUP BY oreOrder;

-- Sales with their client, receiver, car (its id: a car's sales, CarContextActionOrders), division, firm and author (frmDocumentWizard, frmOrdersJournal).
CREATE OR REPLACE VIEW shop_Orders AS
  SELECT o.*, IFNULL(cl.clName, '') AS clName, g.clName AS clGetName, car.carID, car.carGosNumber, d.otdName, w.whName, w.whShotName, rs.rsOrg,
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

-- A good's price at a warehouse (Devision.GetWarehousePrice: quick sale, order, browser): the shop keeps one
-- price list, so it is the good's list price; 0 for an unknown good (the callers then take the good's own price).
CREATE OR REPLACE FUNCTION prc_getwhprice(code INT, wh INT) RETURNS DOUBLE
  RETURN IFNULL((SELECT tvSalePrice FROM Goods WHERE tvCode = code), 0);
-- A legal entity's or sole trader's INN/KPP on saving (frmClientUL, frmClientIP): 1 when another client holds the same INN and
-- KPP, 2 when the KPP is a head company's (positions 5-6 '01' or '50') and another client of that INN already is one, else 0.
CREATE OR REPLACE PROCEDURE shop_checkINNKPP(inn VARCHAR(16), kpp VARCHAR(16), cl INT)
  SELECT CASE WHEN EXISTS (SELECT 1 FROM Clients WHERE clINN = inn AND clKPP = kpp AND clID <> cl) THEN 1
    WHEN SUBSTRING(kpp, 5, 2) IN ('01', '50') AND EXISTS (SELECT 1 FROM Clients WHERE clINN = inn AND clID <> cl
      AND SUBSTRING(clKPP, 5, 2) IN ('01', '50')) THEN 2 ELSE 0 END;
-- Posting or unposting a receipt (types 0, 13) gives its goods the price of their last posted receipt line: the purchase
-- price (tvLowPrice) that the stock summary by division and the sales read; 0 when no posted receipt is left.
CREATE OR REPLACE TRIGGER waredocuments_lowprice AFTER UPDATE ON WareDocuments FOR EACH ROW
  UPDATE Goods g SET g.tvLowPrice = IFNULL((SELECT e.wdePrice FROM WareDocumentsEntry e JOIN WareDocuments d ON d.wdcID = e.wdeDocument
      WHERE e.wdeCode = g.tvCode AND d.wdcType IN (0, 13) AND d.wdcCompleted IS NOT NULL ORDER BY d.wdcCompleted DESC, e.wdeID DESC LIMIT 1), 0)
  WHERE NEW.wdcType IN (0, 13) AND NOT (NEW.wdcCompleted <=> OLD.wdcCompleted)
    AND g.tvCode IN (SELECT wdeCode FROM WareDocumentsEntry WHERE wdeDocument = NEW.wdcID);
-- A printed document's sales with their division, warehouse and author (frmDocumentLinks, frmOrderDocuments, frmDocumentWizard).
CREATE OR REPLACE VIEW shop_OrderDocumentLinks AS
  SELECT l.*, d.oddID, d.oddType, o.ordID, o.ordDate, o.ordSumm, o.ordComment, o.ordCompleted, IFNULL(m.mngName, o.ordAuthor) AS mngName,
    v.otdName, v.otdWarehouse, w.whName
  FROM OrderDocumentLinks l JOIN OrderDocuments d ON d.oddID = l.odlDocument JOIN Orders o ON o.ordID = l.odlOrder
  LEFT JOIN Devision v ON v.otdID = o.ordDevision LEFT JOIN Warehouse w ON w.whID = v.otdWarehouse LEFT JOIN Managers m ON m.mngUID = o.ordAuthor;
-- Appraisal reports (good 500007, "reportid"/"reportdate" of the sale line): the next number in the year of a date, and the
-- reports sold, with the sale's car and client, that a duplicate is made of (frmBrowseReportSelect).
CREATE OR REPLACE PROCEDURE ocenca_reportnewid(d DATETIME)
  SELECT IFNULL(MAX(CAST(NULLIF(ExtractValue(e.oreEx, '/data/reportid'), '') AS INT)), 0) + 1
  FROM OrderEntry e JOIN Orders o ON o.ordID = e.oreOrder WHERE e.oreCode = 500007 AND YEAR(o.ordDate) = YEAR(d);
-- The next inspection request number (good 500005, "ocencaid") and certificate number (good 500012, "spravkaid") in the year of a date.
CREATE OR REPLACE PROCEDURE ocenca_getnewid(d DATETIME)
  SELECT IFNULL(MAX(CAST(NULLIF(ExtractValue(e.oreEx, '/data/ocencaid'), '') AS INT)), 0) + 1
  FROM OrderEntry e JOIN Orders o ON o.ordID = e.oreOrder WHERE e.oreCode = 500005 AND YEAR(o.ordDate) = YEAR(d);
CREATE OR REPLACE PROCEDURE ocenca_spravkanewid(d DATETIME)
  SELECT IFNULL(MAX(CAST(NULLIF(ExtractValue(e.oreEx, '/data/spravkaid'), '') AS INT)), 0) + 1
  FROM OrderEntry e JOIN Orders o ON o.ordID = e.oreOrder WHERE e.oreCode = 500012 AND YEAR(o.ordDate) = YEAR(d);
CREATE OR REPLACE VIEW ocenca_selectreport AS
  SELECT e.oreID, e.orePayPrice, CAST(NULLIF(ExtractValue(e.oreEx, '/data/reportid'), '') AS INT) AS reportID,
    STR_TO_DATE(NULLIF(ExtractValue(e.oreEx, '/data/reportdate'), ''), '%d.%m.%Y') AS reportDate,
    car.carTitle AS ordModel, car.carGosNumber AS ordGosnumber, car.carVIN AS ordVIN, COALESCE(NULLIF(cl.clFullName, ''), cl.clName, '') AS clFullName
  FROM OrderEntry e JOIN Orders o ON o.ordID = e.oreOrder LEFT JOIN Cars car ON car.carID = o.ordCar LEFT JOIN Clients cl ON cl.clID = o.ordClient
  WHERE e.oreCode = 500007 AND o.ordDeleted IS NULL;
-- The sale a reserve comes from (its link is the sale's GUID); 0: none.
CREATE OR REPLACE PROCEDURE order_GetByLink(link CHAR(36))
  SELECT IFNULL((SELECT ordID FROM Orders WHERE ordGUID = link AND ordDeleted IS NULL), 0);
-- A sale's payments with the division and warehouse they were made at and their author.
CREATE OR REPLACE VIEW order_PaymentsList AS
  SELECT p.*, IFNULL(d.otdName, '') AS otdName, IFNULL(w.whID, 0) AS whID, IFNULL(w.whName, '') AS whName, IFNULL(m.mngName, p.orpAuthor) AS mngName
  FROM OrderPayments p LEFT JOIN Devision d ON d.otdID = p.orpDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN Managers m ON m.mngUID = p.orpAuthor;
-- Each employee's last accrued (fixed) payroll period begun by a date (a salary register's import).
CREATE OR REPLACE PROCEDURE personal_getLastFixes(d DATETIME)
  SELECT DISTINCT f.zfxManager AS mngID, p.perID, p.perMonth, p.perYear FROM FinanceZPFixed f JOIN FinancePeriod p ON p.perID = f.zfxPeriod
  WHERE p.perBegin <= d AND NOT EXISTS (SELECT 1 FROM FinanceZPFixed f2 JOIN FinancePeriod p2 ON p2.perID = f2.zfxPeriod
    WHERE f2.zfxManager = f.zfxManager AND p2.perBegin <= d AND p2.perBegin > p.perBegin);
-- A vendor document's lines (outvoice) of the vendor goods linked to a good, with the receipt's vendor contract (returns).
CREATE OR REPLACE PROCEDURE return_goodlinks(doc INT, code INT)
  SELECT g.tvOrderLinksMode, v.vegID, v.vegArt, v.vegCode, v.vegName, l.lnkCorrect, l.lnkPriceCorrect, e.doeID, e.doeCount, e.doePrice,
    e.doeNalog, e.doeCustomDeclaration, e.doeCountry, e.doeCountryCode,
    IFNULL((SELECT MAX(w.wdcContract) FROM WareDocuments w WHERE ExtractValue(w.wdEx, '/data/outdocid') = CAST(doc AS CHAR)), 0) AS wdcContract
  FROM outvoice.OutvoiceDocumentEntry e JOIN outvoice.VendorGoods v ON v.vegID = e.doeVendorGood
  JOIN outvoice.VendorGoodLinks l ON l.lnkVendorGood = v.vegID AND l.lnkGood = code JOIN Goods g ON g.tvCode = code
  WHERE e.doeDocument = doc ORDER BY e.doeID;
-- The next number of a stocktake's recount task.
CREATE OR REPLACE FUNCTION revision_taskid(rev INT) RETURNS INT
  RETURN (SELECT IFNULL(MAX(retNumber), 0) + 1 FROM RevisionTasks WHERE retRevision = rev);
-- A numeric setting by its ID (0 when unset).
CREATE OR REPLACE FUNCTION setting_getn(id INT) RETURNS INT
  RETURN IFNULL((SELECT setnValue FROM Settings WHERE setID = id), 0);
-- Whether a serial number was already sold with a good (a line's serials are joined with ', ').
CREATE OR REPLACE PROCEDURE shop_checkserial(good INT, serial VARCHAR(255))
  SELECT EXISTS (SELECT 1 FROM OrderEntry e JOIN Orders o ON o.ordID = e.oreOrder WHERE e.oreCode = good AND o.ordDeleted IS NULL
    AND FIND_IN_SET(serial, REPLACE(e.oreSerial, ', ', ',')) > 0);
-- A contract's balance now: its executed movements dated up to now.
CREATE OR REPLACE VIEW shop_ContractBalanceCurrent AS
  SELECT pioContract AS cubContract, SUM(pioSum) AS cubBalance FROM MoneyIO WHERE pioState = 1 AND pioDate <= NOW() GROUP BY pioContract;
-- A contract's internal money moves with their division, warehouse and author (frmContractInternalBalance).
CREATE OR REPLACE VIEW shop_ContractInternalBalance AS
  SELECT i.*, d.otdName, w.whName, IFNULL(m.mngName, i.iioAuthor) AS mngName FROM MoneyIOInternal i
  LEFT JOIN Devision d ON d.otdID = i.iioDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse LEFT JOIN Managers m ON m.mngUID = i.iioAuthor;
-- Credit programs with their bank contract's dates, bank and firm (frmCreditSelectProgram).
CREATE OR REPLACE VIEW shop_CreditProgramSelect AS
  SELECT p.*, c.contDate, c.contEndDate, c.clName, c.orgName FROM CreditPrograms p JOIN shop_Contracts c ON c.contID = p.crpContract;
-- VAT of a good: its own rate, else the firm's rate for the goods type (or all types) in force on the date, else the firm's regime;
-- for a sale, with the sale's firm and date.
CREATE OR REPLACE FUNCTION shop_getnalog(firm INT, d DATETIME, goodtype INT, code INT) RETURNS DOUBLE
  RETURN COALESCE((SELECT tvNalog FROM Goods WHERE tvCode = code),
    (SELECT nalNalog FROM OrganisationNalog WHERE nalFirm = firm AND d BETWEEN nalBegin AND nalEnd AND IFNULL(nalGoodType, goodtype) = goodtype
      ORDER BY nalGoodType IS NULL, nalID DESC LIMIT 1), shop_get_nalog(firm, d, goodtype));
CREATE OR REPLACE FUNCTION shop_getnalogbuo2(ord INT, goodtype INT, code INT) RETURNS DOUBLE
  RETURN IFNULL((SELECT shop_getnalog(IFNULL(rs.rsOrg, 0), o.ordDate, goodtype, code) FROM Orders o LEFT JOIN Contract c ON c.contID = o.ordContract
    LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS WHERE o.ordID = ord), shop_getnalog(0, NOW(), goodtype, code));
-- Free stock (stock less open reserves) of a good per warehouse and in all (ctrlTyres).
CREATE OR REPLACE VIEW shop_GoodFreeEndsShop AS
  SELECT e.wioGood AS freesGood, e.wioWarehouse AS freesWh, e.wioEnd - IFNULL((SELECT SUM(r.wresCount) FROM shop_GoodReserves r
    JOIN Devision d ON d.otdID = r.wresDevision WHERE r.wresGood = e.wioGood AND d.otdWarehouse = e.wioWarehouse), 0) AS freesCount
  FROM shop_WarehouseEnds e;
CREATE OR REPLACE VIEW shop_GoodFreeEndsTotal AS
  SELECT e.wioGood AS freetGood, SUM(e.wioEnd) - IFNULL((SELECT SUM(r.wresCount) FROM shop_GoodReserves r WHERE r.wresGood = e.wioGood), 0) AS freetCount
  FROM shop_WarehouseEnds e GROUP BY e.wioGood;
-- The supply system's warehouses are the POS's own (whPOSid: the POS warehouse).
CREATE OR REPLACE VIEW outvoice.Warehouse AS SELECT whID, whName, whID AS whPOSid FROM de.Warehouse;
-- A good's stock movements with the warehouse document or sale each belongs to (its wioLink), in date order: in one division with
-- the division's and authors' names (frmWareIO, a running balance), and in all divisions with each one's warehouse (frmWareIOShops).
CREATE OR REPLACE PROCEDURE shop_wioGoodMovings(good INT, dev INT)
  SELECT w.wioCount, w.wioComment, IFNULL(v.otdName, '') AS otdName, c.wdcID, c.wdcType, c.wdcDate, IFNULL(mc.mngName, c.wdcAuthor) AS wdcName,
    o.ordID, o.ordType, o.ordDate, IFNULL(mo.mngName, o.ordAuthor) AS ordName
  FROM WareIO w LEFT JOIN Devision v ON v.otdID = w.wioDevision LEFT JOIN WareDocuments c ON c.wdcGUID = w.wioLink
  LEFT JOIN Managers mc ON mc.mngUID = c.wdcAuthor LEFT JOIN Orders o ON o.ordGUID = w.wioLink LEFT JOIN Managers mo ON mo.mngUID = o.ordAuthor
  WHERE w.wioGood = good AND w.wioDevision = dev AND w.wioActive = 1 ORDER BY w.wioDate, w.wioID;
CREATE OR REPLACE PROCEDURE shop_wioGoodMovingsShops(good INT)
  SELECT w.wioCount, w.wioComment, w.wioDate, v.otdWarehouse AS whID, c.wdcID, c.wdcType, c.wdcDate, o.ordID, o.ordType, o.ordDate
  FROM WareIO w JOIN Devision v ON v.otdID = w.wioDevision LEFT JOIN WareDocuments c ON c.wdcGUID = w.wioLink
  LEFT JOIN Orders o ON o.ordGUID = w.wioLink
  WHERE w.wioGood = good AND w.wioActive = 1 ORDER BY w.wioDate, w.wioLink, w.wioID;
