-- 099 Etiquetas: the company details and delivery note packages its labels read, and its two label
-- programs, under Stocks > Etiquetas.
SELECT standin.seed_entity('DatosEmpresa', 'tbDatosEmpresa', 'Cyrinex.Expertis.Business.Negocio.DatosEmpresa',
                           'Expertis.Business.Negocio', 'DescEmpresa', '{IDEmpresa}', '{DescEmpresa}');
SELECT standin.seed_entity('AlbaranVentaBulto', 'tbAlbaranVentaBulto', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaBulto',
                           'Expertis.Business.Negocio', NULL, '{IDBulto}', '{IDLineaAlbaran,NEmbalaje,Cantidad}');
SELECT standin.seed_program('Stocks', 'Etiquetas', 'ETIEXPEDICION', 'Etiquetas de Expedición', 'Expertis.Application.ERP.Etiquetas',
                            'Cyrinex.Expertis.Application.ERP.Etiquetas.EtiquetasExpedicion');
SELECT standin.seed_program('Stocks', 'Etiquetas', 'ETIRECEPCION', 'Etiquetas de Recepción', 'Expertis.Application.ERP.Etiquetas',
                            'Cyrinex.Expertis.Application.ERP.Etiquetas.EtiquetasRecepcion');
-- The label reports (recordset reports: the screen builds their rows), printed through the report
-- stand-in from their files in the reports folder.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('ETS', 'Etiquetas formato simple'), ('ETCB', 'Etiquetas con código de barras, 2 por línea'),
               ('ET4EXP', 'Etiquetas de expedición, 4 por hoja'), ('ET8EXP', 'Etiquetas de expedición, 8 por hoja'),
               ('ET4', 'Etiquetas de recepción, 4 por hoja'), ('ET8', 'Etiquetas de recepción, 8 por hoja'),
               ('ET21', 'Etiquetas de recepción, 21 por hoja')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
