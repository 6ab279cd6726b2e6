-- 036 ImpresionFacturasVenta: MNTPRINTFV's "DAA" print (BDGDAAALL), whose handler prints in its place
-- the excise models of the DAAs of the ticked invoices' notes: 501 for exports and 525 for
-- intra-community shipments (selection criteria, by the DAAs).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('BDGDAAALL', 'DAA de las facturas', 5),
               ('BDGMODELO501', 'Modelo 501 (DAA de exportación)', 3),
               ('BDGMODELO525', 'Modelo 525 (DAA intracomunitario)', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MNTPRINTFV')::uuid, md5('xreport:BDGDAAALL')::uuid, false, 91) ON CONFLICT DO NOTHING;
