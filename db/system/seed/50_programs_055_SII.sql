-- 055 SII: the SII screens under the SII area (sendings of investment goods, collections and cash
-- collections; the queries of what the agency holds; the code lists and successor entities; the
-- parameters and the viewer of the messages sent are dialogs of these screens), the entities of the
-- SII parameters, the sendings and the successor entities, and the kinds of message the screens'
-- filters offer.
SELECT standin.seed_entity('SIIParametro', 'tbParametro', 'Cyrinex.Expertis.Business.SII.SIIParametro',
                           'Expertis.Business.SII', 'DescParametro', '{IDParametro}', '{DescParametro,Valor}');
SELECT standin.seed_entity('SIIEntidadSucedida', 'tbSIIEntidadSucedida', 'Cyrinex.Expertis.Business.SII.SIIEntidadSucedida',
                           'Expertis.Business.SII', 'NombreEntidad', '{NifEntidad}', '{NombreEntidad}');
SELECT standin.seed_entity('SIIControlEnvio', 'tbSIIControlEnvio', 'Cyrinex.Expertis.Business.SII.SIIControlEnvio',
                           'Expertis.Business.SII', 'FicheroEnviado', '{IDSIIControlEnvio}', '{FechaEnvio,TipoOperacion,FicheroEnviado,FicheroRecibido,EstadoEnvio}');
SELECT standin.seed_entity('SIIControlEnvioLinea', 'tbSIIControlEnvioLinea', 'Cyrinex.Expertis.Business.SII.SIIControlEnvioLinea',
                           'Expertis.Business.SII', 'NFactura', '{IDSIIControlEnvioLinea}', '{IDSIIControlEnvio,NFactura,TipoOperacion,EstadoRegistro}');
SELECT standin.seed_entity('SIIControlEnvioLineaDetalle', 'tbSIIControlEnvioLineaDetalle', 'Cyrinex.Expertis.Business.SII.SIIControlEnvioLineaDetalle',
                           'Expertis.Business.SII', 'DescripcionError', '{IDSIIControlEnvioLineaDetalle}', '{IDSIIControlEnvioLinea,CodigoError,DescripcionError}');
SELECT standin.seed_program('SII', 'Envíos', 'CISIIBIENESINV', 'SII Bienes de Inversión',
                            'Expertis.Application.ERP.SII', 'Cyrinex.Expertis.Application.ERP.SII.CIBienesInversion');
SELECT standin.seed_program('SII', 'Envíos', 'CISIICOBROS', 'SII Cobros Emitidos',
                            'Expertis.Application.ERP.SII', 'Cyrinex.Expertis.Application.ERP.SII.CICobrosEmitidos');
SELECT standin.seed_program('SII', 'Envíos', 'CISIICOBMETALICO', 'SII Cobros en Metálico',
                            'Expertis.Application.ERP.SII', 'Cyrinex.Expertis.Application.ERP.SII.CICobrosMetalico');
SELECT standin.seed_program('SII', 'Consultas', 'CISIIESTADOS', 'Consultas SII',
                            'Expertis.Application.ERP.SII', 'Cyrinex.Expertis.Application.ERP.SII.CIConsultasSII');
SELECT standin.seed_program('SII', 'Configuración', 'SIILISTASCOD', 'Listas de Códigos SII',
                            'Expertis.Application.ERP.SII', 'Cyrinex.Expertis.Application.ERP.SII.MntoListasCodigos');
SELECT standin.seed_program('SII', 'Configuración', 'SIIENTSUCEDIDA', 'Entidades Sucedidas',
                            'Expertis.Application.ERP.SII', 'Cyrinex.Expertis.Application.ERP.SII.MntoEntidadSucedida');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumSIITipoOperacion', 'Alta', 0), ('enumSIITipoOperacion', 'Modificacion', 1),
       ('enumSIITipoOperacion', 'Baja', 2), ('enumSIITipoOperacion', 'Consulta', 3)
ON CONFLICT DO NOTHING;
