-- Views and routines of the car-service part (002_soldaroautoservice), written from what their
-- callers pass and read.
USE de;

-- Results a quality-control call can get (qcrLevel 1: good, 3: bad).
CREATE TABLE IF NOT EXISTS QualityCallResults (qcrID INT PRIMARY KEY, qcrTitle VARCHAR(255) NOT NULL DEFAULT '',
  qcrLevel INT NOT NULL DEFAULT 0);

-- Materials the client pays for, per work.
CREATE OR REPLACE VIEW works_MaterialPerWork AS
  SELECT wnmWork AS matWork, SUM(ROUND(wnmPayPrice * wnmCount, 2)) AS matSumm, COUNT(*) AS matCount
  FROM WorkNaryadMaterials WHERE wnmClient = 0 GROUP BY wnmWork;

-- The order journal: the order with its car, client, master, place of work and totals. Order type
-- names are those the program dumps to DynamicCollections (scope 13: DeviceDatabaseClasses.naryadTypes).
CREATE OR REPLACE VIEW works_Journal AS
  SELECT n.*, n.wknDevision AS otdID, wat.otdID AS watID, wat.otdName AS watName, wat.otdWarehouse AS watWhID, wh.whName,
    c.carGosNumber, mk.cmkTitle, md.cmdTitle, cl.clName, ms.mngName AS masterName, au.mngName AS authorName, t.dscName AS typeName,
    (SELECT SUM(ROUND((wneFixedPrice * IF(wneTime > 0, wneTime, 1) - wneDiscount) * wneCount, 2)) FROM WorkNaryadEntry
      WHERE wneNaryad = n.wknID AND wneDiscarded IS NULL) AS sumwrkSumm,
    (SELECT SUM(wneTime * wneCount) FROM WorkNaryadEntry WHERE wneNaryad = n.wknID AND wneDiscarded IS NULL) AS sumwrkTime,
    (SELECT COUNT(*) FROM WorkNaryadEntry WHERE wneNaryad = n.wknID AND wneDiscarded IS NULL) AS sumrkCount,
    (SELECT COUNT(*) FROM WorkNaryadEntry WHERE wneNaryad = n.wknID AND wneBegin IS NOT NULL AND wneEnds IS NULL) AS inwCount,
    (SELECT COUNT(*) FROM WorkNaryadEntry WHERE wneNaryad = n.wknID AND wneEnds IS NOT NULL) AS compCount,
    (SELECT SUM(matSumm) FROM works_MaterialPerWork INNER JOIN WorkNaryadEntry ON wneID = matWork
      WHERE wneNaryad = n.wknID AND wneDiscarded IS NULL) AS summatSumm
  FROM WorkNaryad n
  LEFT JOIN Devision wat ON wat.otdID = n.wknWorkAt
  LEFT JOIN Warehouse wh ON wh.whID = wat.otdWarehouse
  LEFT JOIN Cars c ON c.carID = n.wknCar
  LEFT JOIN CarModels md ON md.cmdID = c.carModel
  LEFT JOIN CarMarks mk ON mk.cmkID = md.cmdMark
  LEFT JOIN Clients cl ON cl.clID = n.wknClient
  LEFT JOIN Managers ms ON ms.mngUID = n.wknManager
  LEFT JOIN Managers au ON au.mngUID = n.wknAuthor
  LEFT JOIN DynamicCollections t ON t.dscScope = 13 AND t.dscKey = CAST(n.wknType AS CHAR);

CREATE OR REPLACE VIEW works_RecomendsList AS
  SELECT r.*, IFNULL(mngName, r.wrcAuthor) AS mngName FROM WorkNaryadRecomends r LEFT JOIN Managers ON mngUID = r.wrcAuthor;

