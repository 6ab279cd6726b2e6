-- 113 ImpresionAlbaranVenta: a customer whose notes print priced (two copies, a mail address) and one
-- whose notes print unpriced, each with a delivery note of counter AV113 (with its customer's copies).
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('AV113', 'Albaranes de venta 113', 'AV113-', 3, 0, true) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('AlbaranVentaCabecera', 'AV113', false) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, idmoneda, email, albaranvalorado, numerocopiasalbaranes)
VALUES ('C113VAL', 'Ferretería Central', 'Ferretería Central S.L.', 'EUR', 'albaranes@ferreteria.example', true, 2),
       ('C113NOV', 'Obras Levante', 'Obras Levante S.A.', 'EUR', NULL, false, 1);
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, idcontador, fechaalbaran, idcliente, idmoneda, estado, imptotal, numerocopiasalbaranes)
VALUES (1130001, 'AV113-1', 'AV113', DATE '2026-05-04', 'C113VAL', 'EUR', 0, 121, 2),
       (1130002, 'AV113-2', 'AV113', DATE '2026-05-05', 'C113NOV', 'EUR', 0, 60.5, 1);
