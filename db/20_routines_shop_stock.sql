-- Warehouse journals, stock reports, receipt checks and revisions: views over the documents.
-- A document with its warehouse, division, contract, counterparty, author, receipt check and, for a receipt, its posted
-- invoice (type 0, linked to the receipt, as ware_VendorReturnLinkSelect reads it).
CREATE OR REPLACE VIEW shop_WareIOJournalFull AS
  SELECT d.*, w.whID, w.whName, w.whShotName, v.otdName, IFNULL(c.contID, 0) AS contID, c.contType, c.contInNumber, IFNULL(dc.dscName, '') AS contTypeName, IFNULL(dt.dscName, '') AS wdcTypeName,
    IFNULL(cl.clName, '') AS clName, cl.clINN, IFNULL(m.mngName, d.wdcAuthor) AS mngName, IFNULL(m.mngName, d.wdcAuthor) AS wdcAuthorName,
    k.wchID, k.wchDate, k.wchClosed, i.indNumber, i.indSumm
  FROM WareDocuments d LEFT JOIN Warehouse w ON w.whID = d.wdcWarehouse LEFT JOIN Devision v ON v.otdID = d.wdcDevision
  LEFT JOIN Contract c ON c.contID = d.wdcContract LEFT JOIN DynamicCollections dc ON dc.dscScope = 1 AND dc.dscKey = c.contType
  LEFT JOIN DynamicCollections dt ON dt.dscScope = 6 AND dt.dscKey = d.wdcType
  LEFT JOIN Clients cl ON cl.clID = IFNULL(c.contClient, d.wdcClient)
  LEFT JOIN Managers m ON m.mngUID = d.wdcAuthor LEFT JOIN WareCheck k ON k.wchID = d.wdcCheck
  LEFT JOIN ExternalDocuments i ON i.indLink = d.wdcGUID AND i.indType = 0 AND i.indApplyed IS NOT NULL;
-- Receipts: the receipt (type 0), the receipt of ordered goods (10, a vendor receipt as 0 to reclamations) and the receipt
-- without payment (13).
CREATE OR REPLACE VIEW shop_wioInvoices AS SELECT * FROM shop_WareIOJournalFull WHERE wdcType IN (0, 10, 13);
-- Transfers: the destination division is the document's Ex value "destination". A posted transfer is accepted when
-- posted within its warehouse, else when the last of its logistics queue rows is completed.
CREATE OR REPLACE VIEW shop_wioMovings AS
  SELECT j.*, t.otdName AS devDestName, t.otdWarehouse AS destWhID, dw.whName AS whDestName,
    IF(j.wdcCompleted IS NULL OR t.otdWarehouse = j.wdcWarehouse, j.wdcCompleted, (SELECT IF(COUNT(*) = COUNT(q.queueCompleted), MAX(q.queueCompleted), NULL)
      FROM WMSQueueIO q WHERE q.queueLink = j.wdcGUID)) AS wdcDestApply, CAST(NULL AS DOUBLE) AS wdcwWeight, CAST(NULL AS DOUBLE) AS wdcwVolume
  FROM shop_WareIOJournalFull j
  LEFT JOIN Devision t ON t.otdID = CAST(NULLIF(ExtractValue(j.wdEx, '/data/destination'), '') AS INT)
  LEFT JOIN Warehouse dw ON dw.whID = t.otdWarehouse WHERE j.wdcType = 1;
-- Customer returns (types 4, 44) with the sale they return ("returnorder").
CREATE OR REPLACE VIEW WareIOJournal_ClientReturns AS
  SELECT wdcID, wdcType, wdcDate, wdcSumm, wdcComment, wdcCompleted, whID, whName, otdName, mngName,
    contID, IFNULL(contType, 0) AS contType, clName,
    IFNULL(CAST(NULLIF(ExtractValue(wdEx, '/data/returnorder'), '') AS INT), 0) AS base
  FROM shop_WareIOJournalFull WHERE wdcType IN (4, 44);