-- Materials of work orders to collect and issue from the stores.
CREATE OR REPLACE VIEW naryad_WareOutMaterials AS
  SELECT m.*, e.wneNaryad, d.otdName, d.otdWarehouse, IFNULL(o.mngName, '') AS mngName, IFNULL(w.mngName, '') AS whom
  FROM WorkNaryadMaterials m INNER JOIN WorkNaryadEntry e ON e.wneID = m.wnmWork
  INNER JOIN Devision d ON d.otdID = m.wnmDevision
  LEFT JOIN Managers o ON o.mngUID = m.wnmOutputer LEFT JOIN Managers w ON w.mngUID = m.wnmReceiver
  WHERE m.wnmClient = 0 AND e.wneDiscarded IS NULL;

-- Regulation works with their materials' cost per pack (link count times sale price).
CREATE OR REPLACE VIEW works_ReglamentTOEntry AS
  SELECT e.*, l.wmlPack, SUM(l.wmlCount * g.tvSalePrice) AS matSum
  FROM WorkReglamentTOEntry e LEFT JOIN WorkReglamentMaterials m ON m.wrmEntry = e.wreID
  LEFT JOIN WorkReglamentMaterialsLinks l ON l.wmlMaterial = m.wrmID LEFT JOIN Goods g ON g.tvCode = l.wmlCode
  GROUP BY e.wreID, l.wmlPack;

CREATE OR REPLACE VIEW works_reglament_to_works AS
  SELECT w.*, k.wrtlTO, k.wrtlOptional FROM works_ReglamentTOEntry w INNER JOIN WorkReglamentsLinks k ON k.wrtlEntry = w.wreID;

-- TO steps with their mandatory/optional labour and mandatory materials' cost per pack.
CREATE OR REPLACE VIEW works_ReglamentTOs AS
  SELECT t.*, p.wmlPack, p.matsSumm,
    (SELECT SUM(wreTime * wreCount) FROM WorkReglamentsLinks INNER JOIN WorkReglamentTOEntry ON wreID = wrtlEntry
      WHERE wrtlTO = t.wrtoID AND wrtlOptional = 0) AS mustTimes,
    (SELECT SUM(wreTime * wreCount) FROM WorkReglamentsLinks INNER JOIN WorkReglamentTOEntry ON wreID = wrtlEntry
      WHERE wrtlTO = t.wrtoID AND wrtlOptional = 1) AS optTimes
  FROM WorkReglamentTOs t LEFT JOIN (SELECT wrtlTO, wmlPack, SUM(wmlCount * tvSalePrice) AS matsSumm
      FROM WorkReglamentsLinks INNER JOIN WorkReglamentMaterials ON wrmEntry = wrtlEntry
      INNER JOIN WorkReglamentMaterialsLinks ON wmlMaterial = wrmID LEFT JOIN Goods ON tvCode = wmlCode
      WHERE wrtlOptional = 0 GROUP BY wrtlTO, wmlPack) p ON p.wrtlTO = t.wrtoID;

-- Regulations with the car modifications using them and the TO orders made by them (all, last year).
CREATE OR REPLACE VIEW works_ReglamentsList AS
  SELECT r.*, IFNULL(mngName, r.wrgAuthor) AS mngName,
    (SELECT COUNT(*) FROM CarModification WHERE ccmReglament = r.wrgID) AS ccmCount,
    (SELECT COUNT(*) FROM WorkNaryad INNER JOIN WorkReglamentTOs ON wrtoID = ExtractValue(wknEx, '/data/toid')
      WHERE wrtoReglament = r.wrgID AND wknDiscarded IS NULL) AS wknCount,
    (SELECT COUNT(*) FROM WorkNaryad INNER JOIN WorkReglamentTOs ON wrtoID = ExtractValue(wknEx, '/data/toid')
      WHERE wrtoReglament = r.wrgID AND wknDiscarded IS NULL AND wknCreated >= NOW() - INTERVAL 1 YEAR) AS yearCount
  FROM WorkReglament r LEFT JOIN Managers ON mngUID = r.wrgAuthor;

CREATE OR REPLACE VIEW work_Groups AS
  SELECT g.*, (SELECT COUNT(*) FROM WorkGroupsEntry WHERE wrgeGroup = g.wrgID) AS wrgeCount FROM WorkGroups g;

