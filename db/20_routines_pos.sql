-- Routines of the start path, written from what their callers pass and read.
USE de;
DELIMITER //

-- SUSER_SNAME(): the login of this connection (a MariaDB user, without @host).
CREATE OR REPLACE FUNCTION suser_sname() RETURNS VARCHAR(128) NOT DETERMINISTIC
  RETURN SUBSTRING_INDEX(USER(), '@', 1) //

-- The division a workstation (its machine name) is bound to, 0 when none.
CREATE OR REPLACE FUNCTION shop_getdevbydevice(device VARCHAR(128)) RETURNS INT NOT DETERMINISTIC
  RETURN IFNULL((SELECT devDevision FROM DevisionDevices WHERE devID = device), 0) //

-- True when the login is checked in on today's time sheet and not yet out.
CREATE OR REPLACE FUNCTION tabel_canenter(login VARCHAR(128)) RETURNS BOOLEAN NOT DETERMINISTIC
  RETURN EXISTS (SELECT 1 FROM TabelAttendant INNER JOIN Managers ON mngID = wtaManager
    WHERE mngUID = login AND wtaDate = CURDATE() AND wtaDateOut IS NULL AND wtaDiscarded = 0) //

-- The security group of the current login at this workstation: its mngRights while it holds a
-- role in the workstation's division, -1 otherwise.
CREATE OR REPLACE FUNCTION manager_getrole(device VARCHAR(128)) RETURNS INT NOT DETERMINISTIC
  RETURN IFNULL((SELECT mngRights FROM Managers WHERE mngUID = suser_sname() AND EXISTS (
    SELECT 1 FROM DevisionManagers WHERE devmManager = mngUID
      AND devmDeivision = shop_getdevbydevice(device) AND NOW() BETWEEN devmBegins AND devmEnds) LIMIT 1), -1) //

-- A logon at a workstation: the login's last place becomes the workstation's division.
CREATE OR REPLACE PROCEDURE security_login(computer VARCHAR(128))
  UPDATE Managers SET mngLastPlace = shop_getdevbydevice(computer) WHERE mngUID = suser_sname() //

-- The customer display bound to a workstation (none: no row).
CREATE OR REPLACE PROCEDURE web_posmonitor_getmonitor(client VARCHAR(128))
  SELECT Monitors.* FROM Monitors INNER JOIN DevisionDevices ON devMonitor = monID
    WHERE devID = client AND monActive = 1 //

-- Active divisions whose day reports lag: diff = whole days since the last closed day, before today.
CREATE OR REPLACE PROCEDURE closeday_warning()
  SELECT otdID, whName, otdName, DATEDIFF(CURDATE(), MAX(redDay)) - 1 AS diff
    FROM Devision INNER JOIN Warehouse ON whID = otdWarehouse INNER JOIN ReportDay ON redDevision = otdID
    WHERE otdActive = 1 GROUP BY otdID, whName, otdName HAVING diff > 0 //

DELIMITER ;
DELIMITER //
-- The twelve months of the year after the last one there (this year when there are none).
CREATE OR REPLACE PROCEDURE period_create()
BEGIN
  DECLARE y INT DEFAULT IFNULL((SELECT MAX(perYear) + 1 FROM FinancePeriod), YEAR(CURDATE()));
  DECLARE m INT DEFAULT 1;
  WHILE m <= 12 DO
    INSERT INTO FinancePeriod (perID, perYear, perMonth, perBegin, perEnd)
      VALUES (y * 100 + m, y, m, MAKEDATE(y, 1) + INTERVAL (m - 1) MONTH, LAST_DAY(MAKEDATE(y, 1) + INTERVAL (m - 1) MONTH));
    SET m = m + 1;
  END WHILE;
