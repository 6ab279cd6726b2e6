-- 131 Aseguradora: an insurer, a kind of risk change and a reason of no insurance; a customer it
-- covers up to 1000 with two dues pending for 1500 (its risk is exceeded) and one collected, in
-- euros, from an invoice of January; its risk history (a request granted); a customer it does not
-- cover.
INSERT INTO tbmaestroaseguradora (idaseguradora, descaseguradora, telefono) VALUES ('AS131', 'Crédito y Caución Norte', '944000000');
INSERT INTO tbmaestrotipomodificacionriesgo (idtipomodificacion, desctipomodificacion) VALUES ('SOL131', 'Solicitud inicial');
INSERT INTO tbmaestromotivonoasegurado (idmotivo, descmotivo) VALUES ('M131', 'No interesado') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idaseguradora, limitecapitalasegurado, especial)
VALUES ('C131CLI', 'Maderas Oeste', 'Maderas Oeste S.L.', 'B13100001', 'AS131', 1000, false),
       ('C131SIN', 'Cliente sin seguro', 'Cliente sin seguro S.A.', 'A13100002', NULL, 0, false);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente) VALUES (1310001, 'FV131-1', DATE '2026-01-20', 'C131CLI');
INSERT INTO tbcobro (idcobro, idfactura, nfactura, idcliente, fechavencimiento, fechacobro, impvencimiento, situacion, idmoneda)
VALUES (1310001, 1310001, 'FV131-1', 'C131CLI', DATE '2026-02-20', NULL, 900, 0, 'EUR'),
       (1310002, 1310001, 'FV131-1', 'C131CLI', DATE '2026-03-20', NULL, 600, 0, 'EUR'),
       (1310003, 1310001, 'FV131-1', 'C131CLI', DATE '2026-01-30', DATE '2026-01-30', 300, 1, 'EUR');
INSERT INTO tbhistoricoriesgocliente (id, idcliente, cifcliente, idaseguradora, idtipomodificacion, fechasolicitud, fechaconcedido,
                                      riesgosolicitado, riesgoconcedido)
VALUES (1310001, 'C131CLI', 'B13100001', 'AS131', 'SOL131', DATE '2025-12-01', DATE '2025-12-15', 1500, 1000);
