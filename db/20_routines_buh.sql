-- Views and routines of 003_soldarobuh, written from what their callers pass and read.
USE de;

-- The views read tables of other parts (Clients, Cash, DDSTypes); one whose tables are not there yet
-- is left out of this load instead of stopping it, and comes with the next load.
DELIMITER //
CREATE OR REPLACE PROCEDURE buh_createview(ddl LONGTEXT)
BEGIN
  DECLARE CONTINUE HANDLER FOR SQLEXCEPTION BEGIN END;
  EXECUTE IMMEDIATE ddl;
END //
DELIMITER ;

-- Journal of incoming documents (frmExternalJournal).
CALL buh_createview('CREATE OR REPLACE VIEW shop_ExternalDocumentJournal AS
  SELECT d.*, IFNULL(t.dscName, CONCAT(''Тип '', d.indType)) AS dscName, orgName, clName, clINN,
    IFNULL(mngName, d.indAuthor) AS mngName
  FROM ExternalDocuments d
  LEFT JOIN DynamicCollections t ON t.dscScope = 9 AND t.dscKey = d.indType
  LEFT JOIN Contract ON contID = d.indContract
  LEFT JOIN Clients ON clID = contClient
  LEFT JOIN OrganisationRS ON rsID = contRS
  LEFT JOIN Organisations ON orgID = rsOrg
  LEFT JOIN Managers ON mngUID = d.indAuthor');

-- Journal of cash operations (frmOperations, frmOutSelect): the cash contract's firm, the
-- register, the author's division and warehouse, the client, the expense group, the person
-- responsible (mName) and the one who marked it received (accName).
CALL buh_createview('CREATE OR REPLACE VIEW buh_KKMOperations AS
  SELECT o.*, IFNULL(t.dscName, CONCAT(''Тип '', o.kkmoType)) AS dscName, kkmTitle,
    otdID, otdName, whID, whName, a.mngName, clName, orgID AS kkmcFirmID, orgName AS kkmcFirm,
    ddstTitle, m.mngName AS mName, s.mngName AS accName
  FROM KKMOperations o
  LEFT JOIN DynamicCollections t ON t.dscScope = 17 AND t.dscKey = o.kkmoType
  LEFT JOIN Cash ON kkmID = o.kkmoKKM
  LEFT JOIN Devision ON otdID = o.kkmoDevision
  LEFT JOIN Warehouse ON whID = otdWarehouse
  LEFT JOIN Managers a ON a.mngUID = o.kkmoAuthor
  LEFT JOIN Contract c ON c.contID = o.kkmoContract
  LEFT JOIN Clients ON clID = c.contClient
  LEFT JOIN Contract k ON k.contID = o.kkmoKKMContract
  LEFT JOIN OrganisationRS ON rsID = k.contRS
  LEFT JOIN Organisations ON orgID = rsOrg
  LEFT JOIN DDSTypes ON ddstID = o.kkmoDDS
  LEFT JOIN Managers m ON m.mngID = o.kkmoManager
  LEFT JOIN Managers s ON s.mngUID = o.kkmoSigner');

-- Powers of attorney (frmAuthorities): the employee, the firm, the employee's department.
CALL buh_createview('CREATE OR REPLACE VIEW shop_ManagerAuthority AS
  SELECT a.*, IFNULL(mngFullName, a.mauManager) AS mngFullName, IFNULL(orgName, '''') AS orgName,
    otdName AS otdname, whName
  FROM ManagerAuthority a
  LEFT JOIN Managers ON mngUID = a.mauManager
  LEFT JOIN Organisations ON orgID = a.mauFirm
  LEFT JOIN Devision ON otdID = mngOtdel
  LEFT JOIN Warehouse ON whID = otdWarehouse');

-- Vendor returns with a correcting invoice (type 15) with the receipt they return from ("sourcedocument")
-- and the receipt's posted invoice (type 0, linked to the receipt): the correcting invoice picks its return
-- from them (frmSelecrVendorReturn, frmExternalKSFReturn).
CALL buh_createview('CREATE OR REPLACE VIEW ware_VendorReturnLinkSelect AS
  SELECT d.wdcID, d.wdcGUID, d.wdcContract, d.wdcDate, d.wdcSumm, s.wdcID AS srcID, s.wdcGUID AS srcGUID,
    s.wdcNumber AS srcNumber, s.wdcDate AS srcDate, i.indID, i.indGUID, i.indNumber, i.indDate
  FROM WareDocuments d
  INNER JOIN WareDocuments s ON s.wdcID = CAST(NULLIF(ExtractValue(d.wdEx, ''/data/sourcedocument''), '''') AS INT)
  LEFT JOIN ExternalDocuments i ON i.indLink = s.wdcGUID AND i.indType = 0 AND i.indApplyed IS NOT NULL
  WHERE d.wdcType = 15');

-- Open cash contracts (registers 0, safes 144, accounting cash 147) with their type, firm, balance and the
-- division or warehouse they are assigned to (frmSelectKKMContract).
CALL buh_createview('CREATE OR REPLACE VIEW buh_KKMConts AS
  SELECT c.*, IFNULL(t.dscName, '''') AS dscName, IFNULL(o.orgName, '''') AS orgName, IFNULL((SELECT SUM(pioSum) FROM MoneyIO WHERE pioContract = c.contID), 0) AS pioBalance,
    ad.otdID, aw.whID
  FROM Contract c
  LEFT JOIN DynamicCollections t ON t.dscScope = 1 AND t.dscKey = c.contType
  LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS LEFT JOIN Organisations o ON o.orgID = rs.rsOrg
  LEFT JOIN Devision ad ON ad.otdID = c.contAssign LEFT JOIN Warehouse aw ON aw.whID = c.contAssign
  WHERE c.contType IN (0, 144, 147) AND c.contClosed IS NULL');

-- Registers with the divisions they serve and their firm (frmSelectKKM).
CALL buh_createview('CREATE OR REPLACE VIEW buh_KKMList AS
  SELECT k.*, l.cshlDev AS otdID, IFNULL(o.orgName, '''') AS orgName
  FROM Cash k INNER JOIN CashLinks l ON l.cshlCash = k.kkmID LEFT JOIN Organisations o ON o.orgID = k.kkmFirm');

-- A firm's accounts with their bank's name (frmFirms.SelectRS, the account link of the cash contract cards).
CREATE OR REPLACE VIEW shop_OrganisationRS AS
  SELECT rs.*, IFNULL(b.bnkName, '') AS bnkName FROM OrganisationRS rs LEFT JOIN OrganisationBanks b ON b.bnkID = rs.rsBIK;

DELIMITER //

-- Tax lines of an incoming document from the lines of a goods document: one line per tax rate,
-- the tax taken out of the tax-inclusive sums.
CREATE OR REPLACE PROCEDURE buh_ExternalFillNalogByWareDoc(doc INT, ware INT)
BEGIN
  DELETE FROM ExternalDocumentNalogs WHERE ednDocument = doc;
  INSERT INTO ExternalDocumentNalogs (ednDocument, ednStavka, ednSumm, ednNalog)
    SELECT doc, wdeNalog, ROUND(SUM(wdeCount * wdePrice), 2),
      ROUND(SUM(wdeCount * wdePrice) * wdeNalog / (100 + wdeNalog), 2)
    FROM WareDocumentsEntry WHERE wdeDocument = ware GROUP BY wdeNalog;
END //

-- Cash position (frmCashState): every open cash-holding contract (registers 0, safes 144,
-- transit 146, accounting cash 147) of the firms listed (comma-separated IDs) with its balance.
CREATE OR REPLACE PROCEDURE buh_cashstate(firms VARCHAR(4000))
  SELECT contID AS resID,
    CASE contType WHEN 144 THEN 'Сейфы' WHEN 146 THEN 'Транзит наличных' WHEN 147 THEN 'Наличные бухгалтерии' ELSE 'Кассы' END AS resGroup,
    orgName AS resFirm, contTitle AS resDescription,
    IFNULL((SELECT pioBalance FROM shop_ContractBalance WHERE pioContract = contID), 0) AS resBalance
  FROM Contract INNER JOIN OrganisationRS ON rsID = contRS INNER JOIN Organisations ON orgID = rsOrg
  WHERE contType IN (0, 144, 146, 147) AND contClosed IS NULL AND FIND_IN_SET(orgID, firms) > 0
  ORDER BY resGroup, orgName, contTitle //

-- The newest posted correcting invoice by returns (type 12) of an invoice, else the empty GUID.
CREATE OR REPLACE FUNCTION ksf_GetLastKSF(src CHAR(36)) RETURNS CHAR(36) NOT DETERMINISTIC
  RETURN IFNULL((SELECT indGUID FROM ExternalDocuments WHERE indType = 12 AND indApplyed IS NOT NULL
    AND ExtractValue(`indEx`, '/data/sourceguid') = src ORDER BY indDate DESC, indID DESC LIMIT 1),
    '00000000-0000-0000-0000-000000000000') //

-- Whether the current login holds, at the date, a role of the role group in a division of the warehouse.
CREATE OR REPLACE FUNCTION mgroup_haveaccesscurrentWH(wh INT, grp INT, dt DATETIME) RETURNS BOOLEAN NOT DETERMINISTIC
  RETURN EXISTS (SELECT 1 FROM Devision WHERE otdWarehouse = wh AND mgroup_haveaccesscurrent(otdID, grp, dt)) //

-- The ten newest executed sales on a contract, for a cash operation's import (frmRealizationImport).
CREATE OR REPLACE PROCEDURE order_gettop10(cont INT)
  SELECT o.ordID, o.ordDate, o.ordSumm, o.ordType, o.ordComment, d.otdName, w.whID, w.whName
  FROM Orders o LEFT JOIN Devision d ON d.otdID = o.ordDevision LEFT JOIN Warehouse w ON w.whID = d.otdWarehouse
  WHERE o.ordContract = cont AND o.ordCompleted IS NOT NULL ORDER BY o.ordDate DESC, o.ordID DESC LIMIT 10 //

-- The lines of the chosen sales of a contract (comma-separated IDs), imported into a cash operation.
CREATE OR REPLACE PROCEDURE buh_kkmimport(cont INT, ids VARCHAR(4000))
  SELECT e.oreName, e.oreCount, e.orePayPrice, e.oreNalog, e.oreEntryType
  FROM OrderEntry e INNER JOIN Orders o ON o.ordID = e.oreOrder
  WHERE o.ordContract = cont AND FIND_IN_SET(o.ordID, ids) > 0 ORDER BY e.oreOrder, e.oreID //

DELIMITER ;

-- A sale document's figures for its bookkeeping entries (RegisterSales): its firm, the cost of
-- its goods (lines moving stock) with and without their VAT, what its goods and its works sell
-- for, and the VAT in the goods and in the works.
CREATE OR REPLACE PROCEDURE document_GetBuhStat(doc INT)
  SELECT IFNULL(rs.rsOrg, 0) AS firm,
    IFNULL(SUM(CASE WHEN e.oreWHMove = 1 THEN ROUND(e.oreCount * IFNULL(e.oreNaturalLowPrice, 0), 2) END), 0) AS goodbuhlow,
    IFNULL(SUM(CASE WHEN e.oreWHMove = 1 THEN ROUND(e.oreCount * IFNULL(e.oreNaturalLowPrice, 0) * 100 / (100 + e.oreNalog), 2) END), 0) AS goodbuhlownoNDS,
    IFNULL(SUM(CASE WHEN e.oreWHMove = 1 THEN ROUND(ROUND(e.oreCount, 4) * ROUND(e.orePayPrice, 2), 2) END), 0) AS goodsum,
    IFNULL(SUM(CASE WHEN e.oreWHMove = 0 THEN ROUND(ROUND(e.oreCount, 4) * ROUND(e.orePayPrice, 2), 2) END), 0) AS worksum,
    IFNULL(SUM(CASE WHEN e.oreWHMove = 1 THEN ROUND(ROUND(e.oreCount, 4) * ROUND(e.orePayPrice, 2) * e.oreNalog / (100 + e.oreNalog), 2) END), 0) AS goodNDS,
    IFNULL(SUM(CASE WHEN e.oreWHMove = 0 THEN ROUND(ROUND(e.oreCount, 4) * ROUND(e.orePayPrice, 2) * e.oreNalog / (100 + e.oreNalog), 2) END), 0) AS workNDS
  FROM OrderDocuments d LEFT JOIN OrganisationRS rs ON rs.rsID = d.oddRS
  LEFT JOIN OrderDocumentLinks l ON l.odlDocument = d.oddID LEFT JOIN OrderEntry e ON e.oreOrder = l.odlOrder
  WHERE d.oddID = doc GROUP BY d.oddID, rs.rsOrg;