-- Vendor returns (types 9 and 15, the one with a correcting invoice) with the receipt check packet and the receipt they were
-- made from ("sourcecheck", "sourcedocument") and the return invoices' sum (none here).
CREATE OR REPLACE VIEW WareIOJournal_VendorReturnsKFS AS
  SELECT d.*, d.wdcSumm AS wdcSum, 0 AS indSum, w.whName, IFNULL(cl.clName, '') AS clName, IFNULL(m.mngName, d.wdcAuthor) AS mngName,
    CAST(NULLIF(ExtractValue(d.wdEx, '/data/sourcecheck'), '') AS INT) AS wchID, s.wdcID AS srcID, s.wdcNumber AS srcNum
  FROM WareDocuments d LEFT JOIN Warehouse w ON w.whID = d.wdcWarehouse LEFT JOIN Contract c ON c.contID = d.wdcContract
  LEFT JOIN Clients cl ON cl.clID = c.contClient LEFT JOIN Managers m ON m.mngUID = d.wdcAuthor
  LEFT JOIN WareDocuments s ON s.wdcID = CAST(NULLIF(ExtractValue(d.wdEx, '/data/sourcedocument'), '') AS INT)
  WHERE d.wdcType IN (9, 15);
-- Receipt check packets with the document they check.
CREATE OR REPLACE VIEW warecheck_Journal AS
  SELECT k.*, d.wdcID, d.wdcType, d.wdcCompleted, c.contID, cl.clName, w.whName, IFNULL(m.mngName, k.wchAuthor) AS mngName
  FROM WareCheck k INNER JOIN WareDocuments d ON d.wdcID = k.wchSource LEFT JOIN Contract c ON c.contID = d.wdcContract
  LEFT JOIN Clients cl ON cl.clID = c.contClient LEFT JOIN Warehouse w ON w.whID = k.wchWarehouse
  LEFT JOIN Managers m ON m.mngUID = k.wchAuthor;
CREATE OR REPLACE VIEW shop_ReviosionJournal AS
  SELECT r.*, w.whName, v.otdName, IFNULL(a.mngName, r.revAuthor) AS mngAuthor, IFNULL(c.mngName, r.revCloser) AS mngCloser
  FROM Revision r LEFT JOIN Warehouse w ON w.whID = r.revWarehouse LEFT JOIN Devision v ON v.otdID = r.revDevision
  LEFT JOIN Managers a ON a.mngUID = r.revAuthor LEFT JOIN Managers c ON c.mngUID = r.revCloser;
-- Open reserves with their good, place and age in days.
CREATE OR REPLACE VIEW shop_GoodReservesList AS
  SELECT r.*, g.tvCode, g.tvArt, g.tvName, g.tvSalePrice, v.otdName, w.whName, IFNULL(m.mngName, r.wresAuthor) AS mngName,
    DATEDIFF(NOW(), r.wresCreated) AS duration
  FROM WareReserve r JOIN Goods g ON g.tvCode = r.wresGood LEFT JOIN Devision v ON v.otdID = r.wresDevision
  LEFT JOIN Warehouse w ON w.whID = v.otdWarehouse LEFT JOIN Managers m ON m.mngUID = r.wresAuthor WHERE r.wresClosed IS NULL;
CREATE OR REPLACE VIEW auto_Colors AS SELECT c.*, IFNULL(k.amkTitle, '') AS amkTitle FROM AutoColors c LEFT JOIN AutoMarks k ON k.amkID = c.acrMark;
-- Marked-down goods with their warehouse, the good's own price, author and count left (the sum of their moves).
CREATE OR REPLACE VIEW damage_Catalog AS
  SELECT d.*, w.whID, IFNULL(w.whName, '') AS whName, g.tvSalePrice, IFNULL(m.mngName, d.gdmAuthor) AS mngName,
    (SELECT SUM(gdioCount) FROM GoodsDamagedIO WHERE gdioItem = d.gdmID) AS dgendCount
  FROM GoodsDamaged d LEFT JOIN Devision v ON v.otdID = d.gdmDevision LEFT JOIN Warehouse w ON w.whID = v.otdWarehouse
  LEFT JOIN Goods g ON g.tvCode = d.gdmCode LEFT JOIN Managers m ON m.mngUID = d.gdmAuthor;
