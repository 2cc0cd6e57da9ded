-- The bonus card operations' rights (bon_cop<type>: 0 top-up, 1 debit, 2 top-up with money, 3 change)
-- for the seeded administrators' group (90_seed.sql). Adds them once.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<bon_cop0>True</bon_cop0><bon_cop1>True</bon_cop1><bon_cop2>True</bon_cop2><bon_cop3>True</bon_cop3></data>')
WHERE secID = 1 AND secDefinition NOT LIKE '%<bon_cop0>%';
-- The parameters of the cards' RFM segmentation (frmSegSettings edits their four thresholds).
INSERT IGNORE INTO CardSettingsSegment (cssID, cssParamName) VALUES (1, 'Давность покупки, дней'), (2, 'Частота покупок'), (3, 'Сумма покупок, руб.');
-- The right to the vendor return with a correcting invoice (document type 15, made by closing a receipt check packet).
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<wh_doc_15>True</wh_doc_15></data>')
WHERE secID = 1 AND secDefinition NOT LIKE '%<wh_doc_15>%';
