-- 050 PlanifProduccion: the production planning as the query shows it, ungrouped or grouped (its grouping).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('RPTPP', 'Planificación de producción'),
               ('RPTPPAGRUP', 'Planificación de producción agrupada')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:PLANIFPROD')::uuid, md5('xreport:RPTPP')::uuid, false, 1),
       (md5('xprogram:PLANIFPROD')::uuid, md5('xreport:RPTPPAGRUP')::uuid, false, 2)
ON CONFLICT DO NOTHING;
