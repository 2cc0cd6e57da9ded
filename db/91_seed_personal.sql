-- The personnel part's (005) rights for the seeded administrators' group (90_seed.sql), each at its
-- widest value, the document types of 012 included (persdoc_create<ID>). Adds them once.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<pers_access>True</pers_access><zp_foundsmanage>True</zp_foundsmanage><zp_cortypes>True</zp_cortypes><pers_zp_settings>True</pers_zp_settings><zp_decalc>True</zp_decalc><zp_outany>True</zp_outany><zp_nachisl>True</zp_nachisl><zp_journal>True</zp_journal><zp_vedomost>True</zp_vedomost><zp_veddepth>full</zp_veddepth><zp_vedomostsimple>all</zp_vedomostsimple><zp_avanslen>any</zp_avanslen><zp_avanskarman>True</zp_avanskarman><zp_getavans>any</zp_getavans><zp_correctsecured>True</zp_correctsecured><tabel_access>True</tabel_access><tabel_override>True</tabel_override><tabel_scope>all</tabel_scope><tabel_depth>all</tabel_depth><table_editattdata>True</table_editattdata><att_moremanaged>True</att_moremanaged><att_mamage>True</att_mamage><zp_cansetglobal>True</zp_cansetglobal><zp_devcalc_1>full</zp_devcalc_1><persdoc_create0>True</persdoc_create0><persdoc_create1>True</persdoc_create1><persdoc_create20>True</persdoc_create20><persdoc_create21>True</persdoc_create21><persdoc_create22>True</persdoc_create22><persdoc_create23>True</persdoc_create23><persdoc_create24>True</persdoc_create24><persdoc_create25>True</persdoc_create25></data>')
WHERE secID = 1 AND secDefinition NOT LIKE '%<pers_access>%';
-- The part's own cash movement types (advance 90, transfer into the payroll fund 91) are granted by
-- the shop's cashex_<ID> rights.
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<cashex_90>True</cashex_90><cashex_91>True</cashex_91></data>')
WHERE secID = 1 AND secDefinition NOT LIKE '%<cashex_90>%';
-- The cash movement types the part's own types write (advance 52, transfer into the payroll fund 53),
-- so that the shop's cash journal lists those movements and opens them in their own editor (outtHandler).
INSERT INTO CashOutputsType (outtID, outtTitle, outtIO, outtReal, outtHandler) SELECT 52, 'Аванс', 1, 1, 90 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CashOutputsType WHERE outtID = 52);
INSERT INTO CashOutputsType (outtID, outtTitle, outtIO, outtReal, outtHandler) SELECT 53, 'Передача в фонд заработной платы', 1, 1, 91 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM CashOutputsType WHERE outtID = 53);
-- Correction kind 0, the kind a new correction (and an advance) has until another is picked; the correction
-- window (frmZPCorrect) lists it first and saves the kind it shows.
SET STATEMENT sql_mode = 'MSSQL,NO_BACKSLASH_ESCAPES,NO_AUTO_VALUE_ON_ZERO' FOR
  INSERT IGNORE INTO FinanceZPCorrectType (zpctID, zpctTitle) VALUES (0, 'не указан');
