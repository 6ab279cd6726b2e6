-- 187 ActualizacionesDirectas: the direct update screens of customers' and invoices' fiscal data
-- and the customs (DUA) invoices' screen, under Utilidades > Actualizaciones directas; the identity
-- document checks are actions of the customers' and invoices' screens.
SELECT standin.seed_program('Utilidades', 'Actualizaciones directas', 'CIACTCLIENTES', 'Actualización de Clientes',
                            'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.CIClientes');
SELECT standin.seed_program('Utilidades', 'Actualizaciones directas', 'CIACTFACTCOMPRA', 'Actualización de Facturas de Compra',
                            'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.CIFacturasCompra');
SELECT standin.seed_program('Utilidades', 'Actualizaciones directas', 'CIACTFACTVENTA', 'Actualización de Facturas de Venta',
                            'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.CIFacturasVenta');
SELECT standin.seed_program('Utilidades', 'Actualizaciones directas', 'CIFICHDUA', 'Facturas DUA',
                            'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.CIFichDUA');

INSERT INTO xaction (idaction, descaction, assembly, class, actionprogramtype, imagen, groupindex, orderingroup)
VALUES (md5('xaction:DocumentoIdentificativoCliente')::uuid, 'Validar Documento Identificativo',
        'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.DocumentoIdentificativoCliente', 0, NULL, 0, 0),
       (md5('xaction:DocumentoIdentificativoFC')::uuid, 'Validar Documento Identificativo',
        'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.DocumentoIdentificativoFC', 0, NULL, 0, 0),
       (md5('xaction:DocumentoIdentificativoFV')::uuid, 'Validar Documento Identificativo',
        'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.DocumentoIdentificativoFV', 0, NULL, 0, 0);
INSERT INTO xactionprogram (idaction, idprograma)
VALUES (md5('xaction:DocumentoIdentificativoCliente')::uuid, md5('xprogram:CIACTCLIENTES')::uuid),
       (md5('xaction:DocumentoIdentificativoFC')::uuid, md5('xprogram:CIACTFACTCOMPRA')::uuid),
       (md5('xaction:DocumentoIdentificativoFV')::uuid, md5('xprogram:CIACTFACTVENTA')::uuid);
INSERT INTO xactiongroup (idaction, idgrupo)
SELECT idaction, '90000000-0000-0000-0000-000000000001' FROM xactionprogram
 WHERE idprograma IN (md5('xprogram:CIACTCLIENTES')::uuid, md5('xprogram:CIACTFACTCOMPRA')::uuid, md5('xprogram:CIACTFACTVENTA')::uuid);

-- The enums the invoices' grids and boxes list (EnumData), with their Spanish texts.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('ClaveOperacion', 'Normal', 0), ('ClaveOperacion', 'Venta', 1), ('ClaveOperacion', 'Devolucion', 2),
       ('ClaveOperacion', 'Factura_rectificadora_art_80_Cinco_LIVA', 3),
       ('ClaveOperacion', 'Llevadas_a_cabo_por_empresarios_no_establecidos', 4),
       ('enumTipoOperacionIntra', 'enumTipoOperIntraA', 0), ('enumTipoOperacionIntra', 'enumTipoOperIntraB', 1)
ON CONFLICT DO NOTHING;
