-- 214 RecepcionPedidos: an article managed by lots and an order of the supplier of 111 (its article
-- and warehouse, db/app/seed/50_111_ActualizacionAlbaranCompra.sql) with a line still to receive of
-- each; the lot line was promised for 2026-06-20 and the plain one for 2026-06-30.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna, gestionstockporlotes)
VALUES ('R214-LOTE', 'Barniz por lotes', true, true, 'A111U', 'A111U', true) ON CONFLICT DO NOTHING;
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido, idproveedor, idmoneda, cambioa, cambiob, estado)
VALUES (992140, 'PC-R214', '2026-06-01', 'A111PROV', 'EUR', 1, 1, 0);
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, idudmedida, qpedida, qservida, precio,
                                 dto1, dto2, dto3, udvaloracion, importe, importea, importeb, estado, tipolineacompra, fechaentrega)
VALUES (992141, 992140, 'A111-ART', 'Tornillo hexagonal M8', 'A111ALM', 'A111U', 8, 0, 0.5, 0, 0, 0, 1, 4, 4, 4, 0, 0, '2026-06-30'),
       (992142, 992140, 'R214-LOTE', 'Barniz por lotes', 'A111ALM', 'A111U', 5, 0, 3, 0, 0, 0, 1, 15, 15, 15, 0, 0, '2026-06-20');