END //
-- My.Resources.createuser: a database login for an employee; 0 rows for a new login, 1 for a new password.
CREATE OR REPLACE PROCEDURE security_registeruser(login VARCHAR(128), pass VARCHAR(128))
BEGIN
  DECLARE existed INT DEFAULT (SELECT COUNT(*) FROM mysql.user WHERE user = login);
  SET @q = CONCAT(IF(existed > 0, 'ALTER', 'CREATE'), ' USER ', QUOTE(login), '@''%'' IDENTIFIED BY ', QUOTE(pass));
  PREPARE st FROM @q; EXECUTE st; DEALLOCATE PREPARE st;
  IF existed = 0 THEN
    SET @q = CONCAT('GRANT ALL PRIVILEGES ON de.* TO ', QUOTE(login), '@''%''');
    PREPARE st FROM @q; EXECUTE st; DEALLOCATE PREPARE st;
  END IF;
  UPDATE Managers SET mngUID = mngUID WHERE mngUID = login AND existed > 0;
END //
DELIMITER ;
CREATE OR REPLACE VIEW finance_periods AS SELECT * FROM FinancePeriod;

-- Views and routines of the pos jobs (006), written from what their callers pass and read.
CREATE OR REPLACE VIEW managers_access AS
  SELECT ManagersAccess.*, whName, otdName, secTitle FROM ManagersAccess LEFT JOIN Warehouse ON whID = macShop
    LEFT JOIN Devision ON otdID = macDevision LEFT JOIN SecurityGroups ON secID = macRole;
CREATE OR REPLACE VIEW security_RequestTemplates AS
  SELECT t.*, whName, otdName, s.mngFullName AS srcManager, d.mngFullName AS destManager, IFNULL(a.mngName, stmpAuthor) AS Author
    FROM SecurityRequestTemplates t LEFT JOIN Warehouse ON whID = stmpSourceWH LEFT JOIN Devision ON otdID = stmpSourceDevision
    LEFT JOIN Managers s ON s.mngID = stmpSourceManager LEFT JOIN Managers d ON d.mngID = stmpDestManager
    LEFT JOIN Managers a ON a.mngUID = stmpAuthor;
