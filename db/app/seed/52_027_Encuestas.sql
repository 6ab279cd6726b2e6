-- 027 Encuestas: a customer with a satisfaction survey of type SATCLI027 (one dimension, one
-- question) answered "Bien" (8).
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda) VALUES ('C027CLI', 'Hoteles Encuesta', 'Hoteles Encuesta S.A.', 'A02700001', 'EUR');
INSERT INTO tbrhencuestadimension (iddimension, descdimension, idtipoencuesta, principal) VALUES ('D027SERV', 'Servicio', 'SATCLI027', true);
INSERT INTO tbrhencuestapregunta (idpregunta, iddimension, descpregunta, orden) VALUES (270001, 'D027SERV', '¿Cómo valora el plazo de entrega?', 1);
INSERT INTO tbrhencuestaresultado (idresultado, descresultado, valoracion) VALUES ('R027BIEN', 'Bien', 8), ('R027MAL', 'Mal', 2);
INSERT INTO tbrhencuesta (idencuesta, idtipoencuesta, fecha, idcliente, objetivo, estado)
VALUES (270001, 'SATCLI027', DATE '2026-03-01', 'C027CLI', 'Satisfacción del primer trimestre', 0);
INSERT INTO tbrhencuestarespuestas (idencuestarespuesta, idencuesta, iddimension, idpregunta, idresultado, valoracion, texto)
VALUES (270001, 270001, 'D027SERV', 270001, 'R027BIEN', 8, 'Entregas a tiempo');
