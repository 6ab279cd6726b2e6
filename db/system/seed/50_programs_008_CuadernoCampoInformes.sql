-- 008 BodegaCuadernoCampo: the logbook's report of the holding (CUADEXPL), the current logbook, whose
-- subreports the screen filters on it.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('CUADEXPL', 'Cuaderno de explotación', 1)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:BDGCUADCAMPEST')::uuid, md5('xreport:CUADEXPL')::uuid, false, 1)
ON CONFLICT DO NOTHING;