-- Recall campaigns with their number of cars, and of cars known to the register.
CREATE OR REPLACE VIEW callbacks_Journal AS
  SELECT b.*, (SELECT COUNT(*) FROM CarCallbackEntry WHERE ccbeCallback = b.ccbID) AS totCars,
    (SELECT COUNT(*) FROM CarCallbackEntry WHERE ccbeCallback = b.ccbID AND ccbeCar IS NOT NULL) AS clCars
  FROM CarCallbacks b;

CREATE OR REPLACE VIEW callbacks_CallbackEntry AS
  SELECT e.*, c.carID, c.carGosNumber, cl.clID, IFNULL(cl.clName, '') AS clName, IFNULL(cl.clPhone, '') AS clPhone
  FROM CarCallbackEntry e LEFT JOIN Cars c ON c.carID = e.ccbeCar LEFT JOIN Clients cl ON cl.clID = c.carClient;

CREATE OR REPLACE VIEW callback_PerCar AS
  SELECT e.*, b.ccbGUID, b.ccbTitle, b.ccbDescription, b.ccbDocDate
  FROM CarCallbackEntry e INNER JOIN CarCallbacks b ON b.ccbID = e.ccbeCallback WHERE b.ccbActive IS NOT NULL;

CREATE OR REPLACE VIEW qualitycall_List AS
  SELECT q.*, mngName, IFNULL(qcrTitle, '') AS qcrTitle, qcrLevel
  FROM QualityControlCalls q LEFT JOIN Managers ON mngID = q.quacManager LEFT JOIN QualityCallResults ON qcrID = q.quacResult;

CREATE OR REPLACE VIEW postcontrol_Links AS
  SELECT c.*, p.wpsTitle, d.devcTitle, d.devcGroup, m.mngName, wh.whName
  FROM WorkPostControl c INNER JOIN WorkPost p ON p.wpsID = c.wpcPost LEFT JOIN DevisionCams d ON d.devcID = c.wpcCam
  LEFT JOIN Managers m ON m.mngID = c.wpcManager LEFT JOIN Devision v ON v.otdID = p.wpsDevision
  LEFT JOIN Warehouse wh ON wh.whID = v.otdWarehouse;

-- Workers checked in on today's time sheet and not yet out.
CREATE OR REPLACE VIEW tabel_workersonworks AS
  SELECT DISTINCT wtaManager FROM TabelAttendant WHERE wtaDate = CURDATE() AND wtaDateOut IS NULL AND wtaDiscarded = 0;

DELIMITER //

-- Norm-hour cost for an order: the contract's own rate, else the car class's rate at the
-- warehouse for the order type, else the warehouse's general rate.
CREATE OR REPLACE FUNCTION works_GetTimeCostByClass(contract INT, class INT, warehouse INT, nartype INT) RETURNS DOUBLE NOT DETERMINISTIC
  RETURN COALESCE((SELECT wcncCost FROM WorksTimeContractCosts WHERE wcncContract = contract AND wcncCost IS NOT NULL LIMIT 1),
    (SELECT wtcCost FROM WorksTimeCosts WHERE wtcClass = class AND wtcWarehouse = warehouse AND wtcType = nartype AND wtcMark = 0 LIMIT 1),
    (SELECT MAX(wtcCost) FROM WorksTimeCosts WHERE wtcClass IS NULL AND wtcWarehouse = warehouse AND wtcType = nartype AND wtcMark = 0), 0) //

CREATE OR REPLACE PROCEDURE work_ChangeFixedNormochasPrice(class INT, nartype INT, warehouse INT, cost DOUBLE)
BEGIN
  DELETE FROM WorksTimeCosts WHERE wtcClass = class AND wtcWarehouse = warehouse AND wtcType = nartype AND wtcMark = 0;
  IF cost IS NOT NULL AND cost > 0 THEN
    INSERT INTO WorksTimeCosts (wtcWarehouse, wtcType, wtcMark, wtcClass, wtcCost) VALUES (warehouse, nartype, 0, class, cost);
  END IF;
