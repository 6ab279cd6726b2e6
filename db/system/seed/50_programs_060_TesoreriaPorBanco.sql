-- 060 TesoreriaPorBanco: the treasury of each own bank over a period, under Tesorería > Previsión.
SELECT standin.seed_program('Tesorería', 'Previsión', 'CITESORERIABANCO', 'Tesorería por Banco',
                            'Expertis.Application.ERP.TesoreriaPorBanco', 'Cyrinex.Expertis.Application.ERP.TesoreriaPorBanco.CITesoreriaPorBanco');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 3
  FROM (VALUES ('TESB', 'Tesorería por banco')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
