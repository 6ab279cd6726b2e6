-- 023 Diario: the custom balance's report with a credit column (the journal's "Balance
-- Personalizado", FrmBalancePreImpresion, a template with credit lines and up to two columns).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('LBAPEDOSA', 'Balance personalizado (debe y haber)', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:CIDIARIO')::uuid, md5('xreport:LBAPEDOSA')::uuid, false, 90)
ON CONFLICT DO NOTHING;
