-- Views of 001_soldaroactives. An asset's type name is its device type as the connector dumps it
-- (DynamicCollections scope 8); remainders and values come from the stock movements.
USE de;

CREATE OR REPLACE VIEW active_ActivesEnds AS
  SELECT aioEntry, SUM(aioCount) AS aioEnds, SUM(aioCount * aioPrice) AS aioPrice FROM ActivesIO GROUP BY aioEntry;

CREATE OR REPLACE VIEW active_Actives AS
  SELECT a.*, d.dscName, e.aioEnds, e.aioPrice, whID, whName, whShotName, otdID, otdName,
    mol.mngUID AS molUID, mol.mngName AS molName, COALESCE(m.mngName, a.actAuthor) AS mngName,
    (SELECT COUNT(*) FROM Actives c WHERE c.actParent = a.actID AND c.actDeleted IS NULL) AS chldCount
  FROM Actives a
    LEFT JOIN DynamicCollections d ON d.dscScope = 8 AND d.dscKey = CAST(a.actType AS CHAR)
    LEFT JOIN active_ActivesEnds e ON e.aioEntry = a.actID
    LEFT JOIN Warehouse ON whID = a.actWarehouse
    LEFT JOIN Devision ON otdID = a.actDevision
    LEFT JOIN Managers mol ON mol.mngUID = a.actManager
    LEFT JOIN Managers m ON m.mngUID = a.actAuthor
  WHERE a.actDeleted IS NULL;

CREATE OR REPLACE VIEW active_IncludedSum AS
  SELECT c.actParent AS incID, SUM(e.aioPrice) AS incSumm
  FROM Actives c INNER JOIN active_ActivesEnds e ON e.aioEntry = c.actID
  WHERE c.actParent IS NOT NULL AND c.actDeleted IS NULL GROUP BY c.actParent;

CREATE OR REPLACE VIEW active_ActivesIO AS
  SELECT io.*, indID, indType, indNumber, indDate, clName, COALESCE(mngName, io.aioAuthor) AS mngName
  FROM ActivesIO io
    LEFT JOIN ExternalDocuments ON indGUID = io.aioLink
    LEFT JOIN Contract ON contID = indContract
    LEFT JOIN Clients ON clID = contClient
    LEFT JOIN Managers ON mngUID = io.aioAuthor;

CREATE OR REPLACE VIEW actives_Documents AS
  SELECT ad.*, clName, COALESCE(mngName, ad.actdAuthor) AS mngName,
    (SELECT SUM(acdeCount * acdePrice) FROM ActiveDocumentsEntry WHERE acdeDocument = ad.actdID) AS adocSum
  FROM ActiveDocuments ad
    LEFT JOIN Contract ON contID = ad.actdContract
    LEFT JOIN Clients ON clID = contClient
    LEFT JOIN Managers ON mngUID = ad.actdAuthor;

CREATE OR REPLACE VIEW actives_DocumentEntry AS
  SELECT de.*, a.* FROM ActiveDocumentsEntry de INNER JOIN Actives a ON a.actID = de.acdeEntry;

-- The journal hands assets to a division by the division alone: an asset handed to another division
-- is in that division's warehouse (the journal's tree and register read the warehouse).
CREATE OR REPLACE TRIGGER actives_devision BEFORE UPDATE ON Actives FOR EACH ROW
  SET NEW.actWarehouse = IF(NEW.actDevision IS NOT NULL AND NOT (NEW.actDevision <=> OLD.actDevision),
    IFNULL((SELECT otdWarehouse FROM Devision WHERE otdID = NEW.actDevision), NEW.actWarehouse), NEW.actWarehouse);