END //

-- A price below 0 removes the fixed price.
CREATE OR REPLACE PROCEDURE work_ChangeFixedPrice(work INT, nartype INT, class INT, warehouse INT, price DOUBLE)
BEGIN
  DELETE FROM WorksFixedPrices WHERE mwpWork = work AND mwpNaryadType = nartype AND mwpClass = class AND mwpWarehouse = warehouse;
  IF price >= 0 THEN
    INSERT INTO WorksFixedPrices (mwpWork, mwpNaryadType, mwpClass, mwpWarehouse, mwpPrice) VALUES (work, nartype, class, warehouse, price);
  END IF;
END //

-- Materials of the order's works that the client pays for and that were not issued from stores.
CREATE OR REPLACE PROCEDURE work_CheckNaryadMaterials(naryad INT)
  SELECT wnmName FROM WorkNaryadMaterials INNER JOIN WorkNaryadEntry ON wneID = wnmWork
  WHERE wneNaryad = naryad AND wneDiscarded IS NULL AND wnmClient = 0 AND wnmDevision > 0 AND wnmOutputed IS NULL //

-- The order's discounts, one row per discount and entry.
CREATE OR REPLACE PROCEDURE naryad_getdiscounts(naryad INT)
  SELECT * FROM WorkNaryadDiscounts LEFT JOIN WorkNaryadDiscountsEntrys ON wndeDiscount = wndID
  WHERE wndNaryad = naryad ORDER BY wndID //

-- Free bonus points of a card: its active records already in force.
CREATE OR REPLACE PROCEDURE card_GetFreeBonuses(card INT)
  SELECT IFNULL(SUM(cardioSum), 0) FROM CardsIO WHERE cardioCard = card AND cardioActive = 1 AND cardioActivate <= NOW() //

-- The bonus scheme in force for the division doing the order.
CREATE OR REPLACE PROCEDURE card_GetNaryadBonusScheme(naryad INT)
  SELECT g.* FROM CardSettingsGoods g INNER JOIN CardSettings s ON s.casID = g.casgSettings
  INNER JOIN WorkNaryad ON wknID = naryad INNER JOIN Devision ON otdID = wknWorkAt
  WHERE (s.casDevision = wknWorkAt OR s.casWarehouse = otdWarehouse OR (s.casDevision = 0 AND s.casWarehouse = 0))
    AND CURDATE() BETWEEN DATE(s.casBegin) AND DATE(s.casEnds) //

-- The last closed TO of the order's car before this order (date, TO name, months ago, run), or
-- the car's sale date when it had none.
CREATE OR REPLACE PROCEDURE work_GetPreviousTO(naryad INT)
  SELECT p.wknCompleted AS `date`, ExtractValue(p.wknEx, '/data/toname') AS `desc`,
    TIMESTAMPDIFF(DAY, p.wknCompleted, n.wknCreated) / 30.4 AS diff, p.wknCarRunned AS run,
    (SELECT MAX(o.ordCompleted) FROM Autos a INNER JOIN OrderEntry e ON e.oreGUID = a.autoSaleLink INNER JOIN Orders o ON o.ordID = e.oreOrder
      WHERE a.autoVIN = c.carVIN AND a.autoVIN <> '') AS saled
  FROM WorkNaryad n INNER JOIN Cars c ON c.carID = n.wknCar
  LEFT JOIN WorkNaryad p ON p.wknCar = n.wknCar AND p.wknID <> n.wknID AND p.wknType = 1
    AND p.wknCompleted IS NOT NULL AND p.wknDiscarded IS NULL AND p.wknCompleted < n.wknCreated
  WHERE n.wknID = naryad ORDER BY p.wknCompleted DESC LIMIT 1 //

