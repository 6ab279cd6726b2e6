-- 184 TrazabilidadFactura: a commercial offer, the order line that came from it, the delivery note
-- that served the line and the invoice of that note.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda) VALUES ('C184CLI', 'Construcciones Traza', 'Construcciones Traza S.L.', 'B18400001', 'EUR');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta) VALUES ('C184ART', 'Panel aislante', true, true);
INSERT INTO tbofertacomercialcabecera (idofertacomercial, numoferta, descofertacomercial, fechaoferta, fechaestado, idcliente)
VALUES (1840001, 'OF184-1', 'Paneles nave', DATE '2026-01-20', DATE '2026-02-01', 'C184CLI');
INSERT INTO tbofertacomercialdetalle (idlineaofertadetalle, idofertacomercial, numoferta, idarticulo, descdetalle, precio)
VALUES (1840001, 1840001, 'OF184-1', 'C184ART', 'Panel aislante', 20);
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente) VALUES (1840001, 'PV184-1', DATE '2026-02-05', 'C184CLI');
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, qpedida, qservida, precio, importe, idlineaofertadetalle)
VALUES (1840001, 1840001, 'C184ART', 'Panel aislante', 50, 40, 20, 1000, 1840001);
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente) VALUES (1840001, 'AV184-1', DATE '2026-02-10', 'C184CLI');
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idpedido, idlineapedido, idarticulo, descarticulo, qservida)
VALUES (1840001, 1840001, 1840001, 1840001, 'C184ART', 'Panel aislante', 40);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, usuarioaudi) VALUES (1840001, 'FV184-1', DATE '2026-02-28', 'C184CLI', 'admin');
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, idlineaalbaran)
VALUES (1840001, 1840001, 'C184ART', 'Panel aislante', 40, 20, 800, 1840001);
