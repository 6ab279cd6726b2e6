-- 073 CSB43Cabecera: a collection of 75.50 of the own bank DIABAN (db/app/seed/54_023_Diario.sql) sent in
-- remittance 230001 and returned (Situacion 3, not posted), and the statement's charge of its return
-- (movement 230003, 2024-01-25, pending), which the automatic reconciliation (MNTOCONBAN) links to both.
INSERT INTO tbremesa (idremesa, fecharemesa, idbancopropio, tiporemesa, contabilizado)
VALUES (230001, '2024-01-10', 'DIABAN', 0, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbcobro (idcobro, nfactura, idremesa, idbancopropio, idmoneda, fechavencimiento, impvencimiento, impvencimientoa,
                     impvencimientob, situacion, contabilizado)
VALUES (230001, 'DIADEV-1', 230001, 'DIABAN', 'EUR', '2024-01-25', 75.5, 75.5, 75.5, 3, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43movimientos (idmovimiento, idcsb43, linea, fechaoperacion, fechavalor, conceptocomun, dh, importe,
                                descripcion, idejerciciooperacion, idejerciciovalor, procesado, codigosaldo)
VALUES (230003, 230001, 3, '2024-01-25', '2024-01-25', '06', 'D', 75.5, 'Devolución de recibo', 'DIA24', 'DIA24', false, 1)
ON CONFLICT DO NOTHING;
-- The credit of remittance 230002 (two pending collections, 120 and 80.25), movement 230004 (2024-01-28,
-- pending), which the automatic reconciliation links to the remittance (vCSB43CobrosRemesas).
INSERT INTO tbremesa (idremesa, fecharemesa, idbancopropio, tiporemesa, contabilizado)
VALUES (230002, '2024-01-12', 'DIABAN', 0, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbcobro (idcobro, nfactura, idremesa, idbancopropio, idmoneda, fechavencimiento, impvencimiento, impvencimientoa,
                     impvencimientob, situacion, contabilizado)
VALUES (230002, 'DIAREM-1', 230002, 'DIABAN', 'EUR', '2024-01-28', 120, 120, 120, 0, 0),
       (230003, 'DIAREM-2', 230002, 'DIABAN', 'EUR', '2024-01-28', 80.25, 80.25, 80.25, 0, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbcsb43movimientos (idmovimiento, idcsb43, linea, fechaoperacion, fechavalor, conceptocomun, dh, importe,
                                descripcion, idejerciciooperacion, idejerciciovalor, procesado, codigosaldo)
VALUES (230004, 230001, 4, '2024-01-28', '2024-01-28', '02', 'H', 200.25, 'Abono de remesa', 'DIA24', 'DIA24', false, 2)
ON CONFLICT DO NOTHING;
