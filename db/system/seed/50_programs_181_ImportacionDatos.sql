-- 074/181 ImportacionDatos: the tables the data import may fill and their fields, and the import of
-- a spreadsheet's rows into one of them, under Utilidades > Importación de datos.
SELECT standin.seed_entity('TablasImportacionDatos', 'tbTablasImportacionDatos',
                           'Cyrinex.Expertis.Business.ImportacionDatos.TablasImportacionDatos',
                           'Expertis.Business.ImportacionDatos', 'DescTabla', '{Tabla}', '{Tabla,DescTabla}');
SELECT standin.seed_entity('CamposTablasImportacionDatos', 'tbCamposTablasImportacionDatos',
                           'Cyrinex.Expertis.Business.ImportacionDatos.CamposTablasImportacionDatos',
                           'Expertis.Business.ImportacionDatos', 'Campo', '{Tabla,Campo}', '{Campo}');
SELECT standin.seed_program('Utilidades', 'Importación de datos', 'MNTOTABLASMIGRACION', 'Tablas de Importación',
                            'Expertis.Application.ERP.ImportacionDatos', 'Cyrinex.Expertis.Application.ERP.ImportacionDatos.MntoTablasMigracion');
SELECT standin.seed_program('Utilidades', 'Importación de datos', 'IMPORDATOS', 'Importación de Datos',
                            'Expertis.Application.ERP.ImportacionDatos', 'Cyrinex.Expertis.Application.ERP.ImportacionDatos.CIRecuperarDatos');
SELECT standin.seed_program('Utilidades', 'Importación de datos', 'UPDATEDATOS', 'Actualización de Datos',
                            'Expertis.Application.ERP.ImportacionDatos', 'Cyrinex.Expertis.Application.ERP.ImportacionDatos.CIRecuperarDatos');

INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoCampo', 'TipoString', 0), ('enumTipoCampo', 'TipoInt', 1), ('enumTipoCampo', 'TipoDouble', 2),
       ('enumTipoCampo', 'TipoBit', 3), ('enumTipoCampo', 'TipoFecha', 4), ('enumTipoCampo', 'TipoText', 5),
       ('enumTipoCampo', 'TipoGuid', 6), ('enumTipoCampo', 'TipoImage', 7), ('enumTipoCampo', 'TipoNVarchar', 8),
       ('enumTipoCampo', 'TipoNText', 9)
ON CONFLICT DO NOTHING;