-- ddstMode: 0 balance, 1 income, 2 expense (frmDDS's kind list).
CREATE OR REPLACE VIEW dds_Types AS
  SELECT DDSTypes.*, ELT(ddstMode + 1, 'Балансовый', 'Приход', 'Расход') AS ddsmTitle, IFNULL(mngName, ddstAuthor) AS mngName
    FROM DDSTypes LEFT JOIN Managers ON mngUID = ddstAuthor;
CREATE OR REPLACE VIEW dds_GroupsList AS
  SELECT DDSTypeGroups.*, IFNULL(mngName, ddsgAuthor) AS mngName FROM DDSTypeGroups LEFT JOIN Managers ON mngUID = ddsgAuthor;
-- wrtSource 1 (with wrtLink): made by a document.
CREATE OR REPLACE VIEW worktime_List AS
  SELECT WorkTime.*, IFNULL(mngName, wrtAuthor) AS mngName, wttTitle, IF(wrtSource = 0, NULL, 'Документ') AS dscName
    FROM WorkTime LEFT JOIN Managers ON mngUID = wrtAuthor LEFT JOIN WorkTimeTypes ON wttID = wrtType;
CREATE OR REPLACE VIEW web_posmon_Content AS
  SELECT MonitorsGroupAds.*, IFNULL(mngName, madsAuthor) AS mngName FROM MonitorsGroupAds LEFT JOIN Managers ON mngUID = madsAuthor;
-- last: whole minutes since the point was last seen.
CREATE OR REPLACE VIEW radios_Points AS
  SELECT Radios.*, whName, IFNULL(TIMESTAMPDIFF(MINUTE, radLastSeen, NOW()), 2147483647) AS last
    FROM Radios LEFT JOIN Devision ON otdID = radDevision LEFT JOIN Warehouse ON whID = otdWarehouse;
CREATE OR REPLACE VIEW radios_Content AS
  SELECT RadiosGroupAds.*, IFNULL(mngName, radsAuthor) AS mngName FROM RadiosGroupAds LEFT JOIN Managers ON mngUID = radsAuthor;
CREATE OR REPLACE VIEW radios_Times AS
  SELECT RadioTime.*, radsTitle FROM RadioTime LEFT JOIN RadiosGroupAds ON radsID = radtContent;

DELIMITER //
-- 1 when the login is a database user.
CREATE OR REPLACE PROCEDURE user_check(login VARCHAR(128))
  SELECT EXISTS (SELECT 1 FROM mysql.user WHERE user = login) //

-- Who has a right set explicitly and how: the employee's own setting (resSource 1), the group of each
-- employee (any division), and the groups they hold in other divisions through ManagersAccess
-- (resSource 2: a group's setting).
CREATE OR REPLACE PROCEDURE security_rightstate(rightid VARCHAR(128))
  SELECT mngFullName, NULL AS whName, NULL AS otdName, NULL AS secTitle, 1 AS resSource,
      ExtractValue(mngEx, CONCAT('/data/rights/', rightid)) AS resValue
    FROM Managers WHERE ExtractValue(mngEx, CONCAT('count(/data/rights/', rightid, ')')) > 0
  UNION ALL
  SELECT mngFullName, NULL, NULL, secTitle, 2, ExtractValue(secDefinition, CONCAT('/data/', rightid))
    FROM Managers INNER JOIN SecurityGroups ON secID = mngRights
    WHERE ExtractValue(secDefinition, CONCAT('count(/data/', rightid, ')')) > 0
  UNION ALL
  SELECT mngFullName, whName, otdName, secTitle, 2, ExtractValue(secDefinition, CONCAT('/data/', rightid))
    FROM ManagersAccess INNER JOIN Managers ON mngID = macManager INNER JOIN SecurityGroups ON secID = macRole
    LEFT JOIN Warehouse ON whID = macShop LEFT JOIN Devision ON otdID = macDevision
    WHERE (macTill IS NULL OR macTill > NOW()) AND ExtractValue(secDefinition, CONCAT('count(/data/', rightid, ')')) > 0 //

-- Employees other than man whose group (their own, or one given them for division dev) sets the
-- right to one of the values in need; onwork: only those on today's time sheet. roomNumber: the
-- division they are checked in at today.
CREATE OR REPLACE PROCEDURE security_rightsrequest(`right` VARCHAR(128), need VARCHAR(1000), dev INT, man INT, onwork BOOLEAN)
  SELECT mngID, mngFullName, mngDolgn, mngPhone, wtaID AS roomID, wtaDevision AS roomNumber
    FROM Managers LEFT JOIN TabelAttendant ON wtaManager = mngID AND wtaDate = CURDATE() AND wtaDateOut IS NULL AND wtaDiscarded = 0
    WHERE mngID <> man AND (onwork = 0 OR wtaID IS NOT NULL) AND EXISTS (SELECT 1 FROM SecurityGroups WHERE
      FIND_IN_SET(ExtractValue(secDefinition, CONCAT('/data/', `right`)), need) > 0 AND (secID = mngRights OR secID IN
        (SELECT macRole FROM ManagersAccess WHERE macManager = mngID AND macDevision = dev AND (macTill IS NULL OR macTill > NOW()))))
    ORDER BY mngFullName //

CREATE OR REPLACE PROCEDURE roles_GetGroupRoles(grp INT)
  SELECT DevisionManagersRoles.*, mgeID FROM DevisionManagersRoles
    LEFT JOIN ManagerRolesGroupsEntry ON mgeGroup = grp AND mgeRole = dmrID ORDER BY dmrTitle //

-- Puts the role in the group or takes it out; returns whether it is in now.
CREATE OR REPLACE PROCEDURE roles_ToggleGroupEntry(grp INT, role INT)
BEGIN
  IF EXISTS (SELECT 1 FROM ManagerRolesGroupsEntry WHERE mgeGroup = grp AND mgeRole = role) THEN
    DELETE FROM ManagerRolesGroupsEntry WHERE mgeGroup = grp AND mgeRole = role;
    SELECT 0;
  ELSE
    INSERT INTO ManagerRolesGroupsEntry (mgeGroup, mgeRole) VALUES (grp, role);
    SELECT 1;
  END IF;
END //

CREATE OR REPLACE PROCEDURE dds_GroupEntryEdit(grp INT)
  SELECT ddstID, ddstTitle, ddsmTitle, ddsgeID FROM dds_Types
    LEFT JOIN DDSTypeGroupEntry ON ddsgeGroup = grp AND ddsgeEntry = ddstID WHERE ddstActive = 1 ORDER BY ddstTitle //

-- The monitor: each active type (mode 1) and each calculated group (mode 0) with its income and
-- expense in [b, e] of firm f (-1: any) by manager m (-1: any); hide: leave out those without movements.
CREATE OR REPLACE PROCEDURE dds_MonitorEntrysIO(hide BOOLEAN, b DATETIME, e DATETIME, f INT, m INT)
  SELECT * FROM (
    SELECT ddstID, ddstTitle, 1 AS ddstMode, IFNULL(SUM(IF(ddsDirection, ddsSum, 0)), 0) AS ddsinSum,
        IFNULL(SUM(IF(ddsDirection, 0, ddsSum)), 0) AS ddsoutSum, COUNT(ddsID) AS n
      FROM DDSTypes LEFT JOIN DDS ON ddsType = ddstID AND ddsDate BETWEEN b AND e AND f IN (-1, ddsFirm) AND m IN (-1, ddsManager)
      WHERE ddstActive = 1 GROUP BY ddstID, ddstTitle
    UNION ALL
    SELECT ddsgID, ddsgTitle, 0, IFNULL(SUM(IF(ddsDirection, ddsSum, 0)), 0), IFNULL(SUM(IF(ddsDirection, 0, ddsSum)), 0), COUNT(ddsID)
      FROM DDSTypeGroups LEFT JOIN DDSTypeGroupEntry ON ddsgeGroup = ddsgID
      LEFT JOIN DDS ON ddsType = ddsgeEntry AND ddsDate BETWEEN b AND e AND f IN (-1, ddsFirm) AND m IN (-1, ddsManager)
      WHERE ddsgActive = 1 AND ddsgCalc = 1 GROUP BY ddsgID, ddsgTitle) t
  WHERE hide = 0 OR n > 0 ORDER BY ddstMode, ddstTitle //

-- The movements of a type (grp = 0) or of a group's types in [b, e], as the monitor filters them.
CREATE OR REPLACE PROCEDURE dds_MonitorEntryIODetailsOf(typ INT, grp INT, b DATETIME, e DATETIME, f INT, m INT)
  SELECT ddsID, ddsDate, ddsDirection, ddsSum, IFNULL(ddssTitle, '') AS ddssTitle, ddsDescription, orgName, mngName, NULL AS clName
    FROM DDS LEFT JOIN DDSSources ON ddssID = ddsSource LEFT JOIN Organisations ON orgID = ddsFirm LEFT JOIN Managers ON mngID = ddsManager
    WHERE ddsDate BETWEEN b AND e AND f IN (-1, ddsFirm) AND m IN (-1, ddsManager)
      AND (ddsType = typ OR ddsType IN (SELECT ddsgeEntry FROM DDSTypeGroupEntry WHERE ddsgeGroup = grp)) ORDER BY ddsDate //

CREATE OR REPLACE PROCEDURE dds_MonitorEntryIODetails(typ INT, hide BOOLEAN, b DATETIME, e DATETIME, f INT, m INT)
  CALL dds_MonitorEntryIODetailsOf(typ, 0, b, e, f, m) //

CREATE OR REPLACE PROCEDURE dds_MonitorEntryIODetailsGroup(grp INT, hide BOOLEAN, b DATETIME, e DATETIME, f INT, m INT)
  CALL dds_MonitorEntryIODetailsOf(0, grp, b, e, f, m) //

-- The next day a division's report is due: the day after its last report, today when it has none.
CREATE OR REPLACE FUNCTION closeday_tocloseday(dev INT) RETURNS DATE NOT DETERMINISTIC
  RETURN IFNULL((SELECT DATE(MAX(redDay)) + INTERVAL 1 DAY FROM ReportDay WHERE redDevision = dev), CURDATE()) //

-- When a division's working day ends on day d by its schedule (a dated entry before the weekly
-- one; wrtWeek 1 even, 2 odd weeks); NULL when none is scheduled.
CREATE OR REPLACE FUNCTION worktime_dayend(dev INT, d DATETIME) RETURNS TIME NOT DETERMINISTIC
  RETURN IFNULL((SELECT MAX(wrtEnds) FROM WorkTime WHERE wrtScope = 0 AND wrtPost = dev AND wrtActive = 1 AND DATE(wrtDate) = DATE(d)),
    (SELECT MAX(wrtEnds) FROM WorkTime WHERE wrtScope = 0 AND wrtPost = dev AND wrtActive = 1 AND wrtDate IS NULL
      AND wrtWeekDay = WEEKDAY(d) + 1 AND (wrtWeek = 0 OR wrtWeek = 1 + WEEK(d, 3) % 2))) //

-- What stops a division's day from being closed (prLevel > 0) or is to be known first.
CREATE OR REPLACE PROCEDURE closeday_preclosecheck(dev INT)
  SELECT 'Дневной отчет за сегодня уже сформирован' AS prDesc, 1 AS prLevel FROM DUAL WHERE closeday_tocloseday(dev) > CURDATE()
  UNION ALL
  SELECT 'Подразделение не найдено или не активно', 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Devision WHERE otdID = dev AND otdActive = 1) //

