-- Routines of the stocktake counter (010_soldarorevision), written from what its callers pass and read.
USE de;
DELIMITER //

-- A count row as the counter shows it: counted is what the good's counts add up to by this row.
CREATE OR REPLACE VIEW revision_countrows AS
  SELECT c.recID, reiID, reiRevision, reiCode, c.recCount, tvName AS reiName, tvArt AS reiArt,
    tvSalePrice AS reiPrice, c.recPlaceID, c.recManager, c.recComment,
    (SELECT SUM(p.recCount) FROM RevisionCount p WHERE p.recEntry = reiID AND p.recID <= c.recID) AS counted, reiCount
  FROM RevisionCount c INNER JOIN RevisionItems ON reiID = c.recEntry LEFT JOIN Goods ON tvCode = reiCode //

-- The current login's counts in a stocktake, oldest first.
CREATE OR REPLACE PROCEDURE shop_RevisionHistory3(revision INT)
  SELECT * FROM revision_countrows WHERE reiRevision = revision AND recManager = suser_sname() ORDER BY recID //

-- Counts `count` of good `code` at a place: a scan that repeats the login's last count (same good,
-- same place) adds to it, otherwise a new count row starts. A good the stocktake does not list
-- joins it expecting its book stock in the stocktake's warehouse. An unknown good gives no row.
CREATE OR REPLACE PROCEDURE revision_add(revision INT, code INT, `count` DOUBLE, place INT)
BEGIN
  DECLARE e, r INT;
  IF EXISTS (SELECT 1 FROM Goods WHERE tvCode = code) THEN
    SET e = (SELECT MIN(reiID) FROM RevisionItems WHERE reiRevision = revision AND reiCode = code);
    IF e IS NULL THEN
      INSERT INTO RevisionItems (reiRevision, reiCode, reiCount) SELECT revision, code, IFNULL(SUM(wicCount), 0)
        FROM shop_GoodEnds INNER JOIN Devision ON otdID = wicDevision INNER JOIN Revision ON revWarehouse = otdWarehouse
        WHERE revID = revision AND wicGood = code;
      SET e = LAST_INSERT_ID();
    END IF;
    SET r = (SELECT recID FROM RevisionCount WHERE recEntry = e AND recPlaceID = IFNULL(place, 0) AND recID =
      (SELECT MAX(recID) FROM revision_countrows WHERE reiRevision = revision AND recManager = suser_sname()));
    IF r IS NULL THEN
      INSERT INTO RevisionCount (recEntry, recCount, recPlaceID, recManager) VALUES (e, `count`, IFNULL(place, 0), suser_sname());
      SET r = LAST_INSERT_ID();
    ELSE
      UPDATE RevisionCount SET recCount = recCount + `count` WHERE recID = r;
    END IF;
    SELECT * FROM revision_countrows WHERE recID = r;
  END IF;
END //

DELIMITER ;
