-- The administrators' group holds the rights of the reports (013), so their ribbon entries show.
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<rep_export_acc>True</rep_export_acc><rep_manage>True</rep_manage><rep_ocenca_smao>True</rep_ocenca_smao><rep_ocenca_resstr>True</rep_ocenca_resstr><rep_ocenca_queue>True</rep_ocenca_queue><rep_as_worksperworker>True</rep_as_worksperworker><rep_as_oborotpergoottype>True</rep_as_oborotpergoottype><rep_credit_perdevision>True</rep_credit_perdevision><rep_credit_perbank>True</rep_credit_perbank><rep_credit_perman>True</rep_credit_perman><rep_contract_state_paygraph>True</rep_contract_state_paygraph></data>')
WHERE secID = 1 AND secDefinition NOT LIKE '%<rep_export_acc>%';
