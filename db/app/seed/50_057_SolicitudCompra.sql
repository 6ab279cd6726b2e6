-- 057 SolicitudCompra: a request of operator S057OP with two lines of an article its supplier
-- sells, and the counters of requests and purchase orders (PrcCrearPedidoCompraSolicitudCompra).
INSERT INTO tbmaestrooperario (idoperario, descoperario) VALUES ('S057OP', 'Comprador de solicitudes') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda) VALUES ('S057PROV', 'Suministros Industriales', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna)
VALUES ('S057-ART', 'Guante de trabajo', true, true, 'KG', 'KG') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('SOLC', 'Solicitudes de compra', 'SC', 1, 4, false), ('PEDC', 'Pedidos de compra', 'PC', 1, 4, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado)
VALUES ('SolicitudCompraCabecera', 'SOLC', true), ('PedidoCompraCabecera', 'PEDC', true) ON CONFLICT DO NOTHING;
INSERT INTO tbsolicitudcompracabecera (idsolicitud, descsolicitud, fechasolicitud, fechatoperesp, idoperario)
VALUES ('S057-0001', 'Material de seguridad', '2026-06-01', '2026-06-15', 'S057OP');
INSERT INTO tbsolicitudcompralinea (idlineasolicitud, idsolicitud, idarticulo, descarticulo, idudcompra, fechaentrega,
                                    qsolicitada, qtramitada, qpendiente, idproveedor, precio, dto1, udvaloracion, estado)
VALUES (990571, 'S057-0001', 'S057-ART', 'Guante de trabajo', 'KG', '2026-06-20', 10, 0, 10, 'S057PROV', 4, 10, 1, 0),
       (990572, 'S057-0001', 'S057-ART', 'Guante de trabajo', 'KG', '2026-06-25', 6, 0, 6, 'S057PROV', 4, 0, 1, 0);
