-- 023 Diario: the custom balance's report with a credit column (the journal's "Balance
-- Personalizado", FrmBalancePreImpresion, a template with credit lines and up to two columns),
-- which the journal opens by its alias with the dialog's data; no print command lists it.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('LBAPEDOSA', 'Balance personalizado (debe y haber)', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
