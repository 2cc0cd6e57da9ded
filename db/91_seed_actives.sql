-- The assets part's (001) rights for the seeded administrators' group (90_seed.sql): the journal
-- at its widest level, the "forbid" rights off, and the one device type (13) visible, creatable,
-- receivable and droppable; the shop's right to its "write off into an asset" document (30).
USE de;
UPDATE SecurityGroups SET secDefinition = REPLACE(secDefinition, '</data>', '<act_journallevel>all</act_journallevel><act_movedelete>True</act_movedelete><act_delete>True</act_delete><act_drop_priceany>True</act_drop_priceany><act_journal_summ>True</act_journal_summ><act_drop_to>all</act_drop_to><act_nodriectadd>False</act_nodriectadd><act_discardchanges>False</act_discardchanges><act_changedislocation>False</act_changedislocation><act_changetype>True</act_changetype><act_prints>True</act_prints><act_visible_13>True</act_visible_13><act_create_13>True</act_create_13><act_drop_13>True</act_drop_13><act_append_13>True</act_append_13><act_wiojrn>True</act_wiojrn><wh_doc_30>True</wh_doc_30></data>')
  WHERE secID = 1 AND secDefinition NOT LIKE '%<act_journallevel>%';
