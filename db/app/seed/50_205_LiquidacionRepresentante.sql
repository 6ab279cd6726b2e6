-- 205 LiquidacionRepresentante: an agent and an invoice of two lines, each with the agent's
-- commission pending to settle.
INSERT INTO tbmaestrorepresentante (idrepresentante, descrepresentante) VALUES ('R205', 'Ana Gil');
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('C205CLI', 'Distribuciones Levante');
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado)
VALUES (992051, 'FV205-1', DATE '2026-05-10', 'C205CLI', 'EUR', 0);
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea)
VALUES (992051, 992051, NULL, 'Servicio de instalación', 1, 1000, 1000, 1000),
       (992052, 992051, NULL, 'Material de montaje', 4, 100, 400, 400);
INSERT INTO tbfacturaventarepresentante (marcarepresentante, idlineafactura, idrepresentante, porcentaje, comision, estadocomision, importeliquidado)
VALUES (992051, 992051, 'R205', 5, 50, 0, 0), (992052, 992052, 'R205', 5, 20, 0, 0);
