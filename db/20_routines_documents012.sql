-- Views and routines of 012_soldarodocuments, written from what their callers pass and read.
USE de;

-- The documents journal (frmDocuments); type names come from scope 20 of DynamicCollections,
-- which the part's connector fills with its document types.
CREATE OR REPLACE VIEW documents_Journal AS
  SELECT d.*, IFNULL(o.orgName, '') AS orgName, IFNULL(t.dscName, CONCAT('Вид ', d.docType)) AS dscName,
    IFNULL(m.mngName, d.docOwner) AS mngName, IFNULL(w.whName, '') AS whName
  FROM Documents d
  LEFT JOIN Organisations o ON o.orgID = d.docFirm
  LEFT JOIN DynamicCollections t ON t.dscScope = 20 AND t.dscKey = CAST(d.docType AS CHAR)
  LEFT JOIN Managers m ON m.mngUID = d.docOwner
  LEFT JOIN Devision v ON v.otdID = d.docDevisioin
  LEFT JOIN Warehouse w ON w.whID = v.otdWarehouse;

-- The signing steps (frmFlowsEditor) with who signs: the role (link type 0), the employee (2);
-- the firm's head (1) has none.
CREATE OR REPLACE VIEW documents_Flow AS
  SELECT f.*, CASE f.dtmLinkType WHEN 0 THEN r.dmrTitle WHEN 2 THEN m.mngName END AS objDesc
  FROM DocumentsFlows f
  LEFT JOIN DevisionManagersRoles r ON f.dtmLinkType = 0 AND r.dmrID = f.dtmObjectID
  LEFT JOIN Managers m ON f.dtmLinkType = 2 AND m.mngID = f.dtmObjectID;

DELIMITER //

-- Whether the current login holds, in the division at the date, a role of the role group.
CREATE OR REPLACE FUNCTION mgroup_haveaccesscurrent(dev INT, grp INT, dt DATETIME) RETURNS BOOLEAN NOT DETERMINISTIC
  RETURN EXISTS (SELECT 1 FROM DevisionManagers
    INNER JOIN ManagerRolesGroupsEntry ON mgeRole = devmRole AND mgeGroup = grp
    WHERE devmDeivision = dev AND devmManager = suser_sname() AND dt BETWEEN devmBegins AND devmEnds) //

-- A login not yet taken: the base itself, else the base with the lowest free number after it.
CREATE OR REPLACE PROCEDURE sys_getfreeuid(base VARCHAR(120))
BEGIN
  DECLARE n INT DEFAULT 0;
  WHILE EXISTS (SELECT 1 FROM Managers WHERE mngUID = IF(n = 0, base, CONCAT(base, n))) DO
    SET n = n + 1;
  END WHILE;
  SELECT IF(n = 0, base, CONCAT(base, n)) AS uid;
END //

-- Paid-leave days left to the employee (login) in the year: 28 less the leave days (type 2) taken.
CREATE OR REPLACE PROCEDURE worktime_GetFreeOtpusk(login VARCHAR(128), y INT)
  SELECT GREATEST(0, 28 - COUNT(*)) AS days FROM WorkTime
  WHERE wrtScope = 1 AND wrtType = 2 AND wrtActive = 1 AND YEAR(wrtDate) = y
    AND wrtPost = (SELECT MIN(mngID) FROM Managers WHERE mngUID = login) //

-- Days of the month already taken by entries of the source (employees and divisions), other than
-- those of staffing schedules (document type 20), which the schedule itself replaces.
CREATE OR REPLACE PROCEDURE worktime_GetLockedDays(y INT, m INT, src INT)
  SELECT w.wrtPost, DAY(w.wrtDate) AS `day`, w.wrtScope, t.wttTitle, t.wttShort
  FROM WorkTime w INNER JOIN WorkTimeTypes t ON t.wttID = w.wrtType
  WHERE w.wrtActive = 1 AND w.wrtDate IS NOT NULL AND YEAR(w.wrtDate) = y AND MONTH(w.wrtDate) = m AND w.wrtSource = src
    AND (w.wrtLink IS NULL OR w.wrtLink NOT IN (SELECT docGUID FROM Documents WHERE docType = 20)) //

-- The employee's days off (his own or his division's) from the date on, to call him in.
CREATE OR REPLACE PROCEDURE worktime_GetWeekendsForCall(manager INT, dt DATETIME)
  SELECT DISTINCT w.wrtDate FROM WorkTime w INNER JOIN Managers m ON m.mngID = manager
  WHERE w.wrtActive = 1 AND w.wrtType = 3 AND w.wrtDate >= DATE(dt)
    AND ((w.wrtScope = 1 AND w.wrtPost = m.mngID) OR (w.wrtScope = 0 AND w.wrtPost = m.mngOtdel))
  ORDER BY w.wrtDate //

-- The employee's hourly pay.
CREATE OR REPLACE PROCEDURE corp_worktimehourcost(manager INT)
  SELECT mngHourPay AS cost FROM Managers WHERE mngID = manager //

-- Colleagues to swap a day off with: the owner's division's other employees.
CREATE OR REPLACE PROCEDURE doc_22_LoadColleges(owner VARCHAR(128))
  SELECT c.mngUID, c.mngName FROM Managers o INNER JOIN Managers c ON c.mngOtdel = o.mngOtdel AND c.mngID <> o.mngID
  WHERE o.mngUID = owner AND c.mngIsWorker = 1 ORDER BY c.mngName //

-- Days off to come of the swap document's owner and colleague.
CREATE OR REPLACE PROCEDURE doc_22_LoadDates(doc INT)
  SELECT w.wrtDate, w.wrtPost FROM Documents d
  INNER JOIN Managers m ON m.mngUID IN (d.docOwner, ExtractValue(d.docEx, '/data/@collega'))
  INNER JOIN WorkTime w ON w.wrtScope = 1 AND w.wrtPost = m.mngID
  WHERE d.docID = doc AND w.wrtActive = 1 AND w.wrtType = 3 AND w.wrtDate >= CURDATE()
  ORDER BY w.wrtDate //

-- Whether another call-in document (type 25, started or accepted) of the same employee shares one
-- of the document's dates.
CREATE OR REPLACE PROCEDURE doc_25_checkdates(doc INT)
BEGIN
  DECLARE ds, mng TEXT;
  DECLARE hit BOOLEAN DEFAULT 0;
  SELECT ExtractValue(docEx, '/data/@dates'), ExtractValue(docEx, '/data/@manager') INTO ds, mng FROM Documents WHERE docID = doc;
  WHILE NOT hit AND IFNULL(ds, '') <> '' DO
    SET hit = EXISTS (SELECT 1 FROM Documents WHERE docType = 25 AND docID <> doc AND docStatus IN (1, 2)
      AND ExtractValue(docEx, '/data/@manager') = mng AND FIND_IN_SET(SUBSTRING_INDEX(ds, ',', 1), ExtractValue(docEx, '/data/@dates')) > 0);
    SET ds = IF(LOCATE(',', ds) = 0, '', SUBSTRING(ds, LOCATE(',', ds) + 1));
  END WHILE;
  SELECT hit;
END //

DELIMITER ;
