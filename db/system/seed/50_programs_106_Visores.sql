-- 106 Visores: the Excel viewers (ExcelViewer; ExcelViewerAdmin, which also hides the document's
-- toolbars) and the web report viewer (ReportViewer), under Empresa > Herramientas. Each opens the
-- address of its program row (xprogram.url), whose |name| marks are replaced: |databaseid| (the
-- data base), |userid| (the user), |reportmonth| and |reportyear| (report viewer), and any other
-- name by the value of that general parameter (tbParametro). The workbook of the Excel viewers is
-- the user's summary in the reports folder of parameter DIRINFORM.
SELECT standin.seed_program('Empresa', 'Herramientas', 'VISOREXCEL', 'Visor Excel', 'Expertis.Application.ERP.Visores',
                            'Cyrinex.Expertis.Application.ERP.Visores.ExcelViewer');
SELECT standin.seed_program('Empresa', 'Herramientas', 'VISOREXCELADM', 'Visor Excel (administración)', 'Expertis.Application.ERP.Visores',
                            'Cyrinex.Expertis.Application.ERP.Visores.ExcelViewerAdmin');
SELECT standin.seed_program('Empresa', 'Herramientas', 'VISORINFORMES', 'Visor de informes', 'Expertis.Application.ERP.Visores',
                            'Cyrinex.Expertis.Application.ERP.Visores.ReportViewer');
UPDATE xprogram SET url = '|DIRINFORM|/Resumen |userid|.xlsx' WHERE alias IN ('VISOREXCEL', 'VISOREXCELADM');
UPDATE xprogram SET url = 'http://localhost/ReportServer?/Ventas&bd=|databaseid|&usuario=|userid|&mes=|reportmonth|&anio=|reportyear|'
 WHERE alias = 'VISORINFORMES';