-- The shop's documents of the closed day are made here; the pos itself has none to make.
CREATE OR REPLACE PROCEDURE closeday_autoUPD(dev INT, d DATE)
BEGIN
  IF d > CURDATE() THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'День еще не наступил';
  END IF;
END //

-- The day-report state of the divisions: all active ones with a cash desk (all = 1), else the one
-- the login works at.
CREATE OR REPLACE PROCEDURE closeday_status(`all` INT)
  SELECT otdID, IFNULL(townTitle, '') AS townTitle, whName, otdName,
      IFNULL((SELECT MAX(redDay) FROM ReportDay WHERE redDevision = otdID), CURDATE() - INTERVAL 1 DAY) AS lastReport,
      (SELECT mngName FROM ReportDay INNER JOIN Managers ON mngUID = redAuthor WHERE redDevision = otdID ORDER BY redDay DESC LIMIT 1) AS mngName,
      closeday_tocloseday(otdID) AS toclose, worktime_dayend(otdID, NOW()) AS `time`
    FROM Devision INNER JOIN Warehouse ON whID = otdWarehouse LEFT JOIN Towns ON townID = whTown
    WHERE otdActive = 1 AND (`all` = 1 AND otdHasCash = 1 OR otdID = (SELECT mngLastPlace FROM Managers WHERE mngUID = suser_sname()))
    ORDER BY townTitle, whName, otdName //