-- Links a regulation work to a TO step; ank is the link's present state (1: none -> mandatory,
-- 2: mandatory -> optional, 0: optional -> none).
CREATE OR REPLACE PROCEDURE work_reglament_linktoTO(entry INT, tos INT, ank INT)
BEGIN
  IF ank = 1 THEN
    INSERT INTO WorkReglamentsLinks (wrtlEntry, wrtlTO, wrtlOptional) VALUES (entry, tos, 0);
  ELSEIF ank = 2 THEN
    UPDATE WorkReglamentsLinks SET wrtlOptional = 1 WHERE wrtlEntry = entry AND wrtlTO = tos;
  ELSE
    DELETE FROM WorkReglamentsLinks WHERE wrtlEntry = entry AND wrtlTO = tos;
  END IF;
END //

-- A new regulation material gets the good in every pack of its regulation.
CREATE OR REPLACE PROCEDURE reglament_materialling_startup(mat INT, good INT)
  INSERT INTO WorkReglamentMaterialsLinks (wmlMaterial, wmlPack, wmlCode, wmlCount)
  SELECT mat, wrpID, good, 1 FROM WorkReglamentMaterials INNER JOIN WorkReglamentTOEntry ON wreID = wrmEntry
  INNER JOIN WorkReglamentPacks ON wrpReglament = wreParent WHERE wrmID = mat //

-- A copy of a pack with its material links.
CREATE OR REPLACE PROCEDURE work_CreateTOPackCopy(pack INT)
BEGIN
  INSERT INTO WorkReglamentPacks (wrpReglament, wrpTitle, wrpComment, wrpActive, wrpWeb)
    SELECT wrpReglament, CONCAT(wrpTitle, ' (копия)'), wrpComment, wrpActive, wrpWeb FROM WorkReglamentPacks WHERE wrpID = pack;
  INSERT INTO WorkReglamentMaterialsLinks (wmlMaterial, wmlPack, wmlCode, wmlCount)
    SELECT wmlMaterial, LAST_INSERT_ID(), wmlCode, wmlCount FROM WorkReglamentMaterialsLinks WHERE wmlPack = pack;
END //

-- A copy of a regulation with its TO steps, its works and their TO links; the full copy also takes
-- the works' materials, the packs and the materials' goods in each pack. Returns the new regulation's ID.
CREATE OR REPLACE PROCEDURE work_ReglamentCopyFull(reg INT)
BEGIN
  CALL work_ReglamentCopyInt(reg, 1);
END //

CREATE OR REPLACE PROCEDURE work_ReglamentCopy(reg INT)
BEGIN
  CALL work_ReglamentCopyInt(reg, 0);
END //

