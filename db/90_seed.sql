-- Seed: the administrator login admin/admin (a MariaDB user) with its Managers row, present on
-- today's time sheet, a division and warehouse bound to this workstation (@workstation, set by
-- start-db.sh), and a security group holding the pos connectors' rights. Its role (1, administrator)
-- is in role group 1, by which the cash-desk lists check division access. Adds only what is missing.
USE de;
CREATE USER IF NOT EXISTS 'admin'@'%' IDENTIFIED BY 'admin';
GRANT ALL PRIVILEGES ON de.* TO 'admin'@'%';
GRANT ALL PRIVILEGES ON outvoice.* TO 'admin'@'%';
GRANT ALL PRIVILEGES ON phonebase.* TO 'admin'@'%';

INSERT IGNORE INTO SecurityGroups (secID, secTitle, secSystem, secDefinition) VALUES (1, 'Администраторы', 1,
  '<data><security_connections>True</security_connections><security_manage>True</security_manage><security_users>True</security_users><security_changerole>True</security_changerole><security_createuser>True</security_createuser><security_locktimeout>False</security_locktimeout><security_dbregistrate>True</security_dbregistrate><security_nopassstore>True</security_nopassstore><security_showcurrentpass>True</security_showcurrentpass><susr_db>True</susr_db><susr_primary>True</susr_primary><susr_rights>True</susr_rights><susr_roles>True</susr_roles><susr_zpadm>True</susr_zpadm><susr_zp>True</susr_zp><susr_zpyulsun>True</susr_zpyulsun><susr_mail>True</susr_mail><susr_tabel>True</susr_tabel><susr_photo>True</susr_photo><susr_documents>True</susr_documents><role_dic>True</role_dic><role_dicgroups>True</role_dicgroups><fin_manageperiod>True</fin_manageperiod><fin_close>True</fin_close><fin_lock>True</fin_lock><dds_manage>True</dds_manage><dds_mnggroups>True</dds_mnggroups><dds_monacc>True</dds_monacc><bon_settings>True</bon_settings><bon_cards>True</bon_cards><bon_access>True</bon_access><bon_operlavel>True</bon_operlavel><bon_opsunaccept>True</bon_opsunaccept><bon_delete>True</bon_delete><mon_manage>True</mon_manage><radio_manage>True</radio_manage><autosalon_access>True</autosalon_access><sh_orgsdic>True</sh_orgsdic><main_settings>True</main_settings></data>');
INSERT IGNORE INTO Towns (townID, townTitle) VALUES (1, 'Город');
INSERT IGNORE INTO Warehouse (whID, whName, whShotName, whTown) VALUES (1, 'Основной склад', 'ОС', 1);
INSERT IGNORE INTO Devision (otdID, otdName, otdWarehouse, otdHasCash) VALUES (1, 'Основное подразделение', 1, 1);
INSERT IGNORE INTO DevisionManagersRoles (dmrID, dmrTitle) VALUES (1, 'Администратор');
-- Its position (mngEx data/dolgn, as frmManager saves it) is read as a string, e.g. by the workshop's issue of materials.
INSERT IGNORE INTO Managers (mngID, mngUID, mngName, mngFullName, mngOtdel, mngRights, mngIsWorker, mngDolgn, mngEx) VALUES (1, 'admin', 'Администратор', 'Администратор', 1, 1, 1,
  'Администратор', '<data><dolgn>Администратор</dolgn></data>');
INSERT INTO DevisionManagers (devmDeivision, devmManager, devmRole, devmBegins, devmEnds)
  SELECT 1, 'admin', 1, '2000-01-01', '2100-01-01' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM DevisionManagers WHERE devmManager = 'admin' AND devmDeivision = 1);
INSERT IGNORE INTO ManagerRolesGroups (mrgID, mrgTitle, mrgSystem) VALUES (1, 'Кассовые операции', 1);
INSERT INTO ManagerRolesGroupsEntry (mgeGroup, mgeRole)
  SELECT 1, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM ManagerRolesGroupsEntry WHERE mgeGroup = 1 AND mgeRole = 1);
INSERT IGNORE INTO DevisionDevices (devID, devName, devDevision, devKKM, devEquaring) VALUES (@workstation, @workstation, 1, 1, '127.0.0.1:9310/pos1'),
  (SUBSTRING_INDEX(@workstation, '.', 1), @workstation, 1, 1, '127.0.0.1:9310/pos1');
INSERT INTO TabelAttendant (wtaManager, wtaDevision, wtaDate, wtaTimeIn)
  SELECT 1, 1, CURDATE(), CURTIME() FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM TabelAttendant WHERE wtaManager = 1 AND wtaDate = CURDATE());
INSERT IGNORE INTO Settings (setID, setSpace, setName, setnValue) VALUES (4, 'main', '', 0), (5, 'main', '', 0);
-- The car handbooks that no window fills: fuels and gearboxes (the car registration's lists), each led by its row 0, "not set"
-- (a new car's Fuel/KPP, which frmConvertToCar refuses).
SET STATEMENT sql_mode = 'MSSQL,NO_BACKSLASH_ESCAPES,NO_AUTO_VALUE_ON_ZERO' FOR
  INSERT IGNORE INTO CarFuel (cafID, cafTitle) VALUES (0, 'не указано'), (1, 'Бензин'), (2, 'Дизель'), (3, 'Газ'), (4, 'Электричество');
SET STATEMENT sql_mode = 'MSSQL,NO_BACKSLASH_ESCAPES,NO_AUTO_VALUE_ON_ZERO' FOR
  INSERT IGNORE INTO CarKPP (cakID, cakTitle) VALUES (0, 'не указано'), (1, 'Механическая'), (2, 'Автоматическая'), (3, 'Роботизированная'), (4, 'Вариатор');
-- The default car scheme (1) that a model and a work order start with (CarModels, WorkNaryad); its picture is the content
-- stand-in's (stubs/ContentServer, drawn when first asked).
INSERT IGNORE INTO CarSchemes (cshID, cshGUID, cshTitle, cshActive, cshAuthor) VALUES (1, '6d1f0c2e-3b4a-4c5d-8e9f-0a1b2c3d4e5f', 'Легковой автомобиль', 1, 'admin');
-- Class 0, which a model has until a class is matched or given (CarModels, ModelSelect's "не определен"); the model list joins it.
SET STATEMENT sql_mode = 'MSSQL,NO_BACKSLASH_ESCAPES,NO_AUTO_VALUE_ON_ZERO' FOR
  INSERT IGNORE INTO CarClass (cclID, cclTitle) VALUES (0, 'не определен');
