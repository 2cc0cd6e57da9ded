-- The administrators' group (90_seed.sql) holds the online store's rights and the catalogue browser's.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<web_manage>True</web_manage><webj_access>True</webj_access><web_pricedic>True</web_pricedic><good_browse_laximo>True</good_browse_laximo></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<webj_access>%';
