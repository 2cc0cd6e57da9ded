-- Seed of 012_soldarodocuments: the administrators' group gets the documents rights (the journal
-- shows only the types a login may create), and role 1 (administrator) belongs to the role groups
-- that the staffing schedule (2) and the call-in (8) check division access by. Adds only what is missing.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>',
  '<docf_full>True</docf_full><docf_anydate>True</docf_anydate><docf25_showstavka>True</docf25_showstavka><docf_create_0>True</docf_create_0><docf_create_1>True</docf_create_1><docf_create_20>True</docf_create_20><docf_create_21>True</docf_create_21><docf_create_22>True</docf_create_22><docf_create_23>True</docf_create_23><docf_create_24>True</docf_create_24><docf_create_25>True</docf_create_25></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<docf_full>%';
INSERT IGNORE INTO ManagerRolesGroups (mrgID, mrgTitle, mrgSystem) VALUES (2, 'Штатное расписание', 1), (8, 'Вызов с выходного', 1);
INSERT INTO ManagerRolesGroupsEntry (mgeGroup, mgeRole)
  SELECT g, 1 FROM (SELECT 2 AS g UNION SELECT 8) x WHERE NOT EXISTS (SELECT 1 FROM ManagerRolesGroupsEntry WHERE mgeGroup = g AND mgeRole = 1);