CREATE OR REPLACE PROCEDURE work_ReglamentCopyInt(reg INT, full BOOLEAN)
BEGIN
  DECLARE nreg INT;
  INSERT INTO WorkReglament (wrgTitle, wrgDescription, wrgNaryadType, wrgActive, wrgEx)
    SELECT CONCAT(wrgTitle, ' (копия)'), wrgDescription, wrgNaryadType, wrgActive, wrgEx FROM WorkReglament WHERE wrgID = reg;
  SET nreg = LAST_INSERT_ID();
  CREATE TEMPORARY TABLE IF NOT EXISTS tmpRegMap (oldID INT, newID INT, kind INT);
  DELETE FROM tmpRegMap;
  INSERT INTO WorkReglamentTOs (wrtoReglament, wrtoName, wrtoDocName, wrtoMonths, wrtoRun, wrtoCost, wrtoNextTO, wrtoNextMonths, wrtoNextRunFrom, wrtoNextRunTo)
    SELECT nreg, wrtoName, wrtoDocName, wrtoMonths, wrtoRun, wrtoCost, wrtoID, wrtoNextMonths, wrtoNextRunFrom, wrtoNextRunTo
    FROM WorkReglamentTOs WHERE wrtoReglament = reg ORDER BY wrtoID;
  INSERT INTO tmpRegMap SELECT n.wrtoNextTO, n.wrtoID, 0 FROM WorkReglamentTOs n WHERE n.wrtoReglament = nreg;
  UPDATE WorkReglamentTOs n INNER JOIN WorkReglamentTOs o ON o.wrtoID = n.wrtoNextTO
    SET n.wrtoNextTO = IFNULL((SELECT newID FROM tmpRegMap WHERE kind = 0 AND oldID = o.wrtoNextTO), 0) WHERE n.wrtoReglament = nreg;
  INSERT INTO WorkReglamentTOEntry (wreParent, wreGroup, wreCode, wreTitle, wreTime, wreCount, wreMonths, wreOptinal)
    SELECT nreg, wreGroup, wreCode, CONCAT(wreTitle, CHAR(1), wreID), wreTime, wreCount, wreMonths, wreOptinal FROM WorkReglamentTOEntry WHERE wreParent = reg;
  INSERT INTO tmpRegMap SELECT SUBSTRING_INDEX(wreTitle, CHAR(1), -1), wreID, 1 FROM WorkReglamentTOEntry WHERE wreParent = nreg AND wreTitle LIKE CONCAT('%', CHAR(1), '%');
  UPDATE WorkReglamentTOEntry SET wreTitle = SUBSTRING_INDEX(wreTitle, CHAR(1), 1) WHERE wreParent = nreg;
  INSERT INTO WorkReglamentsLinks (wrtlEntry, wrtlTO, wrtlOptional)
    SELECT e.newID, t.newID, l.wrtlOptional FROM WorkReglamentsLinks l
    INNER JOIN tmpRegMap e ON e.kind = 1 AND e.oldID = l.wrtlEntry INNER JOIN tmpRegMap t ON t.kind = 0 AND t.oldID = l.wrtlTO;
  IF full THEN
    INSERT INTO WorkReglamentMaterials (wrmEntry, wrmTitle, wrmOptional)
      SELECT e.newID, CONCAT(m.wrmTitle, CHAR(1), m.wrmID), m.wrmOptional FROM WorkReglamentMaterials m INNER JOIN tmpRegMap e ON e.kind = 1 AND e.oldID = m.wrmEntry;
    INSERT INTO tmpRegMap SELECT SUBSTRING_INDEX(wrmTitle, CHAR(1), -1), wrmID, 2 FROM WorkReglamentMaterials WHERE wrmTitle LIKE CONCAT('%', CHAR(1), '%');
    UPDATE WorkReglamentMaterials SET wrmTitle = SUBSTRING_INDEX(wrmTitle, CHAR(1), 1) WHERE wrmTitle LIKE CONCAT('%', CHAR(1), '%');
    INSERT INTO WorkReglamentPacks (wrpReglament, wrpTitle, wrpComment, wrpActive, wrpWeb)
      SELECT nreg, CONCAT(wrpTitle, CHAR(1), wrpID), wrpComment, wrpActive, wrpWeb FROM WorkReglamentPacks WHERE wrpReglament = reg;
    INSERT INTO tmpRegMap SELECT SUBSTRING_INDEX(wrpTitle, CHAR(1), -1), wrpID, 3 FROM WorkReglamentPacks WHERE wrpReglament = nreg;
    UPDATE WorkReglamentPacks SET wrpTitle = SUBSTRING_INDEX(wrpTitle, CHAR(1), 1) WHERE wrpReglament = nreg;
    INSERT INTO WorkReglamentMaterialsLinks (wmlMaterial, wmlPack, wmlCode, wmlCount)
      SELECT m.newID, p.newID, l.wmlCode, l.wmlCount FROM WorkReglamentMaterialsLinks l
      INNER JOIN tmpRegMap m ON m.kind = 2 AND m.oldID = l.wmlMaterial INNER JOIN tmpRegMap p ON p.kind = 3 AND p.oldID = l.wmlPack;
  END IF;
  DROP TEMPORARY TABLE tmpRegMap;
  SELECT nreg;
END //

