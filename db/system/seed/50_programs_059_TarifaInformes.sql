-- 059 Tarifa: the rate's listing (LTA) that MTAR prints from its print command, selected by the
-- rate and the screen's article criteria.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:LTA')::uuid, 'LTA', 'Listado de tarifa', 'LTA.rpt', 5
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'lta');
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MTAR')::uuid, md5('xreport:LTA')::uuid, true, 1) ON CONFLICT DO NOTHING;
