-- Tables that 012_soldarodocuments' document types write: the work-time entries their acceptance
-- adds (006's WorkTime), the entry kinds, and the role groups that division access is checked by.
USE de;

-- wrtScope 0: wrtPost is a division, 1: an employee; wrtDate NULL with wrtWeekDay: the weekly
-- schedule; wrtType = WorkTimeTypes.wttID; wrtSource 1 with wrtLink: made by a document.
CREATE TABLE IF NOT EXISTS WorkTime (
  wrtID INT AUTO_INCREMENT PRIMARY KEY,
  wrtGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wrtScope INT NOT NULL DEFAULT 0,
  wrtPost INT NOT NULL DEFAULT 0,
  wrtDate DATETIME NULL,
  wrtWeekDay INT NULL,
  wrtBegin TIME NULL,
  wrtEnds TIME NULL,
  wrtWeek INT NOT NULL DEFAULT 0,
  wrtAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  wrtCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  wrtType INT NOT NULL DEFAULT 0,
  wrtActive BOOLEAN NOT NULL DEFAULT 1,
  wrtUnActiveReason VARCHAR(255) NOT NULL DEFAULT '',
  wrtSource INT NOT NULL DEFAULT 0,
  wrtLink CHAR(36) NULL,
  KEY (wrtPost, wrtDate), KEY (wrtLink));

CREATE TABLE IF NOT EXISTS WorkTimeTypes (
  wttID INT NOT NULL PRIMARY KEY,
  wttTitle VARCHAR(255) NOT NULL DEFAULT '',
  wttShort VARCHAR(16) NOT NULL DEFAULT '');
INSERT IGNORE INTO WorkTimeTypes (wttID, wttTitle, wttShort) VALUES
  (0, 'Рабочее время', 'Р'), (1, 'Отгул', 'ОГ'), (2, 'Отпуск', 'ОТ'), (3, 'Выходной', 'В'), (4, 'Командировка', 'К');

CREATE TABLE IF NOT EXISTS ManagerRolesGroups (
  mrgID INT AUTO_INCREMENT PRIMARY KEY,
  mrgGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  mrgTitle VARCHAR(255) NOT NULL DEFAULT '',
  mrgActive BOOLEAN NOT NULL DEFAULT 1,
  mrgSystem BOOLEAN NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS ManagerRolesGroupsEntry (
  mgeID INT AUTO_INCREMENT PRIMARY KEY,
  mgeGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  mgeGroup INT NOT NULL,
  mgeRole INT NOT NULL,
  KEY (mgeGroup));
