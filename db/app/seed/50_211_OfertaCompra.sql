-- 211 OfertaCompra: an article bought by the unit from two suppliers, its default warehouse; the
-- counter of offers; an offer awarded to the first supplier (its order still to make) and one in
-- progress asked of the second.
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('O211U', 'Unidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('O211ALM', 'Almacén de compras') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda)
VALUES ('O211PROV', 'Ferretería Central', 'EUR'), ('O211PROV2', 'Herramientas del Norte', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna)
VALUES ('O211-ART', 'Taladro percutor', true, true, 'O211U', 'O211U') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado) VALUES ('O211-ART', 'O211ALM', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('OFEC', 'Ofertas de compra', 'OC', 1, 4, false), ('PEDC', 'Pedidos de compra', 'PC', 1, 4, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado)
VALUES ('OfertaCabecera', 'OFEC', true), ('PedidoCompraCabecera', 'PEDC', true) ON CONFLICT DO NOTHING;
INSERT INTO tbofertacabecera (idoferta, descoferta, fechaoferta, estado, fechaestado, idorigenoferta, idarticulo, idudcompra,
                              idudinterna, qoferta, qofertainterna, fechaentrega, fechatoperesp)
VALUES ('O211-0001', 'Taladros para el taller', '2026-06-01', 2, '2026-06-05', 0, 'O211-ART', 'O211U', 'O211U', 20, 20, '2026-06-30', '2026-06-10'),
       ('O211-0002', 'Taladros de reserva', '2026-06-02', 0, '2026-06-02', 0, 'O211-ART', 'O211U', 'O211U', 5, 5, '2026-07-15', '2026-06-20');
INSERT INTO tbofertalinea (idlineaoferta, idoferta, idproveedor, descproveedor, idudcompra, factor, qcompra, precioofertado,
                           dto1, importe, idmoneda, enviado, confirmado, adjudicado, fechaconf, fechaentr, sunumoferta)
VALUES (992111, 'O211-0001', 'O211PROV', 'Ferretería Central', 'O211U', 1, 20, 45, 10, 810, 'EUR', true, true, true, '2026-06-05', '2026-06-28', 'FC-77'),
       (992112, 'O211-0002', 'O211PROV2', 'Herramientas del Norte', 'O211U', 1, 5, 0, 0, 0, 'EUR', false, false, false, NULL, '2026-07-15', NULL);
