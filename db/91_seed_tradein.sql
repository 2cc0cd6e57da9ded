-- Seed of 008_soldarotradein: the administrators' group (90_seed.sql) gets the trade-in rights, all
-- warehouses' cars in scope. Adds only what is missing.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<tin_vzach>True</tin_vzach><tin_vikup>True</tin_vikup><tin_vcredit>True</tin_vcredit><tin_scope>all</tin_scope><tin_catex>True</tin_catex><tin_catlowprice>True</tin_catlowprice><tin_editpics>True</tin_editpics><tin_unware>True</tin_unware><tin_showinorder>True</tin_showinorder></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<tin_vzach>%';
-- The goods the trade-in lines carry: the car (type 31, GoodTradeIn) and its commission (type 32).
INSERT IGNORE INTO Goods (tvCode, tvArt, tvName, tvGoodType) VALUES (500029, '', 'Автомобиль Trade-In', 31), (500030, '', 'Комиссия Trade-in', 32);
-- The role whose holders the trade-in settings offer as recipients of sale messages.
INSERT IGNORE INTO DevisionManagersRoles (dmrID, dmrTitle) VALUES (39, 'Руководитель отдела Trade-In');
