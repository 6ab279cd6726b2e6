-- 123 ConsultaPV: a customer, an item and an order with two lines (one pending, one served) for
-- the sales order lines query.
INSERT INTO tbmaestrocliente (idcliente, desccliente, idgrupocliente) VALUES ('CPV123CLI', 'Ferretería Consulta PV', 'CPV123GRP');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo) VALUES ('CPV123-ART', 'Martillo de consulta');
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente) VALUES (991231, 'PV-C123', '2026-05-04', 'CPV123CLI');
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, qpedida, qservida, precio, importe, estado, fechaentrega)
VALUES (991231, 991231, 'CPV123-ART', 'Martillo de consulta', NULL, 12, 0, 9.5, 114, 0, '2026-05-20'),
       (991232, 991231, 'CPV123-ART', 'Martillo de consulta', NULL, 3, 3, 9.5, 28.5, 2, '2026-05-21');