-- Reclamations with their good type, place, vendor, the vendor documents' sum and who moved them on.
CREATE OR REPLACE VIEW shop_Reclamations AS
  SELECT r.*, IFNULL(g.tvGoodType, 0) AS tvGoodType, v.otdName, w.whName, c.clName AS clname,
    ven.clName AS venName, e.reeDocument, e.reeSum, IFNULL(m.mngName, r.recAuthor) AS mngName,
    IFNULL(mi.mngName, r.recInWorker) AS mngInWorker, IFNULL(ms.mngName, r.recSender) AS mngSender, IFNULL(mc.mngName, r.recCloser) AS mngCloser,
    IFNULL(md.mngName, r.recDiscarder) AS mngDiscarder, IFNULL(mn.mngName, r.recNuller) AS mngNuller
  FROM Reclamations r LEFT JOIN Goods g ON g.tvCode = r.recCode LEFT JOIN Devision v ON v.otdID = r.recDevision
  LEFT JOIN Warehouse w ON w.whID = v.otdWarehouse LEFT JOIN Clients c ON c.clID = r.recClient
  LEFT JOIN Contract vc ON vc.contID = r.recVendorContract LEFT JOIN Clients ven ON ven.clID = vc.contClient
  LEFT JOIN (SELECT reeReclamation, MAX(reeDocument) AS reeDocument, SUM(reeCount * reePrice) AS reeSum FROM ReclamationEntry GROUP BY reeReclamation) e
    ON e.reeReclamation = r.recID
  LEFT JOIN Managers m ON m.mngUID = r.recAuthor LEFT JOIN Managers mi ON mi.mngUID = r.recInWorker LEFT JOIN Managers ms ON ms.mngUID = r.recSender
  LEFT JOIN Managers mc ON mc.mngUID = r.recCloser LEFT JOIN Managers md ON md.mngUID = r.recDiscarder LEFT JOIN Managers mn ON mn.mngUID = r.recNuller;
-- A reclamation's links to the vendor documents, with the vendor's contract and name.
CREATE OR REPLACE VIEW shop_ReclamationEntry AS
  SELECT e.*, e.reeVendorContract AS contID, cl.clName FROM ReclamationEntry e
  LEFT JOIN Contract c ON c.contID = e.reeVendorContract LEFT JOIN Clients cl ON cl.clID = c.contClient;
-- Complectations with their model, mark, linked modification, cars in stock, colour prices and filled parameters.
CREATE OR REPLACE VIEW auto_PriceList AS
  SELECT c.*, m.amdID, m.amdTitle, m.amdNumber, k.amkID, k.amkTitle, cm.ccmTitle,
    (SELECT COUNT(*) FROM Autos a WHERE a.autoComplect = c.aclID AND a.autoSaleLink IS NULL) AS autoCount,
    (SELECT NULLIF(COUNT(*), 0) FROM AutoColorPrices p WHERE p.acpModel = m.amdID) AS acpCount,
    (SELECT COUNT(*) FROM AutoSettingsValues v WHERE v.asvComplectation = c.aclID AND v.asvValueString <> '') AS asvCount,
    (SELECT COUNT(*) FROM AutoSettingsParams) AS asvTotal
  FROM AutoComplects c JOIN AutoModels m ON m.amdID = c.aclModel JOIN AutoMarks k ON k.amkID = m.amdMark
  LEFT JOIN CarModification cm ON cm.ccmID = c.aclCarModification AND c.aclCarModification > 0;
