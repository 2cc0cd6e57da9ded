-- Seed of 004_soldarodirectorder: the administrators' group (90_seed.sql) gets the special-order
-- rights, both catalogues (2 other vendors, 100 Autopiter) and the journal at its widest level.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<direct_access>True</direct_access><direct_neworder>True</direct_neworder><direct_settings>True</direct_settings><direct_delete>True</direct_delete><direct_stop>True</direct_stop><direct_showvendor>True</direct_showvendor><direct_changeprice>True</direct_changeprice><direct_allowchangecontract>True</direct_allowchangecontract><direct_moneydelete>True</direct_moneydelete><direct_viewwareprice>True</direct_viewwareprice><direct_droptocont>True</direct_droptocont><direct_ven2>True</direct_ven2><direct_ven100>True</direct_ven100><direct_invven2>True</direct_invven2><direct_invven100>True</direct_invven100></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<direct_access>%';
-- The shop's right to the receipt of ordered goods (document type 10).
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<wh_doc_10>True</wh_doc_10></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<wh_doc_10>%';
-- The system good a special order's line is sold as (good type 24, GoodDirectOrder).
INSERT INTO Goods (tvCode, tvArt, tvName, tvGoodType) SELECT 500019, '', 'Товар под заказ', 24 FROM DUAL
  WHERE NOT EXISTS (SELECT 1 FROM Goods WHERE tvCode = 500019);
-- The sale's goods browser "Товары под заказ" (BrowseDirect).
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<good_browse_direct_order_browser>True</good_browse_direct_order_browser></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<good_browse_direct_order_browser>%';
