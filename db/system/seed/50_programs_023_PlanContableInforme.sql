-- 023 Diario: the chart of accounts (MPLAN) prints its year's accounts of the range and levels its
-- pre-print dialog (frmPreInforme) gives (Recordset: the dialog's rows).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:LPLAN')::uuid, 'LPLAN', 'Listado del plan contable', 'LPLAN.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'lplan');
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MPLAN')::uuid, md5('xreport:LPLAN')::uuid, true, 1) ON CONFLICT DO NOTHING;
