-- 005 Bodega: a planned operation for the planned operations' query's bulk confirmation
-- (BdgCIOperacionesPlan, "Confirmación masiva"): OPP098-M1 is to rack 100 l of T98 (98_005_BodegaPlanDiagrama)
-- from D098A into the empty tank D098M.
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, ocupacion)
VALUES ('D098M', 'Depósito 098 M', 0, 'N005', 2000, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionplan (noperacionplan, idtipooperacion, fecha, iddeposito, estado, descoperacion)
VALUES ('OPP098-M1', 'B005TRA', '2026-06-04', 'D098A', 0, 'Trasiego de T98 a D098M (confirmación masiva)') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionvinoplan (idlineaoperacionvinoplan, noperacionplan, destino, idvino, iddeposito, idarticulo, lote, idalmacen, fecha, cantidad, qdeposito, litros, merma)
VALUES ('00000098-0000-0000-0000-0000000000e1', 'OPP098-M1', false, 'c0980000-0000-0000-0000-000000000001', 'D098A', 'V098-TINTO', 'T98', 'A005', '2026-06-04', 100, 100, 100, 0),
       ('00000098-0000-0000-0000-0000000000e2', 'OPP098-M1', true, NULL, 'D098M', 'V098-TINTO', 'T98', 'A005', '2026-06-04', 100, 100, 100, 0)
ON CONFLICT DO NOTHING;
