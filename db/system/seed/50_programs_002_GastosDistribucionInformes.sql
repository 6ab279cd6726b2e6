-- 002 AlbaranVenta: the distributors' letter, with the dates its dialog asks for, and the commissions
-- list that the distribution expenses (CIGASTDIST) print, selected by the credit notes' invoices of the
-- rows it shows (FilterLess: their selection criteria).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 5
  FROM (VALUES ('CARTADIS', 'Carta a los distribuidores'),
               ('COMISDIS', 'Listado de comisiones de distribución')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:CIGASTDIST')::uuid, md5('xreport:' || r.alias)::uuid, false, r.orden
  FROM (VALUES ('CARTADIS', 1), ('COMISDIS', 2)) AS r (alias, orden)
ON CONFLICT DO NOTHING;