-- Puts a work into a group or takes it out; returns whether it is in the group now.
CREATE OR REPLACE PROCEDURE works_swithgroupentry(grp INT, work INT)
BEGIN
  IF EXISTS (SELECT 1 FROM WorkGroupsEntry WHERE wrgeGroup = grp AND wrgeWork = work) THEN
    DELETE FROM WorkGroupsEntry WHERE wrgeGroup = grp AND wrgeWork = work;
    SELECT 0;
  ELSE
    INSERT INTO WorkGroupsEntry (wrgeGroup, wrgeWork) VALUES (grp, work);
    SELECT 1;
  END IF;
END //

-- Links recall entries to the cars of the register by VIN.
CREATE OR REPLACE PROCEDURE callbacks_MakeLinks()
  UPDATE CarCallbackEntry SET ccbeCar = (SELECT MIN(carID) FROM Cars WHERE carVIN = ccbeVIN) WHERE ccbeCar IS NULL //

-- Open orders of the stores' division with materials to issue.
CREATE OR REPLACE PROCEDURE narayd_WareoutList(devision INT)
  SELECT DISTINCT wknID, IFNULL(carGosNumber, '') AS carGosNumber, IFNULL(carVIN, '') AS carVIN, IFNULL(cmkTitle, '') AS cmkTitle, IFNULL(cmdTitle, '') AS cmdTitle
  FROM WorkNaryad INNER JOIN WorkNaryadEntry ON wneNaryad = wknID INNER JOIN WorkNaryadMaterials ON wnmWork = wneID
  LEFT JOIN Cars ON carID = wknCar LEFT JOIN CarModels ON cmdID = carModel LEFT JOIN CarMarks ON cmkID = cmdMark
  WHERE wknCompleted IS NULL AND wknDiscarded IS NULL AND wnmClient = 0 AND wneDiscarded IS NULL
    AND wnmDevision IN (SELECT otdID FROM Devision WHERE otdWarehouse = (SELECT otdWarehouse FROM Devision WHERE otdID = devision))
  ORDER BY wknID //

-- Materials of an order to collect, collected and issued.
CREATE OR REPLACE PROCEDURE naryad_WareOutStat(naryad INT)
  SELECT IFNULL(SUM(wnmCollected = 0), 0) AS queue, IFNULL(SUM(wnmCollected = 1 AND wnmOutputed IS NULL), 0) AS collected, IFNULL(SUM(wnmOutputed IS NOT NULL), 0) AS outed
  FROM naryad_WareOutMaterials WHERE wneNaryad = naryad //

-- Stock of a good in the divisions of the order's warehouse: on hand, in transit, reserved and free.
CREATE OR REPLACE PROCEDURE good_endsneib(good INT, devision INT, workat INT)
  SELECT otdID, otdName, IFNULL(wicCount, 0) AS wicCount,
    IFNULL((SELECT SUM(wteCount) FROM shop_WareTransit WHERE wteGood = good AND wteDevision = otdID), 0) AS wteCount,
    IFNULL((SELECT SUM(wresCount) FROM WareReserve WHERE wresDevision = otdID AND wresClosed IS NULL AND wresDirectLink IN
      (SELECT wnmGUID FROM WorkNaryadMaterials WHERE wnmCode = good)), 0) AS wresCount,
    IFNULL(wicCount, 0) - IFNULL((SELECT SUM(wresCount) FROM WareReserve WHERE wresDevision = otdID AND wresClosed IS NULL AND wresDirectLink IN
      (SELECT wnmGUID FROM WorkNaryadMaterials WHERE wnmCode = good)), 0) AS free
  FROM Devision LEFT JOIN shop_GoodEnds ON wicDevision = otdID AND wicGood = good
  WHERE otdActive = 1 AND otdWarehouse = (SELECT otdWarehouse FROM Devision WHERE otdID = workat) AND (otdID = devision OR wicCount > 0) //

