-- 215 EstadisticaCompras: the purchase statistics' reports: the checked invoices of the files, the
-- two-level statistics by years that the screens compute and bind, and the invoices' listings of
-- the screens' filter.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('EXPFACT', 'Facturas de expedientes de compra', 2),
               ('EACAD', 'Estadística de albaranes de compra por años: dos agrupaciones', 2),
               ('EFCAD', 'Estadística de facturas de compra por años: dos agrupaciones', 2),
               ('LEFCD', 'Estadística detallada de facturas de compra', 3),
               ('LEFC', 'Estadística de facturas de compra', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, true, 1
  FROM (VALUES ('ESTEXPCOMP', 'EXPFACT'), ('ESTACANOS', 'EACAD'), ('ESTFCANOS', 'EFCAD'),
               ('ESTFCDET', 'LEFCD'), ('ESTFACCOM', 'LEFC')) AS r (programa, alias)
ON CONFLICT DO NOTHING;
