-- 042 ObraPresup: the partial budgets (without and with values) that MGEPRE's print command lists: its
-- handler opens the budget's chapter selection (CISELCAP, a program without menu item), whose print
-- command prints them selected by the budget and the ticked chapters.
INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
VALUES (md5('xprogram:CISELCAP')::uuid, 'CISELCAP', 'Selección de capítulos', 'Selección de capítulos', NULL, 0,
        'Expertis.Application.ERP.ObraPresup', 'Cyrinex.Expertis.Application.ERP.ObraPresup.CISeleccionCapitulos', NULL, NULL);
INSERT INTO xgroupprogram (idgrupo, idprograma) VALUES ('90000000-0000-0000-0000-000000000001', md5('xprogram:CISELCAP')::uuid);
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 5
  FROM (VALUES ('PRESPARSINVAL', 'Presupuesto parcial sin valorar'),
               ('PRESPARVAL', 'Presupuesto parcial valorado')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, false, r.orden
  FROM (VALUES ('MGEPRE', 'PRESPARSINVAL', 1), ('MGEPRE', 'PRESPARVAL', 2),
               ('CISELCAP', 'PRESPARSINVAL', 1), ('CISELCAP', 'PRESPARVAL', 2)) AS r (programa, alias, orden)
ON CONFLICT DO NOTHING;