-- Complectations with all of their model's and mark's columns (frmAutoComplectationSelect's tree).
CREATE OR REPLACE VIEW auto_ModelComplectSelect AS
  SELECT c.*, m.*, k.* FROM AutoComplects c JOIN AutoModels m ON m.amdID = c.aclModel JOIN AutoMarks k ON k.amkID = m.amdMark;
-- Every car with its receipt (accept link: the receipt's GUID) and its sale (sale link: the order line's GUID).
CREATE OR REPLACE VIEW auto_FullCatalog AS
  SELECT a.*, c.aclTitle, c.aclFullTitle, c.aclSalePrice, m.amdTitle, k.amkTitle, d.wdcID, d.wdcDate, dc.clName AS wdcClientName,
    v.otdID, v.otdName, e.oreID, o.ordID, o.ordDate, o.ordContract, oc.clName AS ordClientName, pc.clName AS clPayer,
    sv.otdName AS saleDev, cm.mngName AS contConsult,
    (SELECT SUM(x.oreCount * x.orePayPrice) FROM OrderEntry x WHERE x.oreOrder = o.ordID AND x.oreID <> e.oreID) AS dopSum,
    (SELECT SUM(de.odeSum) FROM OrderDiscounts ds JOIN OrderDiscountsEntrys de ON de.odeParent = ds.ordisID WHERE ds.ordisOrder = o.ordID) AS ordisSum
  FROM Autos a JOIN AutoComplects c ON c.aclID = a.autoComplect JOIN AutoModels m ON m.amdID = c.aclModel JOIN AutoMarks k ON k.amkID = m.amdMark
  LEFT JOIN WareDocuments d ON d.wdcGUID = a.autoAcceptLink LEFT JOIN Contract dk ON dk.contID = d.wdcContract
  LEFT JOIN Clients dc ON dc.clID = dk.contClient LEFT JOIN Devision v ON v.otdID = d.wdcDevision
  LEFT JOIN OrderEntry e ON e.oreGUID = a.autoSaleLink LEFT JOIN Orders o ON o.ordID = e.oreOrder
  LEFT JOIN Clients oc ON oc.clID = o.ordClient LEFT JOIN Contract ok ON ok.contID = o.ordContract
  LEFT JOIN Clients pc ON pc.clID = ok.contClient LEFT JOIN Devision sv ON sv.otdID = o.ordDevision
  LEFT JOIN Managers cm ON cm.mngID = ok.contManager;
-- A stocktake's lines with their good, recount task and counted total; its tasks with who counts.
CREATE OR REPLACE VIEW shop_RevisionItems AS
  SELECT i.*, g.tvArt AS reiArt, g.tvName AS reiName, g.tvSalePrice AS reiPrice, t.retID, t.retNumber, t.retApplyed, c.recCount
  FROM RevisionItems i LEFT JOIN Goods g ON g.tvCode = i.reiCode LEFT JOIN RevisionTasks t ON t.retID = i.reiTask
  LEFT JOIN shop_RevisionCountTotals c ON c.recEntry = i.reiID;
CREATE OR REPLACE VIEW shop_RevisionTasks AS
  SELECT t.*, IFNULL(m.mngName, t.retManager) AS mngName FROM RevisionTasks t LEFT JOIN Managers m ON m.mngUID = t.retManager;
-- A car's empty accept/sale link (the empty GUID the car's Save writes) is no link: stored as NULL.
CREATE OR REPLACE TRIGGER autos_ins BEFORE INSERT ON Autos FOR EACH ROW
  SET NEW.autoAcceptLink = NULLIF(NEW.autoAcceptLink, '00000000-0000-0000-0000-000000000000'),
      NEW.autoSaleLink = NULLIF(NEW.autoSaleLink, '00000000-0000-0000-0000-000000000000');
CREATE OR REPLACE TRIGGER autos_upd BEFORE UPDATE ON Autos FOR EACH ROW
  SET NEW.autoAcceptLink = NULLIF(NEW.autoAcceptLink, '00000000-0000-0000-0000-000000000000'),
      NEW.autoSaleLink = NULLIF(NEW.autoSaleLink, '00000000-0000-0000-0000-000000000000');
