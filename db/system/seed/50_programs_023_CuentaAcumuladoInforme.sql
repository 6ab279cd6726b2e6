-- 023 Diario: the accumulated balances of an account (CUENTAACU) print the rows the query shows
-- (Recordset).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:CICUACUM')::uuid, 'CICUACUM', 'Acumulados de una cuenta', 'CICUACUM.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'cicuacum');
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:CUENTAACU')::uuid, md5('xreport:CICUACUM')::uuid, true, 1) ON CONFLICT DO NOTHING;
