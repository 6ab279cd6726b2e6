-- 041 MntoMaestro: the reports its queries and the work order print. The period's expenses and hours
-- (per order and per asset) take the rows the query shows and its control dates; the order's sheet and
-- its preventive sheet are selected by the order (the order's screen) or by the ticked orders.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('GastosAct', 'Gastos por activo en el periodo', 1),
               ('HorasAct', 'Horas por activo en el periodo', 1),
               ('GOT', 'Gastos de las OT en el periodo', 1),
               ('HOT', 'Horas de las OT en el periodo', 1),
               ('LSTMNTOOT', 'Orden de trabajo', 5),
               ('OTPREV', 'Orden de trabajo preventiva', 5)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, false, r.orden
  FROM (VALUES ('CIACTIVOHORA', 'GastosAct', 1), ('CIACTIVOHORA', 'HorasAct', 2),
               ('CIActHora', 'GastosAct', 1), ('CIActHora', 'HorasAct', 2),
               ('CIOTGASTOSPER', 'GOT', 1), ('CIOTGASTOSPER', 'HOT', 2),
               ('MNTOGP', 'GOT', 1), ('MNTOGP', 'HOT', 2),
               ('CIOTIMPRESION', 'LSTMNTOOT', 1),
               ('MNTOOT', 'LSTMNTOOT', 1), ('MNTOOT', 'OTPREV', 2)) AS r (programa, alias, orden)
ON CONFLICT DO NOTHING;