-- A check's lines with their good, document line division, count and price, a barcode if any, and the counted totals; every count with who made it.
CREATE OR REPLACE VIEW warecheck_Counts AS SELECT wccEntry, SUM(wccCount) AS wccSum FROM WareCheckCounts GROUP BY wccEntry;
CREATE OR REPLACE VIEW warecheck_Entry AS
  SELECT e.*, k.wchWarehouse, g.*, v.otdName, de.wdeDevision, de.wdeCount, de.wdePrice,
    (SELECT MIN(b.bcData) FROM Barcode b WHERE b.bcGood = e.wceCode) AS bcID
  FROM WareCheckEntry e JOIN WareCheck k ON k.wchID = e.wceDocument LEFT JOIN Goods g ON g.tvCode = e.wceCode
  LEFT JOIN Devision v ON v.otdID = e.wceDevision LEFT JOIN WareDocumentsEntry de ON de.wdeID = e.wceLink;
-- A packet made ready stays open for its closer while it holds lines to apply: a linked line counted otherwise, a return or a comment.
CREATE OR REPLACE FUNCTION warecheck_haveproblems(pk INT) RETURNS TINYINT
  RETURN EXISTS (SELECT 1 FROM WareCheckEntry e LEFT JOIN warecheck_Counts c ON c.wccEntry = e.wceID
    WHERE e.wceDocument = pk AND ((e.wceCount <> IFNULL(c.wccSum, 0) AND e.wceLink <> 0) OR e.wceToReturn > 0 OR e.wceComment <> ''));
-- A scan in the check window (frmWareCheck.OnBarcode): the count goes to the packet's line of that good that still lacks
-- goods (else its first line), by computer and source; with shift it also leaves the packet's transit, as a hand count does.
-- Returns the count's id (the history row the window adds), 0 when the good is not in the packet.
DELIMITER //
CREATE OR REPLACE PROCEDURE warecheck_getentrybycode(`check` INT, code INT, `count` DOUBLE, comp VARCHAR(128), source INT, sourceex VARCHAR(255), shift TINYINT)
BEGIN
  DECLARE en INT DEFAULT (SELECT e.wceID FROM WareCheckEntry e LEFT JOIN warecheck_Counts c ON c.wccEntry = e.wceID
    WHERE e.wceDocument = `check` AND e.wceCode = code ORDER BY e.wceCount > IFNULL(c.wccSum, 0) DESC, e.wceID LIMIT 1);
  DECLARE h INT DEFAULT 0;
  IF en IS NOT NULL THEN
    INSERT INTO WareCheckCounts (wccEntry, wccCount, wccComputer, wccSource, wccSourceData) VALUES (en, `count`, comp, source, IFNULL(sourceex, ''));
    SET h = LAST_INSERT_ID();
    IF shift THEN
      INSERT INTO WareTransitEntry (wteLink, wtePacket, wteDevision, wteGood, wteCount)
      SELECT k.wchGUID, k.wchID, IFNULL(de.wdeDevision, 0), code, -`count` FROM WareCheckEntry e JOIN WareCheck k ON k.wchID = e.wceDocument
      LEFT JOIN WareDocumentsEntry de ON de.wdeID = e.wceLink WHERE e.wceID = en;
    END IF;
  END IF;
  SELECT h;
END//
DELIMITER ;
-- Where a checked line of a combined receipt goes on: each destination warehouse's share, the check's own warehouse first,
-- with the division there that takes in the good's folder (GoodsFolderDevisions), else its first division (none: NULL).
CREATE OR REPLACE PROCEDURE warecheck_getentryreduces(entry INT, wh INT)
  SELECT r.wcerID, r.wcerCount, r.wcerDestination, COALESCE((SELECT MIN(f.gdbDevision) FROM GoodsFolderDevisions f JOIN Devision d ON d.otdID = f.gdbDevision
    WHERE f.gdbFolder = g.tvParent AND d.otdWarehouse = r.wcerDestination), (SELECT MIN(otdID) FROM Devision WHERE otdWarehouse = r.wcerDestination)) AS destDevision
  FROM WareCheckEntryReduce r JOIN WareCheckEntry e ON e.wceID = r.wcerEntry LEFT JOIN Goods g ON g.tvCode = e.wceCode
  WHERE r.wcerEntry = entry ORDER BY r.wcerDestination <> wh, r.wcerDestination, r.wcerID;
