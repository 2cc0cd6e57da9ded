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
