-- 160 Mailing: the mailing labels of customers, suppliers and representatives, under Ventas > CRM;
-- its label report (a recordset report: the screen hands it the checked rows).
SELECT standin.seed_program('Ventas', 'CRM', 'ETIQMAILING', 'Etiquetas Mailing', 'Expertis.Application.ERP.Mailing',
                            'Cyrinex.Expertis.Application.ERP.Mailing.CIEtiquetasMailing');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:ETIMAIL')::uuid, 'ETIMAIL', 'Etiquetas de mailing', 'ETIMAIL.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'etimail');
