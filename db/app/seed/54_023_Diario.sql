-- 023 Diario: a consolidation year (DIA24C) that consolidates the company's year DIA24 at 100%, and
-- its elimination year (DIA24E), with their periods and chart of accounts; the group year's
-- journal holds DIA24's sale as consolidated, the elimination year the reverse of its sale to the group (an eliminated line).
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, ultimomescerrado, consolidacion, eliminacion,
                                idejercicioeliminacion, visiblediario)
VALUES ('DIA24C', 'Consolidado 2024', '2024-01-01', '2024-12-31', 9, 1, false, true, 'EUR', 'EUR', 0, true, false, 'DIA24E', true),
       ('DIA24E', 'Eliminación 2024', '2024-01-01', '2024-12-31', 9, 1, false, true, 'EUR', 'EUR', 0, false, true, NULL, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocierre (idejercicio, idmescierre, descmescierre, fechadesde, fechahasta, secuencia)
SELECT y, m, CASE m WHEN 0 THEN 'Apertura' WHEN 13 THEN 'Regularización' WHEN 14 THEN 'Cierre' ELSE 'Mes ' || m END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + (m - 1) * interval '1 month' END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + m * interval '1 month' - interval '1 day' END, m
  FROM generate_series(0, 14) m, (VALUES ('DIA24C'), ('DIA24E')) y(y)
ON CONFLICT DO NOTHING;
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT y, idccontable, descccontable, auxiliar
  FROM tbplancontable, (VALUES ('DIA24C'), ('DIA24E')) y(y)
 WHERE idejercicio = 'DIA24'
ON CONFLICT DO NOTHING;
-- The sales to the group's companies are an intercompany balance: the elimination year eliminates them.
UPDATE tbplancontable SET eliminacion = true WHERE idejercicio = 'DIA24E' AND idccontable = '700000001';

INSERT INTO tbmaestroconsolidacion (idejercicio, idempresaconsolidacion, idejercicioconsolidacion, descempresaconsolidacion,
                                    databasenameconsolidacion, esquema, porcentaje, fechaultimaconsolidacion)
VALUES ('DIA24C', 'd0000000-0000-0000-0000-000000000001', 'DIA24', 'Empresa', 'expertis_app', 'public', 100, '2024-12-31')
ON CONFLICT DO NOTHING;

INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb, mes, oficial,
                              idbbddconsolidacion, idempresaconsolidacion, idejercicioconsolidacion, eliminacion)
VALUES (230201, 'DIA24C', 1, '2024-01-15', 0, '572000001', 'Venta al contado', 'D', 1000, 1000, 1000, 0, 1000, 0, 1, true,
        'd0000000-0000-0000-0000-000000000001', 'D0000000-0000-0000-0000-000000000001', 'DIA24', false),
       (230202, 'DIA24C', 1, '2024-01-15', 0, '700000001', 'Venta al contado', 'H', -1000, -1000, 0, 1000, 0, 1000, 1, true,
        'd0000000-0000-0000-0000-000000000001', 'D0000000-0000-0000-0000-000000000001', 'DIA24', false),
       (230211, 'DIA24E', 1, '2024-01-15', 0, '700000001', 'Venta al contado', 'D', 1000, 1000, 1000, 0, 1000, 0, 1, true,
        'd0000000-0000-0000-0000-000000000001', 'D0000000-0000-0000-0000-000000000001', 'DIA24', true)
ON CONFLICT DO NOTHING;

-- The bank reconciliation (MNTOCONBAN): an own bank account (2300 0001 00 0000000001) and a statement
-- read for it with two movements: the sale collected (1000, processed and reconciled with the
-- bank's line 230001 of entry 1) and a charge of 250 still pending, whose doubtful candidate is
-- line 230002.
INSERT INTO tbmaestrobanco (idbanco, descbanco) VALUES ('2300', 'Banco Diario') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobancopropio (idbancopropio, descbancopropio, idbanco, sucursal, digitocontrol, ncuenta)
VALUES ('DIABAN', 'Banco Diario', '2300', '0001', '00', '0000000001')
ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43cabecera (idcsb43, idbancopropio, idbanco, idoficina, cuenta, digitocontrol, fechainicial, fechafinal,
                             nombrefichero, ccontable)
VALUES (230001, 'DIABAN', '2300', '0001', '0000000001', '00', '2024-01-01', '2024-01-31', 'extracto_diario.txt', '572000001')
ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43movimientos (idmovimiento, idcsb43, linea, fechaoperacion, fechavalor, conceptocomun, dh, importe,
                                descripcion, idejerciciooperacion, idejerciciovalor, procesado, idapunte, idapuntesdudosos, codigosaldo)
VALUES (230001, 230001, 1, '2024-01-15', '2024-01-15', '02', 'H', 1000, 'Cobro venta al contado', 'DIA24', 'DIA24', true, 230001, NULL, 2),
       (230002, 230001, 2, '2024-01-20', '2024-01-20', '12', 'D', 250, 'Cargo pendiente', 'DIA24', 'DIA24', false, NULL, '230002', 1)
ON CONFLICT DO NOTHING;

-- The collection and the payment the statement's movements 230011 and 230012 bring (their
-- doubtful candidates), for the reconciliation's "Contabilizar Cobro" and "Contabilizar Pago": a
-- customer's due of 300 on his account and a supplier's of 200 on his, neither posted; the own
-- bank's account is the statement's.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES ('DIA24', '400000001', 'Proveedor Diario', true)
ON CONFLICT DO NOTHING;
UPDATE tbmaestrobancopropio SET ccontable = '572000001' WHERE idbancopropio = 'DIABAN';
INSERT INTO tbcobro (idcobro, nfactura, idcliente, idmoneda, cambioa, cambiob, fechavencimiento, impvencimiento,
                     impvencimientoa, impvencimientob, situacion, contabilizado, ccontable)
VALUES (230011, 'DIAFV-1', 'V001CLI', 'EUR', 1, 1, '2024-02-10', 300, 300, 300, 0, 0, '430000001')
ON CONFLICT DO NOTHING;
INSERT INTO tbpago (idpago, nfactura, idproveedor, idmoneda, cambioa, cambiob, fechavencimiento, impvencimiento,
                    impvencimientoa, impvencimientob, situacion, contabilizado, ccontable)
VALUES (230011, 'DIAFC-1', 'A4PROV', 'EUR', 1, 1, '2024-02-12', 200, 200, 200, 0, 0, '400000001')
ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43movimientos (idmovimiento, idcsb43, linea, fechaoperacion, fechavalor, conceptocomun, dh, importe,
                                descripcion, idejerciciooperacion, idejerciciovalor, procesado, idcobrosdudosos, idpagosdudosos, codigosaldo)
VALUES (230011, 230001, 5, '2024-02-10', '2024-02-10', '02', 'H', 300, 'Cobro DIAFV-1', 'DIA24', 'DIA24', false, '230011', NULL, 2),
       (230012, 230001, 6, '2024-02-12', '2024-02-12', '12', 'D', 200, 'Pago DIAFC-1', 'DIA24', 'DIA24', false, NULL, '230011', 1)
ON CONFLICT DO NOTHING;
