-- 029 FactElecCorreo, GAIA Net Exchange: the documents exchanged through the platform (CICTRLGAIA,
-- CIControlGAIA: list, download, accept, reject, send; customers and preferences registered) and
-- the folders the downloaded files go to (GAIADIREC, GrdDirectoriesGAIA, which the query's
-- "Abrir Directorios Ficheros GAIA" opens), under Ventas > Facturas electrónicas; their entities
-- and the enumerations their lists offer (the texts of the formats and roles are the platform's
-- names, which the query filters by).
SELECT standin.seed_entity('GAIADirectorios', 'tbGAIADirectorios', 'Cyrinex.Expertis.Business.General.GAIADirectorios',
                           'Expertis.Business.General', 'RutaDirectorio', '{IDDirectorio}', '{FormatoFichero,ModoFichero,RutaDirectorio}');
SELECT standin.seed_entity('GAIAPreferencias', 'tbGAIAPreferencias', 'Cyrinex.Expertis.Business.General.GAIAPreferencias',
                           'Expertis.Business.General', 'CorreoOrigen', '{IDPreferencia}', '{CorreoOrigen}');
SELECT standin.seed_program('Ventas', 'Facturas electrónicas', 'CICTRLGAIA', 'Documentos GAIA Net Exchange', 'Expertis.Application.ERP.FactElecCorreo',
                            'Cyrinex.Expertis.Application.ERP.FactElecCorreo.CIControlGAIA');
SELECT standin.seed_program('Ventas', 'Facturas electrónicas', 'GAIADIREC', 'Directorios de ficheros GAIA', 'Expertis.Application.ERP.FactElecCorreo',
                            'Cyrinex.Expertis.Application.ERP.FactElecCorreo.GrdDirectoriesGAIA');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumGAIAProtocol', 'PDF_EMAIL', 0), ('enumGAIAProtocol', 'UBL20', 1), ('enumGAIAProtocol', 'DEFAULT', 2),
       ('enumGAIAProtocol', 'BULK_PARTIES', 3), ('enumGAIAProtocol', 'PREFERENCES', 4), ('enumGAIAProtocol', 'Q43', 5),
       ('enumGAIAProtocol', 'STATUS', 6), ('enumGAIAProtocol', 'PDF_X400', 7), ('enumGAIAProtocol', 'DEBTSCLIENT', 8),
       ('enumGAIAProtocol', 'SND_DOC_DEBTS_BFB', 9), ('enumGAIAProtocol', 'SND_DOC_DEBTS_PERPERMISSION', 10),
       ('enumGAIAProtocol', 'SEND_DOCUMENTS', 11),
       ('enumGAIARole', 'Sender', 0), ('enumGAIARole', 'Preferences', 1), ('enumGAIARole', 'DocInformers', 2),
       ('enumGAIARole', 'Invoice', 3), ('enumGAIARole', 'Order', 4), ('enumGAIARole', 'DeliveryNote', 5),
       ('enumGAIATipoEnvioCorreo', 'AccederWeb', 0),
       ('enumGAIAFormatoFichero', 'EMAIL', 0), ('enumGAIAFormatoFichero', 'AEAT430', 1),
       ('enumGAIAFormatoFichero', 'AEAT415', 2), ('enumGAIAFormatoFichero', 'CSB43', 3),
       ('enumGAIAModoFichero', 'Descarga', 0);
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001',
       CASE e.nombmiembro WHEN 'AccederWeb' THEN 'Acceder a la web de GAIA' WHEN 'EMAIL' THEN 'Documentos por correo (PDF)'
                          WHEN 'AEAT430' THEN 'Adjuntos (UBL 2.0)' WHEN 'AEAT415' THEN 'Obligados (Q43)'
                          WHEN 'CSB43' THEN 'Extractos CSB43 (Q43)' ELSE e.nombmiembro END
  FROM xenumerate e
 WHERE e.nombenum IN ('enumGAIAProtocol', 'enumGAIARole', 'enumGAIATipoEnvioCorreo', 'enumGAIAFormatoFichero', 'enumGAIAModoFichero');
-- "Descargar Ficheros Q43" (clsDescargarQ43): the bank statements (Q43) the platform holds for the
-- company, downloaded to the folder of the CSB43 format (GAIADirectorios, whose folder the screen
-- offers as the CSB43ORIG parameter's), on the bulk reading of CSB43 files, which reads that folder.
INSERT INTO xaction (idaction, descaction, assembly, class, actionprogramtype, imagen, groupindex, orderingroup)
VALUES (md5('xaction:clsDescargarQ43')::uuid, 'Descargar Ficheros Q43',
        'Expertis.Application.ERP.FactElecCorreo', 'Cyrinex.Expertis.Application.ERP.FactElecCorreo.clsDescargarQ43', 0, NULL, 0, 0);
INSERT INTO xactionprogram (idaction, idprograma)
VALUES (md5('xaction:clsDescargarQ43')::uuid, md5('xprogram:MLECCSB43')::uuid);
INSERT INTO xactiongroup (idaction, idgrupo)
VALUES (md5('xaction:clsDescargarQ43')::uuid, '90000000-0000-0000-0000-000000000001');