CREATE OR REPLACE PROCEDURE history_get(obj CHAR(36))
  SELECT History.*, IFNULL(mngName, histAuthor) AS mngName, otdName, whName, IFNULL(hisstTitle, '') AS hisstTitle, IFNULL(histgTitle, '') AS histgTitle
    FROM History LEFT JOIN Managers ON mngUID = histAuthor LEFT JOIN Devision ON otdID = histDevision
    LEFT JOIN Warehouse ON whID = otdWarehouse LEFT JOIN HistoryTypes ON hisstID = histType LEFT JOIN HistoryGroups ON histgID = hisstGroup
    WHERE histLink = obj ORDER BY histDate DESC, histID DESC //

CREATE OR REPLACE PROCEDURE barcode_getgoods(bc VARCHAR(128))
  SELECT DISTINCT bcGood FROM Barcode WHERE bcData = bc //

-- A radio group's playlist of day d: each scheduled piece (dated ones that day, weekly ones on its
-- weekday, undated and unweekly ones every day), repeated radtCount times every radtInterval minutes.
CREATE OR REPLACE PROCEDURE web_radio_GetConfigPlaylistByGroup(grp INT, d DATE, unused INT)
  WITH RECURSIVE n(i) AS (SELECT 0 UNION ALL SELECT i + 1 FROM n WHERE i < 1439)
  SELECT ADDTIME(radtTime, SEC_TO_TIME(i * radtInterval * 60)) AS `begin`,
      ADDTIME(radtTime, SEC_TO_TIME(i * radtInterval * 60 + radsDuration)) AS `end`, radsTitle AS title
    FROM RadioTime INNER JOIN RadiosGroupAds ON radsID = radtContent INNER JOIN n ON n.i < GREATEST(radtCount, 1)
    WHERE radtGroup = grp AND radtActive = 1 AND radsActive = 1
      AND (DATE(radtDate) = d OR radtWeekDay = WEEKDAY(d) + 1 OR (radtDate IS NULL AND radtWeekDay IS NULL))
      AND i * radtInterval * 60 + TIME_TO_SEC(radtTime) < 86400
    ORDER BY `begin`, radtPriority DESC //
