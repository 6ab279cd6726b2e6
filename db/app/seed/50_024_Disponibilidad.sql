-- 024 Disponibilidad: an article bought and sold (D024-TORN) with 100 units in one warehouse and 10 in
-- another, a sales order with two pending lines (30 due on 10 June, 90 on 20 June), a purchase order
-- line of 40 due on 15 June, a kit (D024-KIT, 2 screws and 1 nut per kit) and a project material of
-- 5 units to ship on 12 June; a supplier and the article's purchase data.
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen, activo) VALUES ('D024A1', 'Almacén general', true), ('D024A2', 'Almacén auxiliar', true);
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('D024T', 'Ferretería');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, activo, compra, venta, kit)
VALUES ('D024-TORN', 'Tornillo M8', 'D024T', true, true, true, false),
       ('D024-TUER', 'Tuerca M8', 'D024T', true, true, true, false),
       ('D024-KIT', 'Kit de fijación', 'D024T', true, false, true, true);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico, puntopedido, stockseguridad)
VALUES ('D024-TORN', 'D024A1', true, 100, 50, 20), ('D024-TORN', 'D024A2', false, 10, 0, 0),
       ('D024-TUER', 'D024A1', true, 30, 0, 0);
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad)
VALUES ('D024-KIT', 'D024-TORN', 2), ('D024-KIT', 'D024-TUER', 1);
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('D024CLI', 'Montajes del Valle');
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, prioridad)
VALUES (990241, 'PV-D024', '2026-06-01', 'D024CLI', 2);
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, qpedida, qservida, precio, precioa, estado, fechaentrega)
VALUES (990241, 990241, 'D024-TORN', 'Tornillo M8', 'D024A1', 30, 0, 0.5, 0.5, 0, '2026-06-10'),
       (990242, 990241, 'D024-TORN', 'Tornillo M8', 'D024A1', 100, 10, 0.5, 0.5, 1, '2026-06-20');
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('D024PROV', 'Tornillería Industrial');
INSERT INTO tbarticuloproveedor (idarticulo, idproveedor, precio, dto1, predeterminado)
VALUES ('D024-TORN', 'D024PROV', 0.2, 5, true);
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido, idproveedor, estado)
VALUES (990241, 'PC-D024', '2026-06-01', 'D024PROV', 0);
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, qpedida, qservida, precio, estado, fechaentrega)
VALUES (990241, 990241, 'D024-TORN', 'Tornillo M8', 'D024A1', 40, 0, 0.2, 0, '2026-06-15');
INSERT INTO tbobracabecera (idobra, nobra, descobra, idcliente) VALUES (990241, 'OB-D024', 'Nave de montaje', 'D024CLI');
INSERT INTO tbobramaterial (idlineamaterial, idobra, idarticulo, descarticulo, idalmacen, qprev, qservida, expedible, fechainicio)
VALUES (990241, 990241, 'D024-TORN', 'Tornillo M8', 'D024A1', 5, 0, true, '2026-06-12');
-- The counter of the purchase orders made from the sales order proposal.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('D024PC', 'Pedidos de compra desde disponibilidad', 'PD', 1, 4, false) ON CONFLICT DO NOTHING;
