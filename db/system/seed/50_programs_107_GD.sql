-- 107 GD: the document management entities (business objects of Expertis.Business.GD).
SELECT standin.seed_entity('DcmMaestroDocumento', 'tbDcmMaestroDocumento', 'Cyrinex.Expertis.Business.GD.DcmMaestroDocumento',
                           'Expertis.Business.GD', 'DescDocumento', '{IDDocumento}', '{DescDocumento}');
SELECT standin.seed_entity('DcmTipoDocumento', 'tbDcmTipoDocumento', 'Cyrinex.Expertis.Business.GD.DcmTipoDocumento',
                           'Expertis.Business.GD', 'DescTipoDocuemnto', '{IDTipoDocumento}', '{DescTipoDocuemnto}');
SELECT standin.seed_entity('DcmTipoDocumentoLinea', 'tbDcmTipoDocumentoLinea', 'Cyrinex.Expertis.Business.GD.DcmTipoDocumentoLinea',
                           'Expertis.Business.GD', 'Entidad', '{IDTipoDocumentoLinea}', '{Entidad}');
SELECT standin.seed_entity('DcmTipoDocumentoLineaPred', 'tbDcmTipoDocumentoLineaPred', 'Cyrinex.Expertis.Business.GD.DcmTipoDocumentoLineaPred',
                           'Expertis.Business.GD', 'Entidad', '{IDTipoDocumento,Entidad}', '{Entidad}');
SELECT standin.seed_entity('DcmPropiedad', 'tbDcmPropiedad', 'Cyrinex.Expertis.Business.GD.DcmPropiedad',
                           'Expertis.Business.GD', 'DescPropiedad', '{IDPropiedad}', '{DescPropiedad}');
SELECT standin.seed_entity('DcmPropiedadValor', 'tbDcmPropiedadValor', 'Cyrinex.Expertis.Business.GD.DcmPropiedadValor',
                           'Expertis.Business.GD', 'Valor', '{IDPropiedadValor}', '{Valor}');
SELECT standin.seed_entity('DcmDocumentoEntidad', 'tbDcmDocumentoEntidad', 'Cyrinex.Expertis.Business.GD.DcmDocumentoEntidad',
                           'Expertis.Business.GD', 'Entidad', '{IDDocEntidad}', '{Entidad}');
SELECT standin.seed_entity('DcmDocumentoPropiedadValor', 'tbDcmDocumentoPropiedadValor', 'Cyrinex.Expertis.Business.GD.DcmDocumentoPropiedadValor',
                           'Expertis.Business.GD', 'Valor', '{IDDocumento,IDPropiedad}', '{Valor}');
SELECT standin.seed_entity('DcmDocumentoRelacion', 'tbDcmDocumentoRelacion', 'Cyrinex.Expertis.Business.GD.DcmDocumentoRelacion',
                           'Expertis.Business.GD', 'IDDocumento2', '{IDLineaDocumentoRelacion}', '{IDDocumento2}');

-- A document's state (097 enumEstadoDoc): the documents screen's state box and the grids' texts.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumEstadoDoc', 'Minutas', 0), ('enumEstadoDoc', 'Servidor', 1), ('enumEstadoDoc', 'Activo', 2),
       ('enumEstadoDoc', 'Pendiente', 3), ('enumEstadoDoc', 'SolicitadoCreacion', 4), ('enumEstadoDoc', 'Generado', 5),
       ('enumEstadoDoc', 'CreadoNoFirmado', 6), ('enumEstadoDoc', 'CreadoFirmado', 7)
ON CONFLICT DO NOTHING;
