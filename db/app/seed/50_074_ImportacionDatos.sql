-- 074/181 ImportacionDatos: the sections' master (127) as a table the import fills, with its fields.
INSERT INTO tbtablasimportaciondatos (tabla, desctabla, entidad, insercionDirecta)
VALUES ('tbMaestroSeccion', 'Secciones', 'Seccion', false);
INSERT INTO tbcampostablasimportaciondatos (tabla, campo, orden, tipocampo, longitud, espk, esautonumerico, aceptanulls, valorunico, valorpred, aplicarbr)
VALUES ('tbMaestroSeccion', 'IDSeccion', 1, 0, 10, true, false, false, true, '', false),
       ('tbMaestroSeccion', 'DescSeccion', 2, 0, 100, false, false, true, false, NULL, false);
-- The folder the import's spreadsheet template is written to (frmParametrizacion).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('PATHIMPORT', 'Ruta de los ficheros de importación', '/tmp');
