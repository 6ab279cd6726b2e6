-- 218 ImpresionPedidoCompra: an order of supplier S057PROV (57 SolicitudCompra's seed) not yet sent.
UPDATE tbmaestroproveedor SET email = 'pedidos@suministros.example' WHERE idproveedor = 'S057PROV';
INSERT INTO tbpedidocompracabecera (idpedido, npedido, idcontador, fechapedido, idproveedor, idmoneda, estado, pedidoenviado)
VALUES (992181, 'PC-S218', 'PEDC', '2026-06-02', 'S057PROV', 'EUR', 0, false);
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, qpedida, qservida, precio, importe, estado)
VALUES (992181, 992181, 'S057-ART', 'Guante de trabajo', 5, 0, 4, 20, 0);
