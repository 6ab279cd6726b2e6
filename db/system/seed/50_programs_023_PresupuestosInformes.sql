-- 023 Diario: the budget reports that the budget screens' "Imprimir" (MPRC, MCENPR, MAGRPR through
-- MntoPresupuestoBase) print from their dialog frmInforme, one by its options (comparative or not, by
-- period or annual, grouped by cost centre or not): list reports whose data the dialog binds
-- (Recordset). The dialog opens them by code; no print command lists them.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('PRCPG', 'Informe presupuestario comparativo por periodo agrupado'),
               ('PRCP', 'Informe presupuestario comparativo por periodo'),
               ('PRCAG', 'Informe presupuestario comparativo anual agrupado'),
               ('PRCA', 'Informe presupuestario comparativo anual'),
               ('PRNCPG', 'Informe presupuestario por periodo agrupado'),
               ('PRNCP', 'Informe presupuestario por periodo'),
               ('PRNCAG', 'Informe presupuestario anual agrupado'),
               ('PRNCA', 'Informe presupuestario anual')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
