-- 052 Programa: a customer and an article it buys at 12.5; its programme with a line to deliver in
-- March (confirmed) and one in April; an order with a line from the programme, its delivery note
-- and the invoice of that note.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda) VALUES ('C052CLI', 'Automoción Sur', 'Automoción Sur S.A.', 'A05200001', 'EUR');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta) VALUES ('C052ART', 'Soporte de motor', true, true);
INSERT INTO tbarticulocliente (idarticulo, idcliente, refcliente, precio) VALUES ('C052ART', 'C052CLI', 'SM-01', 12.5);
INSERT INTO tbprogramacabecera (idprograma, descprograma, programacliente, fechaprograma, idcliente, idmoneda, activo, edi)
VALUES ('PR052-1', 'Soportes primer semestre', 'CLI-2026-1', DATE '2026-01-10', 'C052CLI', 'EUR', true, false);
INSERT INTO tbprogramalinea (idlineaprograma, idprograma, idordenlinea, idarticulo, descarticulo, qprevista, confirmada,
                             fechaentrega, precio, importe)
VALUES (520001, 'PR052-1', 1, 'C052ART', 'Soporte de motor', 100, 1, DATE '2026-03-15', 12.5, 1250),
       (520002, 'PR052-1', 2, 'C052ART', 'Soporte de motor', 80, 0, DATE '2026-04-15', 12.5, 1000);
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente) VALUES (520001, 'PV052-1', DATE '2026-03-01', 'C052CLI');
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, qpedida, idprograma)
VALUES (520001, 520001, 'C052ART', 'Soporte de motor', 100, 'PR052-1');
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente) VALUES (520001, 'AV052-1', DATE '2026-03-15', 'C052CLI');
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idpedido, idlineapedido, idarticulo) VALUES (520001, 520001, 520001, 520001, 'C052ART');
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente) VALUES (520001, 'FV052-1', DATE '2026-03-31', 'C052CLI');
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, cantidad, idlineaalbaran) VALUES (520001, 520001, 'C052ART', 100, 520001);
