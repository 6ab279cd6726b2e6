-- 147 CondicionPago: a condition in two instalments (30 and 60 days, half each) and one at sight.
INSERT INTO tbmaestrocondicionpago (idcondicionpago, desccondicionpago, dtoprontopago, recfinan)
VALUES ('3060', '30 y 60 días', 0, 0), ('CONT', 'Al contado', 2, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbcondicionpagolinea (idcondicionpago, periodo, tipoperiodo, porcentaje)
VALUES ('3060', 30, 'd', 50), ('3060', 60, 'd', 50), ('CONT', 0, 'd', 100);
INSERT INTO tbmaestromotivonoasegurado (idmotivo, descmotivo) VALUES ('DENEG', 'Riesgo denegado')
ON CONFLICT DO NOTHING;
