-- 111 ActualizacionAlbaranCompra: an article kept in stock, its warehouse and supplier; the counter
-- of purchase delivery notes (the order receipt's default); a note of that supplier with a line whose
-- stock is still to update.
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('A111U', 'Unidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('A111ALM', 'Almacén de recepción') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda) VALUES ('A111PROV', 'Tornillería Levante', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna)
VALUES ('A111-ART', 'Tornillo hexagonal M8', true, true, 'A111U', 'A111U') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico) VALUES ('A111-ART', 'A111ALM', true, 100) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('ALBC', 'Albaranes de compra', 'AC', 1, 4, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('AlbaranCompraCabecera', 'ALBC', true) ON CONFLICT DO NOTHING;
INSERT INTO tbalbarancompracabecera (idalbaran, nalbaran, fechaalbaran, idproveedor, idmoneda, cambioa, cambiob, estado)
VALUES (991111, 'AC-A111', '2026-06-10', 'A111PROV', 'EUR', 1, 1, 0);
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, idudmedida, qservida, qinterna,
                                  precio, udvaloracion, importe, importea, importeb, estadostock, estadofactura, tipolineaalbaran)
VALUES (991112, 991111, 'A111-ART', 'Tornillo hexagonal M8', 'A111ALM', 'A111U', 50, 50, 0.2, 1, 10, 10, 10, 0, 0, 0);