DELIMITER ;

-- Car catalogue (marks, models, variants, modifications, schemes) and brandings.
CREATE OR REPLACE VIEW car_Marks AS
  SELECT CarMarks.*, IFNULL(mngName, cmkAuthor) AS mngName, (SELECT COUNT(*) FROM Cars WHERE carMark = cmkID) AS carCount
    FROM CarMarks LEFT JOIN Managers ON mngUID = cmkAuthor;
CREATE OR REPLACE VIEW car_Schemes AS
  SELECT CarSchemes.*, IFNULL(mngName, cshAuthor) AS mngName, (SELECT COUNT(*) FROM CarModels WHERE cmdCarScheme = cshID) AS cmdCount,
      (SELECT COUNT(*) FROM CarVariation WHERE cvrCarScheme = cshID) AS cvrCount, (SELECT COUNT(*) FROM CarModification WHERE ccmCarScheme = cshID) AS ccmCount
    FROM CarSchemes LEFT JOIN Managers ON mngUID = cshAuthor;
CREATE OR REPLACE VIEW brandin_ToCarMarks AS
  SELECT BrandingCarMarks.*, bndTitle, cmkTitle FROM BrandingCarMarks INNER JOIN Brandings ON bndID = bcmBranding INNER JOIN CarMarks ON cmkID = bcmMark;
-- btmDocument: a document type (DynamicCollections scope 3, as ctrlBrandingTemplates lists them).
CREATE OR REPLACE VIEW branding_DocumentTemplates AS
  SELECT BrandingDocumentTemplate.*, dscName FROM BrandingDocumentTemplate
    LEFT JOIN DynamicCollections ON dscScope = 3 AND dscKey = CAST(btmDocument AS CHAR);

-- Bonus cards: the balance (all active movements) and the current one, free to spend (active movements in force),
-- as card_GetStat names them (full, current).
CREATE OR REPLACE VIEW card_List AS
  SELECT Cards.*, clName, clPhone, whID, whName,
      IFNULL((SELECT SUM(cardioSum) FROM CardsIO WHERE cardioCard = cardID AND cardioActive = 1), 0) AS balance,
      IFNULL((SELECT SUM(cardioSum) FROM CardsIO WHERE cardioCard = cardID AND cardioActive = 1 AND cardioActivate <= NOW()), 0) AS `current`
    FROM Cards LEFT JOIN Clients ON clID = cardClient
    LEFT JOIN Devision ON otdID = (SELECT cardioDevision FROM CardsIO WHERE cardioCard = cardID ORDER BY cardioID LIMIT 1)
    LEFT JOIN Warehouse ON whID = otdWarehouse;
-- cardioIsDrop: a write-off made by no document and not by hand (points that expired).
CREATE OR REPLACE VIEW card_CardIO AS
  SELECT CardsIO.*, cardioSum < 0 AND cardioLink IS NULL AND cardioManual = 0 AS cardioIsDrop, IFNULL(mngName, cardioAuthor) AS mngName, whName
    FROM CardsIO LEFT JOIN Managers ON mngUID = cardioAuthor LEFT JOIN Devision ON otdID = cardioDevision LEFT JOIN Warehouse ON whID = otdWarehouse;
CREATE OR REPLACE VIEW card_Settings AS
  SELECT CardSettings.*, otdName, whName FROM CardSettings LEFT JOIN Devision ON otdID = casDevision LEFT JOIN Warehouse ON whID = casWarehouse;
CREATE OR REPLACE VIEW cards_Operations AS
  SELECT CardsOperations.*, IFNULL(clName, '') AS clName, IFNULL(clPhone, '') AS clPhone, IFNULL(mngName, copAuthor) AS mngName, otdName, whName, whID
    FROM CardsOperations LEFT JOIN Cards ON cardID = copCard LEFT JOIN Clients ON clID = cardClient
    LEFT JOIN Managers ON mngUID = copAuthor LEFT JOIN Devision ON otdID = copDevision LEFT JOIN Warehouse ON whID = otdWarehouse;

