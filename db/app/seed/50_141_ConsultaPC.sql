-- 141 ConsultaPC: a supplier, an item and an order with a pending line for the purchase order
-- lines query.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('CPC141PRV', 'Suministros Consulta PC');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo) VALUES ('CPC141-ART', 'Tenaza de consulta');
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido, idproveedor) VALUES (991411, 'PC-C141', '2026-04-02', 'CPC141PRV');
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, qpedida, qservida, precio, importe, estado, fechaentrega)
VALUES (991411, 991411, 'CPC141-ART', 'Tenaza de consulta', 20, 5, 4, 80, 1, '2026-04-15');
