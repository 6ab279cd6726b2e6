-- 046 PedidoCompra: a purchase order P046-0001 of supplier P046PROV with two lines of an article it
-- sells by quantity scales (2.00 from 1, 1.60 from 50), priced each at its own quantity; a cost of
-- its first line.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial, idmoneda, email)
VALUES ('P046PROV', 'Tornillería Norte', 'Tornillería Norte S.L.', 'EUR', 'pedidos@tornillerianorte.example') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna)
VALUES ('P046-ART', 'Tornillo M8', true, true, 'UD', 'UD') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloproveedor (idproveedor, idarticulo, refproveedor, precio, dto1, udvaloracion)
VALUES ('P046PROV', 'P046-ART', 'TM8-046', 2, 0, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloproveedorlinea (idarticulo, idproveedor, qdesde, precio, dto1)
VALUES ('P046-ART', 'P046PROV', 1, 2, 0), ('P046-ART', 'P046PROV', 50, 1.6, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido, idproveedor, idmoneda, cambioa, cambiob, estado, texto,
                                    imppedido, baseimponible, imptotal)
VALUES (990460, 'P046-0001', '2026-06-10', 'P046PROV', 'EUR', 1, 1, 0, 'Pedido de tornillería', 120, 120, 120);
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, idudmedida, qpedida, qservida, precio,
                                 dto1, dto2, dto3, udvaloracion, importe, importea, importeb, estado, tipolineacompra, fechaentrega)
VALUES (990461, 990460, 'P046-ART', 'Tornillo M8', 'UD', 30, 0, 2, 0, 0, 0, 1, 60, 60, 60, 0, 0, '2026-06-30'),
       (990462, 990460, 'P046-ART', 'Tornillo M8', 'UD', 30, 0, 2, 0, 0, 0, 1, 60, 60, 60, 0, 0, '2026-07-15');
INSERT INTO tbpedidocompralineagasto (idlineagasto, idlineapedido, descgasto, importe, importea, importeb)
VALUES (990463, 990461, 'Transporte', 12, 12, 12);