DELIMITER //
-- The next free keys of the car catalogue (the caller's INSERT takes the same value).
CREATE OR REPLACE FUNCTION car_MarkID() RETURNS INT NOT DETERMINISTIC RETURN IFNULL((SELECT MAX(cmkID) FROM CarMarks), 0) + 1 //
CREATE OR REPLACE FUNCTION car_ModelID() RETURNS INT NOT DETERMINISTIC RETURN IFNULL((SELECT MAX(cmdID) FROM CarModels), 0) + 1 //
CREATE OR REPLACE FUNCTION car_VariantID() RETURNS INT NOT DETERMINISTIC RETURN IFNULL((SELECT MAX(cvrID) FROM CarVariation), 0) + 1 //
CREATE OR REPLACE FUNCTION cat_ModID() RETURNS INT NOT DETERMINISTIC RETURN IFNULL((SELECT MAX(ccmID) FROM CarModification), 0) + 1 //

-- The phone a workstation's division is called at (the client's confirmation call).
CREATE OR REPLACE PROCEDURE dev_getcallphone(comp VARCHAR(128))
  SELECT otdPhone FROM Devision WHERE otdID = shop_getdevbydevice(comp) //

-- The register entries made by a document (its link or direct link), a sub-account 0 as two spaces (none),
-- with contract, client, firm and author (frmRegistersByObject).
CREATE OR REPLACE PROCEDURE register_ShowHistory(obj CHAR(36))
  SELECT regDate, regCreated, regYear, regQuater, regMonth, regSchet, IF(regSub = 0, '  ', regSub) AS regSub,
    IF(regSub1 = 0, '  ', regSub1) AS regSub1, regDebt, regCredit, IFNULL(regDescription, '') AS regDescription,
    regContract AS contID, clName, IFNULL(orgName, '') AS orgName, IFNULL(mngName, regAuthor) AS mngName
  FROM Register LEFT JOIN Clients ON clID = regClient LEFT JOIN Organisations ON orgID = regFirm LEFT JOIN Managers ON mngUID = regAuthor
  WHERE regLink = obj OR regDirectLink = obj ORDER BY regDate, regID //
DELIMITER ;
DELIMITER //
-- The work (scope 18) or material (19) types of a work order with this period's bonus value, if set.
CREATE OR REPLACE PROCEDURE card_GetNaryadSettingsValues(id INT, nt INT, ct INT, scope INT)
  SELECT dscKey, dscName, cnwValue FROM DynamicCollections LEFT JOIN CardSettingsNaryad ON cnwSettings = id
      AND cnwContractType = ct AND cnwNaryadType = nt AND cnwScope = scope AND CAST(cnwType AS CHAR) = dscKey
    WHERE dscScope = scope ORDER BY dscName //

-- Sets one such value; NULL removes it.
CREATE OR REPLACE PROCEDURE card_SetNaryadSetting(id INT, nt INT, ct INT, scope INT, `type` INT, `value` DOUBLE)
BEGIN
  IF `value` IS NULL THEN
    DELETE FROM CardSettingsNaryad WHERE cnwSettings = id AND cnwContractType = ct AND cnwNaryadType = nt AND cnwScope = scope AND cnwType = `type`;
  ELSE
    INSERT INTO CardSettingsNaryad (cnwSettings, cnwContractType, cnwNaryadType, cnwScope, cnwType, cnwValue)
      VALUES (id, ct, nt, scope, `type`, `value`) ON DUPLICATE KEY UPDATE cnwValue = `value`;
  END IF;
END //
DELIMITER ;

-- The employees with their firm, department and warehouse (frmManagers).
CREATE OR REPLACE VIEW interf_Managers AS
  SELECT Managers.*, NULLIF(mngDolgn, '') AS dolgn, NULLIF(mngEmail, '') AS mail, orgName, otdName, IFNULL(whShotName, '') AS whShotName FROM Managers
  LEFT OUTER JOIN Organisations ON orgID = mngFirm
  LEFT OUTER JOIN Devision ON otdID = mngOtdel
  LEFT OUTER JOIN Warehouse ON whID = otdWarehouse;