CREATE OR REPLACE VIEW shop_GoodEndsShop AS SELECT wioGood, wioWarehouse AS otdWarehouse, wioEnd FROM shop_WarehouseEnds;
CREATE OR REPLACE VIEW warecheck_history AS
  SELECT c.*, e.wceDocument, e.wceCode, e.wceName, g.tvName, IFNULL(m.mngName, c.wccAuthor) AS mngName
  FROM WareCheckCounts c JOIN WareCheckEntry e ON e.wceID = c.wccEntry LEFT JOIN Goods g ON g.tvCode = e.wceCode
  LEFT JOIN Managers m ON m.mngUID = c.wccAuthor;
CREATE OR REPLACE VIEW warecheck_counthistory AS SELECT * FROM warecheck_history;
-- Closing a stocktake (frmRevision, frmRevisionClose): lines whose count differs and whose recount task is not applied;
-- each line's counts by the division of the place counted (a count with no place: the stocktake's division);
-- the stock of its goods in its warehouse; the shelves its counts found the goods on, for all its divisions or its goods only.
CREATE OR REPLACE FUNCTION revision_untasked(rev INT) RETURNS INT
  RETURN (SELECT COUNT(*) FROM RevisionItems i LEFT JOIN shop_RevisionCountTotals c ON c.recEntry = i.reiID
    LEFT JOIN RevisionTasks t ON t.retID = i.reiTask WHERE i.reiRevision = rev AND IFNULL(c.recCount, 0) <> i.reiCount AND t.retApplyed IS NULL);
CREATE OR REPLACE PROCEDURE revision_results_bydevision(rev INT)
  SELECT i.reiID, i.reiCode, i.reiCount, IFNULL(g.tvSalePrice, 0) AS reiPrice, IFNULL(SUM(c.recCount), 0) AS recCount,
    p.plcDevision AS otdID, r.revDevision AS gdbDevision
  FROM RevisionItems i JOIN Revision r ON r.revID = i.reiRevision LEFT JOIN Goods g ON g.tvCode = i.reiCode
  LEFT JOIN RevisionCount c ON c.recEntry = i.reiID LEFT JOIN Places p ON p.plcID = c.recPlaceID
  WHERE i.reiRevision = rev GROUP BY i.reiID, p.plcDevision ORDER BY i.reiCode, i.reiID;
CREATE OR REPLACE PROCEDURE revison_ends_cache(rev INT)
  SELECT e.wicGood, e.wicDevision, e.wicCount FROM shop_GoodEnds e JOIN Devision d ON d.otdID = e.wicDevision
  JOIN Revision r ON r.revWarehouse = d.otdWarehouse
  WHERE r.revID = rev AND e.wicCount <> 0 AND e.wicGood IN (SELECT reiCode FROM RevisionItems WHERE reiRevision = rev);
CREATE OR REPLACE VIEW revision_places AS
  SELECT DISTINCT i.reiRevision, i.reiCode, c.recPlaceID FROM RevisionItems i JOIN RevisionCount c ON c.recEntry = i.reiID JOIN Places p ON p.plcID = c.recPlaceID;
DELIMITER //
CREATE OR REPLACE PROCEDURE revision_place_full(rev INT)
BEGIN
  DELETE a FROM PlaceAssign a JOIN Places p ON p.plcID = a.gplPlace JOIN Devision d ON d.otdID = p.plcDevision
    JOIN Revision r ON r.revWarehouse = d.otdWarehouse WHERE r.revID = rev;
  INSERT INTO PlaceAssign (gplGood, gplPlace) SELECT reiCode, recPlaceID FROM revision_places WHERE reiRevision = rev;
END //
CREATE OR REPLACE PROCEDURE revision_place_partial(rev INT)
BEGIN
  DELETE a FROM PlaceAssign a JOIN Places p ON p.plcID = a.gplPlace JOIN Devision d ON d.otdID = p.plcDevision
    JOIN Revision r ON r.revWarehouse = d.otdWarehouse WHERE r.revID = rev AND a.gplGood IN (SELECT reiCode FROM RevisionItems WHERE reiRevision = rev);
  INSERT INTO PlaceAssign (gplGood, gplPlace) SELECT reiCode, recPlaceID FROM revision_places WHERE reiRevision = rev;
