-- 043 ObraPromo: the promotion's units for sale (the promotion, or the query's promotion), the unit's
-- sale card (its promotion, customer and unit) and its receipts, given by the card from the unit's due
-- dates with their amount in words and their number.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('LSTITVENTA', 'Locales en venta de la promoción', 5),
               ('OBRAPRLSCL', 'Ficha de venta del local', 5),
               ('vFichaVentaRecibos', 'Recibos de la ficha de venta', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || r.programa)::uuid, md5('xreport:' || r.alias)::uuid, false, r.orden
  FROM (VALUES ('CIOBPROFICHA', 'LSTITVENTA', 1), ('MOBPROMO', 'LSTITVENTA', 1),
               ('OBPROFICHA', 'OBRAPRLSCL', 1), ('OBPROFICHA', 'vFichaVentaRecibos', 2)) AS r (programa, alias, orden)
ON CONFLICT DO NOTHING;
