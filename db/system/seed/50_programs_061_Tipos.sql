-- 061 Tipos: the type masters (077 Negocio) and their screens under Maestros > Tipos; the texts of
-- a VAT type's kind and tax code.
SELECT standin.seed_entity('Impuesto', 'tbMaestroImpuesto', 'Cyrinex.Expertis.Business.Negocio.Impuesto',
                           'Expertis.Business.Negocio', 'DescImpuesto', '{IDImpuesto}', '{DescImpuesto}');
SELECT standin.seed_entity('TipoAlbaran', 'tbMaestroTipoAlbaran', 'Cyrinex.Expertis.Business.Negocio.TipoAlbaran',
                           'Expertis.Business.Negocio', 'DescTipoAlbaran', '{IDTipoAlbaran}', '{DescTipoAlbaran}');
SELECT standin.seed_entity('TipoClasif', 'tbMaestroTipoClasif', 'Cyrinex.Expertis.Business.Negocio.TipoClasif',
                           'Expertis.Business.Negocio', 'DescTipoClasif', '{IDTipoClasif}', '{DescTipoClasif}');
SELECT standin.seed_entity('TipoLinea', 'tbMaestroTipoLinea', 'Cyrinex.Expertis.Business.Negocio.TipoLinea',
                           'Expertis.Business.Negocio', 'DescTipoLinea', '{IDTipoLinea}', '{DescTipoLinea}');
SELECT standin.seed_entity('HistoricoTipoIva', 'tbHistoricoTipoIva', 'Cyrinex.Expertis.Business.Negocio.HistoricoTipoIva',
                           'Expertis.Business.Negocio', NULL, '{IDHistoricoTipoIva}', '{IDTipoIva,FechaDesde,FechaHasta,Factor}');
SELECT standin.seed_program('Maestros', 'Tipos', 'MIMPUESTOS', 'Impuestos', 'Expertis.Application.ERP.Tipos',
                            'Cyrinex.Expertis.Application.ERP.Tipos.MntoImpuestos');
SELECT standin.seed_program('Maestros', 'Tipos', 'MTIPOALBARAN', 'Tipos de albarán', 'Expertis.Application.ERP.Tipos',
                            'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoAlbaran');
SELECT standin.seed_program('Maestros', 'Tipos', 'MTIPOCLASIF', 'Tipos de clasificación', 'Expertis.Application.ERP.Tipos',
                            'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoClasif');
SELECT standin.seed_program('Maestros', 'Tipos', 'MTIPOCOMPRA', 'Tipos de compra', 'Expertis.Application.ERP.Tipos',
                            'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoCompra');
SELECT standin.seed_program('Maestros', 'Tipos', 'MTIPOCOMPROBANTE', 'Tipos de comprobante', 'Expertis.Application.ERP.Tipos',
                            'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoComprobante');
SELECT standin.seed_program('Maestros', 'Tipos', 'MTIPOIVA', 'Tipos de IVA', 'Expertis.Application.ERP.Tipos',
                            'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoIva');
SELECT standin.seed_program('Maestros', 'Tipos', 'MTIPOLINEA', 'Tipos de línea', 'Expertis.Application.ERP.Tipos',
                            'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoLinea');

INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoIVA', 'OperacionesInterioresCorrientes', 0), ('enumTipoIVA', 'OperacionesInterioresBienesInversion', 1),
       ('enumTipoIVA', 'OperacionesImportacionesCorrientes', 2), ('enumTipoIVA', 'OperacionesImportacionesBienesInversion', 3),
       ('enumTipoIVA', 'OperacionesIntracomunitariasCorrientes', 4), ('enumTipoIVA', 'OperacionesIntracomunitariasInversion', 5),
       ('enumTipoIVA', 'OperacionesInversionSujetoPasivo', 6), ('enumTipoIVA', 'OperacionesNoDeducibles', 7),
       ('enumTipoIVA', 'OperacionesCompensacionesAGP', 8), ('enumTipoIVA', 'OperacionesExportacion', 9),
       ('enumTipoIVA', 'OperacionesInversionSujetoPasivoInversion', 10),
       ('enumTaxCode', 'Exento', 0), ('enumTaxCode', 'Superreducido', 1), ('enumTaxCode', 'Reducido', 2),
       ('enumTaxCode', 'General', 3), ('enumTaxCode', 'Otros', 4)
ON CONFLICT DO NOTHING;