END //
-- A stocktake's progress (frmRevisionMonitor): the share of its lines counted; per counter the shelves, rows and quantity
-- counted against the whole; the counts in ten-minute steps from the first.
CREATE OR REPLACE PROCEDURE revision_progress(rev INT)
BEGIN
  SELECT 100 * COUNT(DISTINCT c.recEntry) / NULLIF(COUNT(DISTINCT i.reiID), 0) AS progress
  FROM RevisionItems i LEFT JOIN RevisionCount c ON c.recEntry = i.reiID WHERE i.reiRevision = rev;
  SELECT IFNULL(m.mngName, c.recManager) AS mngName, COUNT(DISTINCT NULLIF(c.recPlaceID, 0)) AS placeCount,
    (SELECT COUNT(*) FROM Places p JOIN Devision d ON d.otdID = p.plcDevision JOIN Revision r ON r.revWarehouse = d.otdWarehouse WHERE r.revID = rev AND p.plcParent > 0) AS placeTotal,
    COUNT(*) AS recordsCount, SUM(c.recCount) AS countCount, (SELECT SUM(reiCount) FROM RevisionItems WHERE reiRevision = rev) AS countTotla, NULL AS errorCount
  FROM RevisionCount c JOIN RevisionItems i ON i.reiID = c.recEntry LEFT JOIN Managers m ON m.mngUID = c.recManager
  WHERE i.reiRevision = rev GROUP BY c.recManager, m.mngName;
  SELECT t.first, FLOOR(TIMESTAMPDIFF(MINUTE, t.first, c.recDate) / 10) AS minute, COUNT(*) AS recCount
  FROM RevisionCount c JOIN RevisionItems i ON i.reiID = c.recEntry
  JOIN (SELECT MIN(c2.recDate) AS first FROM RevisionCount c2 JOIN RevisionItems i2 ON i2.reiID = c2.recEntry WHERE i2.reiRevision = rev) t
  WHERE i.reiRevision = rev GROUP BY t.first, minute ORDER BY minute;
END //
DELIMITER ;
-- Before a warehouse document posts: its goods whose outgoing lines exceed a division's stock less its reserves.
CREATE OR REPLACE PROCEDURE shop_checkwaredocminus(doc INT)
  SELECT w.whName, d.otdName, g.tvCode, g.tvName, '' AS edName, 0 AS oreTransit, IFNULL(MAX(r.wresCount), 0) AS oreReserved,
    -SUM(e.wdeCount) - IFNULL(MAX(en.wicCount), 0) + IFNULL(MAX(r.wresCount), 0) AS need
  FROM WareDocumentsEntry e JOIN Goods g ON g.tvCode = e.wdeCode AND IFNULL(g.tvGoodType, 0) = 0
  JOIN Devision d ON d.otdID = e.wdeDevision JOIN Warehouse w ON w.whID = d.otdWarehouse
  LEFT JOIN shop_GoodEnds en ON en.wicGood = e.wdeCode AND en.wicDevision = e.wdeDevision
  LEFT JOIN shop_GoodReserves r ON r.wresGood = e.wdeCode AND r.wresDevision = e.wdeDevision
  WHERE e.wdeDocument = doc AND e.wdeCount < 0 GROUP BY w.whName, d.otdName, g.tvCode, g.tvName, e.wdeDevision HAVING need > 0;
-- Contracts with the firm whose account they use and the consignee's name, NULL for none
-- (frmCreateInvoice, frmClientsBalances, frmClientCompareActWizard).
CREATE OR REPLACE VIEW shop_ClientContracts AS
  SELECT c.*, IFNULL(o.orgName, '') AS orgName, g.clName AS getName FROM Contract c LEFT JOIN OrganisationRS rs ON rs.rsID = c.contRS
  LEFT JOIN Organisations o ON o.orgID = rs.rsOrg LEFT JOIN Clients g ON g.clID = c.contGetter;
