-- 046 PedidoCompra: a purchase order P046-0002 of 135's supplier C135PROV with a line of 100 screws
-- C135ART, which its contract CT135-1 (5000 at 0.05 in 2026) may be called on; and a purchase
-- programme PG046-1 of the same supplier with a line of 045's table P045-MESA, whose work order
-- OF045-0001 (its assembly at sequence 10) the line may be for.
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido, idproveedor, idmoneda, cambioa, cambiob, estado)
VALUES (9650461, 'P046-0002', '2026-06-12', 'C135PROV', 'EUR', 1, 1, 0);
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, idudmedida, qpedida, qservida, precio,
                                 dto1, dto2, dto3, udvaloracion, importe, importea, importeb, estado, tipolineacompra, fechaentrega)
VALUES (9650461, 9650461, 'C135ART', 'Tornillo M6', 'UD', 100, 0, 0.06, 0, 0, 0, 1, 6, 6, 6, 0, 0, '2026-06-30');
INSERT INTO tbprogramacompracabecera (idprograma, fechaprograma, idproveedor, idmoneda, activo, texto)
VALUES ('PG046-1', '2026-06-01', 'C135PROV', 'EUR', true, 'Tableros para las mesas');
INSERT INTO tbprogramacompralinea (idlineaprograma, idprograma, idordenlinea, idarticulo, descarticulo, idudmedida, factor,
                                   fechaentrega, qprevista, qconfirmada, qservida, confirmada, precio, dto1, udvaloracion, importe)
VALUES (9650462, 'PG046-1', 1, 'P045-MESA', 'Mesa de comedor', 'UD', 1, '2026-07-15', 10, 0, 0, 0, 0, 0, 1, 0);
