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

DELIMITER ;