-- The signatories on a client's earlier contracts, with their authority document ("statusdoc", "statusdocdate").
CREATE OR REPLACE PROCEDURE shop_contractcontatcshistory(cl INT)
  SELECT DISTINCT contOwner, contOwnerStatus, contBase, NULLIF(ExtractValue(contEx, '/data/statusdoc'), '') AS doc,
    NULLIF(ExtractValue(contEx, '/data/statusdocdate'), '') AS docdate
  FROM Contract WHERE contClient = cl AND contOwner <> '';
-- A sale line's returns: what the sale gave out (its count now plus what posted returns took off it, "returnoffset")
-- and what posted customer returns (types 4, 44) brought back of it ("returnid").
CREATE OR REPLACE PROCEDURE shop_wio_clientreturnentry(ore INT)
  SELECT o.oreCount + IFNULL(SUM(CAST(NULLIF(ExtractValue(e.wdeEx, '/data/returnoffset'), '') AS DOUBLE)), 0) AS indoc,
    IFNULL(SUM(e.wdeCount), 0) AS returned
  FROM OrderEntry o LEFT JOIN WareDocumentsEntry e ON ExtractValue(e.wdeEx, '/data/returnid') = CAST(o.oreID AS CHAR)
    AND e.wdeDocument IN (SELECT wdcID FROM WareDocuments WHERE wdcType IN (4, 44) AND wdcCompleted IS NOT NULL)
  WHERE o.oreID = ore GROUP BY o.oreID, o.oreCount;
-- A sale's sum as Order.GetSumm counts it, and the sum of the sales included into it (a customer return recounts them).
CREATE OR REPLACE FUNCTION shop_getordersumm(ord INT) RETURNS DOUBLE
  RETURN (SELECT ROUND(IFNULL(SUM(ROUND(ROUND(oreCount, 4) * ROUND(orePayPrice, 2), 2)), 0), 2) FROM OrderEntry WHERE oreOrder = ord);
CREATE OR REPLACE FUNCTION shop_getincludedsumm(ord INT) RETURNS DOUBLE
  RETURN (SELECT IFNULL(SUM(ordSumm), 0) FROM Orders WHERE ordIncluded = ord AND ordDeleted IS NULL);
-- Posting the sale back to the vendor (type 2) that frmReclamationClose makes closes the reclamations on its lines ("reclamation");
-- unposting it opens them again.
CREATE OR REPLACE TRIGGER orders_reclamations AFTER UPDATE ON Orders FOR EACH ROW
  UPDATE Reclamations SET recClosed = IF(NEW.ordCompleted IS NULL, NULL, NOW()), recCloser = IF(NEW.ordCompleted IS NULL, NULL, SUSER_SNAME())
  WHERE NEW.ordType = 2 AND NOT (NEW.ordCompleted <=> OLD.ordCompleted)
    AND recID IN (SELECT CAST(ExtractValue(oreEx, '/data/reclamation') AS INT) FROM OrderEntry WHERE oreOrder = NEW.ordID AND ExtractValue(oreEx, '/data/reclamation') <> '');
-- Stock distribution of a warehouse: each folder's divisions there, and each good's stock per division (grouped as the reader expects).
CREATE OR REPLACE PROCEDURE shop_warereducebyfolder(wh INT)
  SELECT DISTINCT f.gdbFolder, f.gdbDevision FROM GoodsFolderDevisions f JOIN Devision d ON d.otdID = f.gdbDevision
  WHERE d.otdWarehouse = wh ORDER BY f.gdbFolder, f.gdbDevision;
CREATE OR REPLACE PROCEDURE shop_warereduceendsdata(wh INT)
  SELECT e.wicGood, g.tvParent, e.wicDevision, e.wicCount FROM shop_GoodEnds e JOIN Goods g ON g.tvCode = e.wicGood
  JOIN Devision d ON d.otdID = e.wicDevision WHERE d.otdWarehouse = wh AND e.wicCount <> 0 ORDER BY e.wicGood, e.wicDevision;
