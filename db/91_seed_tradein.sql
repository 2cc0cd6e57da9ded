-- Seed of 008_soldarotradein: the administrators' group (90_seed.sql) gets the trade-in rights, all
-- warehouses' cars in scope, and the shop's rights to this part's document, journal, picker, discount,
-- sale document and used-car contract. Adds only what is missing.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<tin_vzach>True</tin_vzach><tin_vikup>True</tin_vikup><tin_vcredit>True</tin_vcredit><tin_scope>all</tin_scope><tin_catex>True</tin_catex><tin_catlowprice>True</tin_catlowprice><tin_editpics>True</tin_editpics><tin_unware>True</tin_unware><tin_showinorder>True</tin_showinorder><wh_doc_300>True</wh_doc_300><ware_journal_tradein>True</ware_journal_tradein><good_browse_tradein>True</good_browse_tradein><ord_disc300>True</ord_disc300><doc_acccess_37>create</doc_acccess_37><contract_141>Create</contract_141><contbalance_141>True</contbalance_141><cont_close_141>True</cont_close_141></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<tin_vzach>%';
-- The goods the trade-in lines carry: the car (type 31, GoodTradeIn) and its commission (type 32).
INSERT IGNORE INTO Goods (tvCode, tvArt, tvName, tvGoodType) VALUES (500029, '', 'Автомобиль Trade-In', 31), (500030, '', 'Комиссия Trade-in', 32);
-- The role whose holders the trade-in settings offer as recipients of sale messages.
INSERT IGNORE INTO DevisionManagersRoles (dmrID, dmrTitle) VALUES (39, 'Руководитель отдела Trade-In');
-- The trade-in cars' characteristics (scope 140) that their card lists: one chosen from a list, one typed.
INSERT INTO AutoSettingsGroup (asgTitle, asgScope) SELECT 'Состояние', 140 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM AutoSettingsGroup WHERE asgScope = 140);
INSERT INTO AutoSettingsParams (aspGroup, aspTitle, aspPosition, aspEx)
  SELECT asgID, p.t, p.n, p.x FROM AutoSettingsGroup,
    (SELECT 'Кузов' t, 1 n, CONCAT('<data><values>хорошее', CHAR(13, 10 USING utf8mb4), 'среднее', CHAR(13, 10 USING utf8mb4), 'требует ремонта</values></data>') x
     UNION ALL SELECT 'Комплектность', 2, '<data />') p
  WHERE asgScope = 140 AND asgTitle = 'Состояние' AND NOT EXISTS (SELECT 1 FROM AutoSettingsParams WHERE aspGroup = asgID);
