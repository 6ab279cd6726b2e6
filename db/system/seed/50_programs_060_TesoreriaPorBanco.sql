-- 060 TesoreriaPorBanco: the treasury of each own bank over a period, under Tesorería > Previsión; its
-- print lists the treasury by bank (TESB, Recordset: the banks the query shows, as its handler gives them).
SELECT standin.seed_program('Tesorería', 'Previsión', 'CITESORERIABANCO', 'Tesorería por Banco',
                            'Expertis.Application.ERP.TesoreriaPorBanco', 'Cyrinex.Expertis.Application.ERP.TesoreriaPorBanco.CITesoreriaPorBanco');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('TESB', 'Tesorería por banco')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:CITESORERIABANCO')::uuid, md5('xreport:TESB')::uuid, true, 1) ON CONFLICT DO NOTHING;
