-- 003 Alquiler: the service order of the rental's chosen work (LODS), bound by the screen to the
-- work's rows of VrptMntoOrdenServicioGam.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('LODS', 'Orden de servicio', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:OBALQUILER')::uuid, md5('xreport:LODS')::uuid, false, 1)
ON CONFLICT DO NOTHING;
