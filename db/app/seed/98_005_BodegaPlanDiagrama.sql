-- 005 Bodega: the planned operations' query (BdgCIOperacionesPlan), on a wine of its own so that confirming does
-- not touch what other screens' data show: the tank D098A holds 1000 l of V098-TINTO lot T98 (its stock there),
-- D098B is empty. Both plans are still Planificado: OPP098-D1 is to rack 300 l into D098B (the query confirms it),
-- OPP098-D2 200 l (the query shows it in its side panel).
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, gestionstockporlotes, nserieobligatorio, activo)
VALUES ('V098-TINTO', 'Vino tinto de trasiego a granel', true, false, true) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('V098-TINTO', 'A005', true, 1000) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('V098-TINTO', 'A005', 'T98', 'D098A', 1000) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, ocupacion)
VALUES ('D098A', 'Depósito 098 A', 0, 'N005', 2000, 1000), ('D098B', 'Depósito 098 B', 0, 'N005', 2000, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('c0980000-0000-0000-0000-000000000001', 'V098-TINTO', 'T98', 'A005', 'D098A', '2026-01-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D098A', 'c0980000-0000-0000-0000-000000000001', 1000) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionplan (noperacionplan, idtipooperacion, fecha, iddeposito, estado, descoperacion)
VALUES ('OPP098-D1', 'B005TRA', '2026-06-02', 'D098A', 0, 'Trasiego de T98 a D098B (consulta)'),
       ('OPP098-D2', 'B005TRA', '2026-06-03', 'D098A', 0, 'Trasiego de T98 a D098B (panel)') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionvinoplan (idlineaoperacionvinoplan, noperacionplan, destino, idvino, iddeposito, idarticulo, lote, idalmacen, fecha, cantidad, qdeposito, litros, merma)
VALUES ('00000098-0000-0000-0000-0000000000d1', 'OPP098-D1', false, 'c0980000-0000-0000-0000-000000000001', 'D098A', 'V098-TINTO', 'T98', 'A005', '2026-06-02', 300, 300, 300, 0),
       ('00000098-0000-0000-0000-0000000000d2', 'OPP098-D1', true, NULL, 'D098B', 'V098-TINTO', 'T98', 'A005', '2026-06-02', 300, 300, 300, 0),
       ('00000098-0000-0000-0000-0000000000d3', 'OPP098-D2', false, 'c0980000-0000-0000-0000-000000000001', 'D098A', 'V098-TINTO', 'T98', 'A005', '2026-06-03', 200, 200, 200, 0),
       ('00000098-0000-0000-0000-0000000000d4', 'OPP098-D2', true, NULL, 'D098B', 'V098-TINTO', 'T98', 'A005', '2026-06-03', 200, 200, 200, 0)
ON CONFLICT DO NOTHING;
