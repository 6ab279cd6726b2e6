-- 115 AnalisisRiesgo: a customer under risk control whose pending invoice exceeds its granted risk,
-- and a blocked one.
INSERT INTO tbmaestrocliente (idcliente, desccliente, riesgo, riesgoconcedido, bloqueado)
VALUES ('C115EXC', 'Reformas Atlántico', true, 100, false), ('C115BLQ', 'Obras Meseta', false, 0, true);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado)
VALUES (991151, 'FV115-1', DATE '2026-06-01', 'C115EXC', 'EUR', 0);
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, descarticulo, cantidad, precio, importe, importea)
VALUES (991151, 991151, 'Alquiler de andamio', 1, 500, 500, 500);
INSERT INTO tbmaestrooperario (idoperario, descoperario) VALUES ('O115', 'Carmen Vidal');
