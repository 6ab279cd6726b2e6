-- 032 FacturaVenta: the invoice's certificates (detailed and simple) that MFACTV prints for the
-- current invoice, filtered by its own selection (no profile filter).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 5
  FROM (VALUES ('FACTCERTDES', 'Certificado de la factura desglosado'),
               ('FACTCERTSIMP', 'Certificado de la factura simplificado')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MFACTV')::uuid, md5('xreport:FACTCERTDES')::uuid, false, 91),
       (md5('xprogram:MFACTV')::uuid, md5('xreport:FACTCERTSIMP')::uuid, false, 92)
ON CONFLICT DO NOTHING;
