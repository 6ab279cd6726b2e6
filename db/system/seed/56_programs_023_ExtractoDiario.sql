-- 023 Diario: the extract of the accounts (LEXTRAC) that the journal (CIDIARIO) prints from its print
-- command through its dialog frmExtracto: a list report whose data the screen binds itself (073
-- sp_RptExtractoDiarioContable).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:LEXTRAC')::uuid, 'LEXTRAC', 'Extracto de cuentas', 'LEXTRAC.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'lextrac');
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:CIDIARIO')::uuid, md5('xreport:LEXTRAC')::uuid, false, 1)
ON CONFLICT DO NOTHING;
