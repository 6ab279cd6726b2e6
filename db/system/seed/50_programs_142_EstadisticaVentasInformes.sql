-- 142 EstadisticaVentas: the sales statistics' reports: the delivery notes' reports by market and
-- category (stored procedures given the screen's values as parameters: their aliases as the screen
-- names them), the agents' settlement of the invoices of the screen's filter, and the two-level
-- statistics by years that the screens compute and bind.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, split_part(r.alias, ';', 1) || '.rpt', r.tipo
  FROM (VALUES ('ESTMERCADO;1', 'Estadística de albaranes por mercado', 5),
               ('sp_ESTIDISTISCAT1;1', 'Estadística de albaranes por categoría', 5),
               ('ILIQR', 'Liquidación de representantes', 3),
               ('EAVAD', 'Estadística de albaranes por años: dos agrupaciones', 2),
               ('EFVAD', 'Estadística de facturas por años: dos agrupaciones', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, r.orden = 1, r.orden
  FROM (VALUES ('ESTALBVEN', 'ESTMERCADO;1', 1), ('ESTALBVEN', 'sp_ESTIDISTISCAT1;1', 2), ('ESTFACVEN', 'ILIQR', 1),
               ('ESTAVANOS', 'EAVAD', 1), ('ESTFVANOS', 'EFVAD', 1)) AS r (programa, alias, orden)
ON CONFLICT DO NOTHING;
