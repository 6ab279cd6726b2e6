-- 001 ActualizacionAlbaranVenta: the stock update of sales delivery notes by note and by line, under
-- Ventas > Albaranes; the entities of the lots a note line goes out in and their tracking.
SELECT standin.seed_program('Ventas', 'Albaranes', 'ACTALBV', 'Actualización de Stock de Albaranes de Venta', 'Expertis.Application.ERP.ActualizacionAlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.ActualizacionAlbaranVenta.ActAlbaranV');
SELECT standin.seed_program('Ventas', 'Albaranes', 'ACTALBVLIN', 'Actualización de Stock de Líneas de Albarán de Venta', 'Expertis.Application.ERP.ActualizacionAlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.ActualizacionAlbaranVenta.ActAlbaranVLinea');
SELECT standin.seed_entity('AlbaranVentaLote', 'tbAlbaranVentaLote', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaLote',
                           'Expertis.Business.Negocio', 'Lote', '{IDLineaLote}', '{IDLineaAlbaran,Lote,Cantidad}');
SELECT standin.seed_entity('AlbaranVentaSeguimiento', 'tbAlbaranVentaSeguimiento', 'Cyrinex.Expertis.Business.Negocio.AlbaranVentaSeguimiento',
                           'Expertis.Business.Negocio', 'NPallet', '{IDSeguimiento}', '{IDLineaLote,NPallet,Cantidad}');