-- Stock goods an order needs beyond what its stores hold (bought-in and warranty parts are no stock).
CREATE OR REPLACE PROCEDURE work_NaryadGoodsEndsCheck(naryad INT)
  SELECT tvCode, tvName, otdName, SUM(wnmCount) AS `count`, IFNULL(MAX(wicCount), 0) AS ends
  FROM WorkNaryadMaterials INNER JOIN WorkNaryadEntry ON wneID = wnmWork INNER JOIN Goods ON tvCode = wnmCode AND IFNULL(tvGoodType, 0) = 0
  INNER JOIN Devision ON otdID = wnmDevision LEFT JOIN shop_GoodEnds ON wicGood = wnmCode AND wicDevision = wnmDevision
  WHERE wneNaryad = naryad AND wneDiscarded IS NULL AND wnmClient = 0 AND wnmOutputed IS NULL
  GROUP BY tvCode, tvName, otdName, wnmDevision HAVING SUM(wnmCount) > IFNULL(MAX(wicCount), 0) //

-- Output of the workers in a month: time of works done, time of works still open.
CREATE OR REPLACE PROCEDURE works_Monitor(y INT, m INT)
  SELECT mngID, IFNULL(whName, '') AS whName, mngName, mngDolgn,
    SUM(IF(wneEnds IS NULL, wneTime * wneCount * wnwPart / 100, 0)) AS curTime,
    SUM(IF(wneEnds IS NOT NULL, wneTime * wneCount * wnwPart / 100, 0)) AS compTime
  FROM WorkNaryadWorkers INNER JOIN WorkNaryadEntry ON wneID = wnwEntry INNER JOIN Managers ON mngID = wnwWorker
  LEFT JOIN Devision ON otdID = mngOtdel LEFT JOIN Warehouse ON whID = otdWarehouse
  WHERE wneDiscarded IS NULL AND wneBegin IS NOT NULL AND YEAR(IFNULL(wneEnds, wneBegin)) = y AND MONTH(IFNULL(wneEnds, wneBegin)) = m
  GROUP BY mngID, whName, mngName, mngDolgn ORDER BY mngName //

-- A worker's done time per day of the month (date: day number).
CREATE OR REPLACE PROCEDURE works_MonitorGraph(y INT, m INT, manager INT)
  SELECT SUM(wneTime * wneCount * wnwPart / 100) AS `time`, DAY(wneEnds) AS `date`
  FROM WorkNaryadWorkers INNER JOIN WorkNaryadEntry ON wneID = wnwEntry
  WHERE wnwWorker = manager AND wneDiscarded IS NULL AND YEAR(wneEnds) = y AND MONTH(wneEnds) = m
  GROUP BY DAY(wneEnds) ORDER BY DAY(wneEnds) //

-- Quality result of the order a control task is about: points (1..5) and success (1/0).
CREATE OR REPLACE PROCEDURE qualitycall_byworksresult(task INT)
  SELECT IF(qbwWorksIsGood = 2 OR qbwServiceIsGood = 2, 2, 5) AS points, IF(qbwWorksIsGood = 2 OR qbwServiceIsGood = 2, 0, 1) AS success
  FROM QualityByWorks INNER JOIN Tasks ON tskGUID = qbwTask WHERE tskID = task //

-- The working hours of master login on day d, which the planner leaves ungreyed: his division's and
-- his own entries of type 0 (work), dated for the day or weekly (wrtWeek 1 even, 2 odd weeks).
CREATE OR REPLACE PROCEDURE shop_GetWorkTime(dev INT, d DATETIME, login VARCHAR(128))
  SELECT wrtBegin, wrtEnds FROM WorkTime
  WHERE wrtActive = 1 AND wrtType = 0
    AND (wrtScope = 0 AND wrtPost = dev OR wrtScope = 1 AND wrtPost = (SELECT MIN(mngID) FROM Managers WHERE mngUID = login))
    AND (DATE(wrtDate) = DATE(d) OR wrtDate IS NULL AND wrtWeekDay = WEEKDAY(d) + 1 AND (wrtWeek = 0 OR wrtWeek = 1 + WEEK(d, 3) % 2)) //

DELIMITER ;
