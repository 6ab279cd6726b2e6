-- 125 CosteStd: the breakdowns of an article's standard and last cost that its record (MCSTD) prints,
-- at the first level and multilevel (Recordset: the article's cost or its calculation's components,
-- with its materials, processes and sundries in the subreports).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('CSTDPN', 'Desglose a primer nivel del coste estándar'),
               ('CSTDMN', 'Desglose multinivel del coste estándar'),
               ('CULTPN', 'Desglose a primer nivel del coste último'),
               ('CULTMN', 'Desglose multinivel del coste último')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:MCSTD')::uuid, md5('xreport:' || r.alias)::uuid, false, r.orden
  FROM (VALUES ('CSTDPN', 1), ('CSTDMN', 2), ('CULTPN', 3), ('CULTMN', 4)) AS r (alias, orden)
ON CONFLICT DO NOTHING;
