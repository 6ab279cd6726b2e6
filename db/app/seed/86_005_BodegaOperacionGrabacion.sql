-- 005/064 cellar operations' save (OPB): the counters that number a new operation (BdgOperacion,
-- NOperacion) and a new planned operation (BdgOperacionPlan, NOperacionPlan), each its entity's default.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin)
VALUES ('BOP', 'Operaciones de bodega', 'OP', 1, 6, false, 1, 999999),
       ('BOPPL', 'Operaciones de bodega planificadas', 'OPP', 1, 6, false, 1, 999999)
ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado)
VALUES ('BdgOperacion', 'BOP', true), ('BdgOperacionPlan', 'BOPPL', true)
ON CONFLICT DO NOTHING;

-- An operation to save: the wine W861 (lot L86A, 100 l in D086A, its stock there) and the deposit
-- D086B holding W862 (lot L86B, 50 l and its stock); the operation type T086 imputes its material
-- M086-SO2 globally on the real operation; a planned operation OPP086 still open.
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('A086', 'Bodega de operaciones') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, gestionstockporlotes, activo)
VALUES ('V086-VINO', 'Vino de operaciones a granel', true, true), ('M086-SO2', 'Sulfuroso', false, true),
       ('M086-BAJA', 'Clarificante dado de baja', false, false) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('V086-VINO', 'A086', true, 150) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('V086-VINO', 'A086', 'L86A', 'D086A', 100), ('V086-VINO', 'A086', 'L86B', 'D086B', 50) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, capacidad, ocupacion)
VALUES ('D086A', 'Depósito de operaciones A', 0, 1000, 100), ('D086B', 'Depósito de operaciones B', 0, 1000, 50),
       ('D086C', 'Depósito de operaciones C (vacío)', 0, 1000, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('c0860000-0000-0000-0000-000000000001', 'V086-VINO', 'L86A', 'A086', 'D086A', '2025-10-01'),
       ('c0860000-0000-0000-0000-000000000002', 'V086-VINO', 'L86B', 'A086', 'D086B', '2025-10-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D086A', 'c0860000-0000-0000-0000-000000000001', 100),
       ('D086B', 'c0860000-0000-0000-0000-000000000002', 50) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacion (idtipooperacion, desctipooperacion, tipomovimiento, permitirmerma, porcmermamaxima, imputacionrealmaterial)
VALUES ('T086', 'Trasiego con sulfuroso', 3, true, 5, true) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacionmaterial (idtipooperacion, idarticulo, cantidad) VALUES ('T086', 'M086-SO2', 0.02) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionplan (noperacionplan, idtipooperacion, fecha, estado)
VALUES ('OPP086', 'T086', '2025-11-01', 0) ON CONFLICT DO NOTHING;

-- A saved operation OP086 that made W863 (lot L86C, 30 l in D086D, its stock there), to change its
-- destination's deposit (to the empty D086E) and its lot.
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, capacidad, ocupacion)
VALUES ('D086D', 'Depósito de operaciones D', 0, 1000, 30), ('D086E', 'Depósito de operaciones E', 0, 1000, 0),
       ('D086F', 'Depósito de operaciones F', 0, 1000, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha, noperacion)
VALUES ('c0860000-0000-0000-0000-000000000003', 'V086-VINO', 'L86C', 'A086', 'D086D', '2025-10-02', 'OP086') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D086D', 'c0860000-0000-0000-0000-000000000003', 30) ON CONFLICT DO NOTHING;
UPDATE tbarticuloalmacen SET stockfisico = 180 WHERE idarticulo = 'V086-VINO' AND idalmacen = 'A086';
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('V086-VINO', 'A086', 'L86C', 'D086D', 30) ON CONFLICT DO NOTHING;
UPDATE tbmaestroarticulo SET precioestandara = 1 WHERE idarticulo = 'V086-VINO';
-- The lots' stock came in by these movements (the stock's history, which the inventory closings read).
INSERT INTO tbhistoricomovimiento (idlineamovimiento, idmovimiento, idarticulo, idalmacen, fechadocumento, idtipomovimiento, cantidad, documento, lote, ubicacion) VALUES
    (908601, 908601, 'V086-VINO', 'A086', '2025-10-01', 1, 100, 'E086', 'L86A', 'D086A'),
    (908602, 908601, 'V086-VINO', 'A086', '2025-10-01', 1, 50, 'E086', 'L86B', 'D086B'),
    (908603, 908603, 'V086-VINO', 'A086', '2025-10-02', 1, 30, 'E086', 'L86C', 'D086D') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacion (noperacion, fecha, idtipooperacion) VALUES ('OP086', '2025-10-02', 'T086') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionvino (idlineaoperacionvino, noperacion, destino, idvino, iddeposito, idarticulo, lote, idalmacen, cantidad)
VALUES ('c0860000-0000-0000-0000-0000000000a3', 'OP086', true, 'c0860000-0000-0000-0000-000000000003', 'D086D', 'V086-VINO', 'L86C', 'A086', 30)
ON CONFLICT DO NOTHING;
