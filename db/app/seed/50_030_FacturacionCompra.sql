-- 030 FacturacionCompra: the counter of purchase invoices, a VAT type of 21 %, an article of that VAT
-- type, its unit, warehouse and supplier, and a delivery note of that supplier with a line still to
-- invoice.
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('F030U', 'Unidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('F030ALM', 'Almacén de ferretería') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda) VALUES ('F030PROV', 'Suministros del Ebro', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('FRAC', 'Facturas de compra', 'FC', 1, 4, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('FacturaCompraCabecera', 'FRAC', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor) VALUES ('F030G', 'General 21%', 21) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna, idtipoiva)
VALUES ('F030-ART', 'Arandela plana M8', true, true, 'F030U', 'F030U', 'F030G') ON CONFLICT DO NOTHING;
INSERT INTO tbalbarancompracabecera (idalbaran, nalbaran, fechaalbaran, idproveedor, idmoneda, cambioa, cambiob, estado)
VALUES (990301, 'AC-F030', '2026-06-12', 'F030PROV', 'EUR', 1, 1, 0);
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, idudmedida, qservida, qinterna,
                                  precio, udvaloracion, importe, importea, importeb, estadostock, estadofactura, tipolineaalbaran, qfacturada)
VALUES (990302, 990301, 'F030-ART', 'Arandela plana M8', 'F030ALM', 'F030U', 200, 200, 0.05, 1, 10, 10, 10, 1, 0, 0, 0);
