-- 124 PrepararExp: the default warehouse, a warehouse with 30 units of an article and a blocked one,
-- a customer with two pending order lines (20 units shippable from stock, 50 not) and one line on
-- the blocked warehouse; a delivery programme line not yet confirmed.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('ALM_PREDET', 'Almacén predeterminado', 'P124ALM')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen, bloqueado)
VALUES ('P124ALM', 'Almacén de expediciones', false), ('P124BLQ', 'Almacén bloqueado', true);
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('P124T', 'Expedibles');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, activo) VALUES ('P124-ART', 'Bisagra', 'P124T', true);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('P124-ART', 'P124ALM', true, 30), ('P124-ART', 'P124BLQ', false, 100);
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('P124CLI', 'Cerrajería Norte');
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, pedidocliente)
VALUES (991241, 'PV-P124', '2026-04-01', 'P124CLI', 'OC-55');
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, qpedida, qservida, precio, precioa, estado, fechaentrega)
VALUES (991241, 991241, 'P124-ART', 'Bisagra', 'P124ALM', 20, 0, 2, 2, 0, '2026-04-10'),
       (991242, 991241, 'P124-ART', 'Bisagra', 'P124ALM', 50, 0, 2, 2, 0, '2026-04-20'),
       (991243, 991241, 'P124-ART', 'Bisagra', 'P124BLQ', 5, 0, 2, 2, 0, '2026-04-20');
INSERT INTO tbprogramacabecera (idprograma, descprograma, idcliente, idalmacen) VALUES ('PRG-P124', 'Programa de bisagras', 'P124CLI', 'P124ALM');
INSERT INTO tbprogramalinea (idlineaprograma, idprograma, idarticulo, descarticulo, idalmacen, qprevista, confirmada, fechaentrega, precio)
VALUES (991241, 'PRG-P124', 'P124-ART', 'Bisagra', 'P124ALM', 40, 0, '2026-05-01', 2);
