-- Views and routines of 005_soldaropersonal, written from what their callers pass and read.
USE de;

-- An accrual with its sums: entries in/out, corrections up and down, advances (the pre-payout
-- corrections, stored negative, shown positive) and the balance before advances.
CREATE OR REPLACE VIEW finance_ZPVedomost AS
  SELECT zfxID, zfxPeriod, perID, perYear, perMonth, perLocked, whID, whName, otdID, otdName, mngID, mngFullName,
    NULLIF(mngDolgn, '') AS dolgn, zfxOutputed, zfxOutputUser,
    IFNULL((SELECT SUM(zpfSumIn) FROM FinanceZPFixedEntry WHERE zpfFix = zfxID), 0) AS sumIn,
    IFNULL((SELECT SUM(zpfSumOut) FROM FinanceZPFixedEntry WHERE zpfFix = zfxID), 0) AS sumOut,
    IFNULL((SELECT SUM(zpcSum) FROM FinanceZPCorrect WHERE zpcFix = zfxID AND zpcIsPreout = 0 AND zpcSum > 0), 0) AS corIn,
    IFNULL((SELECT -SUM(zpcSum) FROM FinanceZPCorrect WHERE zpcFix = zfxID AND zpcIsPreout = 0 AND zpcSum < 0), 0) AS corOut,
    IFNULL((SELECT -SUM(zpcSum) FROM FinanceZPCorrect WHERE zpcFix = zfxID AND zpcIsPreout = 1), 0) AS avance,
    IFNULL((SELECT SUM(zpfPaySumm) FROM FinanceZPFixedEntry WHERE zpfFix = zfxID), 0)
      + IFNULL((SELECT SUM(zpcSum) FROM FinanceZPCorrect WHERE zpcFix = zfxID AND zpcIsPreout = 0), 0) AS balance
  FROM FinanceZPFixed
  INNER JOIN FinancePeriod ON perID = zfxPeriod
  INNER JOIN Managers ON mngID = zfxManager
  INNER JOIN Devision ON otdID = zfxDevision
  INNER JOIN Warehouse ON whID = otdWarehouse;

CREATE OR REPLACE VIEW finance_JournalZPPeriods AS
  SELECT perID, perYear, perMonth, SUM(sumIn) AS sumIn, SUM(sumOut) AS sumOut FROM finance_ZPVedomost GROUP BY perID, perYear, perMonth;

CREATE OR REPLACE VIEW finance_JournalZPPoints AS
  SELECT zfxPeriod, whID, whName, SUM(sumIn) AS sumIn, SUM(sumOut) AS sumOut FROM finance_ZPVedomost GROUP BY zfxPeriod, whID, whName;

CREATE OR REPLACE VIEW finance_JournalZPDevisions AS
  SELECT perID, whID, otdID, otdName, SUM(sumIn) AS sumIn, SUM(sumOut) AS sumOut FROM finance_ZPVedomost GROUP BY perID, whID, otdID, otdName;

CREATE OR REPLACE VIEW finance_JournalZPManagers AS
  SELECT perID, otdID AS zpsDevision, mngID, mngFullName, dolgn, SUM(sumIn) AS sumIn, SUM(sumOut) AS sumOut
  FROM finance_ZPVedomost GROUP BY perID, otdID, mngID, mngFullName, dolgn;

CREATE OR REPLACE VIEW personal_Periods AS
  SELECT perID, perYear, perMonth, perBegin, perEnd, perClosed, perLocked FROM FinancePeriod;

CREATE OR REPLACE VIEW personal_vacancy AS
  SELECT PersonalVacancy.*, otdName, IFNULL(whName, '') AS whName, IFNULL(mngName, vacAuthor) AS mngName FROM PersonalVacancy
  LEFT OUTER JOIN Devision ON otdID = vacDevision
  LEFT OUTER JOIN Warehouse ON whID = otdWarehouse
  LEFT OUTER JOIN Managers ON mngUID = vacAuthor;

CREATE OR REPLACE VIEW zp_founds AS
  SELECT FinanceZP.*, IFNULL(mngName, zpsAuthor) AS mngName, otdName, whName FROM FinanceZP
  LEFT OUTER JOIN Managers ON mngUID = zpsAuthor
  LEFT OUTER JOIN Devision ON otdID = zpsDevision
  LEFT OUTER JOIN Warehouse ON whID = otdWarehouse;

DELIMITER //

-- What an accrual pays out: its entries and all its corrections (advances already deducted).
CREATE OR REPLACE FUNCTION finance_getfixedsumm(fix INT) RETURNS DOUBLE NOT DETERMINISTIC
  RETURN IFNULL((SELECT SUM(zpfPaySumm) FROM FinanceZPFixedEntry WHERE zpfFix = fix), 0)
    + IFNULL((SELECT SUM(zpcSum) FROM FinanceZPCorrect WHERE zpcFix = fix), 0) //

-- The accrual of an employee for a period.
CREATE OR REPLACE FUNCTION zps_GetFix(man INT, per INT) RETURNS INT NOT DETERMINISTIC
  RETURN (SELECT MIN(zfxID) FROM FinanceZPFixed WHERE zfxManager = man AND zfxPeriod = per) //

-- An advance (alimony paid by the bank): a pre-payout correction of sum, the bank document's sum
-- (an outgoing payment, so negative), on the employee's accrual for the period holding the date per,
-- the accrual made if missing.
CREATE OR REPLACE PROCEDURE zp_addavance(man INT, per DATETIME, sum DOUBLE, `desc` VARCHAR(1000), link VARCHAR(64), `lock` BOOLEAN)
BEGIN
  DECLARE p INT DEFAULT (SELECT MIN(perID) FROM FinancePeriod WHERE per BETWEEN perBegin AND perEnd);
  IF p IS NULL THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Нет финансового периода на дату аванса';
  END IF;
  INSERT INTO FinanceZPFixed (zfxPeriod, zfxDevision, zfxManager)
    SELECT p, mngOtdel, mngID FROM Managers WHERE mngID = man AND zps_GetFix(man, p) IS NULL;
  INSERT INTO FinanceZPCorrect (zpcFix, zpcComment, zpcSum, zpcLocked, zpcIsPreout, zpcLink)
    VALUES (zps_GetFix(man, p), IFNULL(`desc`, ''), sum, IFNULL(`lock`, 0), 1, link);
END //

DELIMITER ;
