-- The warehouse part's (009) rights for the seeded administrators' group (90_seed.sql): each right
-- its widest value, and its internal move document (2000). Adds them once.
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<wms_queue_in>all</wms_queue_in><wms_queue_out>all</wms_queue_out><wms_queue_state>True</wms_queue_state><wms_queue_collect>True</wms_queue_collect><wms_directdiscard>True</wms_directdiscard><wms_qflags>True</wms_qflags><wms_return>True</wms_return><wms_allowmultiply>True</wms_allowmultiply><wms_mngtransp>True</wms_mngtransp><wms_track_create>True</wms_track_create><wms_track_journallevel>all</wms_track_journallevel><wh_doc_2000>True</wh_doc_2000></data>')
WHERE secID = 1 AND secDefinition NOT LIKE '%<wms_queue_in>%';
-- A driver for the loading dialog (frmLoadingComplete lists employees whose position starts with "водитель").
INSERT INTO Managers (mngUID, mngName, mngFullName, mngDolgn, mngEx, mngOtdel)
  SELECT 'driver', 'Водитель', 'Водитель', 'Водитель', '<data><dolgn>Водитель</dolgn></data>', 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Managers WHERE mngUID = 'driver');
