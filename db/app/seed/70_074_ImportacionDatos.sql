-- 074/181 ImportacionDatos: the payment conditions (147) as a header the import fills with its
-- instalments (tbCondicionPagoLinea, related by IDCondicionPago), the instalments' fields, and two
-- conditions without instalments to import them into (C074A, C074B).
INSERT INTO tbtablasimportaciondatos (tabla, desctabla, entidad, tablahija, camporelacion1, insercionDirecta)
VALUES ('tbMaestroCondicionPago', 'Condiciones de pago', 'CondicionPago', 'tbCondicionPagoLinea', 'IDCondicionPago', false),
       ('tbCondicionPagoLinea', 'Vencimientos de las condiciones de pago', 'CondicionPagoLinea', NULL, NULL, false);
INSERT INTO tbcampostablasimportaciondatos (tabla, campo, orden, tipocampo, longitud, espk, esautonumerico, aceptanulls, valorunico, valorpred, aplicarbr)
VALUES ('tbCondicionPagoLinea', 'IDCondicionPago', 1, 0, 10, true, false, false, false, NULL, false),
       ('tbCondicionPagoLinea', 'Periodo', 2, 1, 4, true, false, false, false, NULL, false),
       ('tbCondicionPagoLinea', 'TipoPeriodo', 3, 0, 4, false, false, true, false, NULL, false),
       ('tbCondicionPagoLinea', 'Porcentaje', 4, 2, 8, false, false, true, false, NULL, false);
INSERT INTO tbmaestrocondicionpago (idcondicionpago, desccondicionpago, dtoprontopago, recfinan)
VALUES ('C074A', 'Importada a 30 y 60 días', 0, 0), ('C074B', 'Importada al contado', 0, 0);
