-- 148 ConsRiesgoClte: a customer under risk control granted 5000 with an open order line (half of
-- 2000 served: 1000 pending), a delivery note line not invoiced (800), an invoice not posted (500)
-- and a due not collected (1200) besides one collected (300): 3500 consumed, 1500 left.
INSERT INTO tbmaestrocliente (idcliente, desccliente, riesgo, riesgoconcedido) VALUES ('C148CLI', 'Suministros Levante', true, 5000);
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente) VALUES (1480001, 'PV148-1', DATE '2026-03-02', 'C148CLI');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta) VALUES ('C148ART', 'Bomba de agua', true, true);
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, qpedida, qservida, importe, importea, estado)
VALUES (1480001, 1480001, 'C148ART', 10, 5, 2000, 2000, 1);
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente) VALUES (1480001, 'AV148-1', DATE '2026-03-05', 'C148CLI');
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, importe, importea, estadofactura) VALUES (1480001, 1480001, 800, 800, 0);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, estado)
VALUES (1480001, 'FV148-1', DATE '2026-03-06', 'C148CLI', 0), (1480002, 'FV148-2', DATE '2026-02-01', 'C148CLI', 1);
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, importe, importea) VALUES (1480001, 1480001, 500, 500);
INSERT INTO tbcobro (idcobro, idfactura, nfactura, idcliente, fechavencimiento, fechacobro, impvencimiento, impvencimientoa, situacion)
VALUES (1480001, 1480002, 'FV148-2', 'C148CLI', DATE '2026-03-01', NULL, 1200, 1200, 0),
       (1480002, 1480002, 'FV148-2', 'C148CLI', DATE '2026-02-15', DATE '2026-02-15', 300, 300, 1);
