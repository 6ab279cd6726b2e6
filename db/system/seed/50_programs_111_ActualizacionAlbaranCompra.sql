-- 111 ActualizacionAlbaranCompra: the stock update of purchase delivery notes by note and by line,
-- under Compras > Albaranes; the entity of the lots a note line comes in.
SELECT standin.seed_program('Compras', 'Albaranes', 'ACTALBC', 'Actualización de Stock de Albaranes de Compra', 'Expertis.Application.ERP.ActualizacionAlbaranCompra',
                            'Cyrinex.Expertis.Application.ERP.ActualizacionAlbaranCompra.AcAlbaranC');
SELECT standin.seed_program('Compras', 'Albaranes', 'ACTALBCLIN', 'Actualización de Stock de Líneas de Albarán de Compra', 'Expertis.Application.ERP.ActualizacionAlbaranCompra',
                            'Cyrinex.Expertis.Application.ERP.ActualizacionAlbaranCompra.ActAlbaranCLinea');
SELECT standin.seed_entity('AlbaranCompraLote', 'tbAlbaranCompraLote', 'Cyrinex.Expertis.Business.Negocio.AlbaranCompraLote',
                           'Expertis.Business.Negocio', 'Lote', '{IDLineaLote}', '{IDLineaAlbaran,Lote,Cantidad}');
