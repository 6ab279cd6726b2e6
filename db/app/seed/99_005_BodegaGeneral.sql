-- 005 Bodega (064 BdgGeneral / BdgDiagramaDeposito, OPG): two empty 2000 l tanks D099A and D099B; a work order
-- OF099-1 making 100 of V005-TINTO whose material line is the wine V005-TINTO itself (1 per unit);
-- a 2025 grape intake E-9901 of 500 kg (variety B005TEM, red: the harvest's item V001-ART) that is
-- still to go into a deposit.
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, ocupacion, idudmedida)
VALUES ('D099A', 'Depósito 099 A', 0, NULL, 2000, 0, 'L'), ('D099B', 'Depósito 099 B', 0, NULL, 2000, 0, 'L') ON CONFLICT DO NOTHING;
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, qfabricar, estado)
VALUES (990991, 'OF099-1', 'V005-TINTO', 100, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbordenestructura (idordenestructura, idorden, norden, idcomponente, cantidad, qnecesaria)
VALUES (990992, 990991, 'OF099-1', 'V005-TINTO', 1, 100) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, idvariedad, neto)
VALUES (990993, 'E-9901', 2025, DATE '2025-10-01', 'B005TEM', 500) ON CONFLICT DO NOTHING;

-- Two wines of V005-TINTO for the proposals that save operations (PrcPropuestaOperacion), by a racking
-- type B099TRA that imputes nothing (no materials, labour, centres, sundries or analysis): T99C, 800 l
-- in D099C, whose planned racking OPP099-1 takes 300 l to D099D; and T99E, 400 l in D099E, that the
-- diagram racks into D099F. Each lot has its stock at its deposit.
INSERT INTO tbbdgtipooperacion (idtipooperacion, desctipooperacion, tipomovimiento, tipoorigen, tipodestino)
VALUES ('B099TRA', 'Trasiego sin imputaciones', 3, 0, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, ocupacion, idudmedida)
VALUES ('D099C', 'Depósito 099 C', 0, NULL, 2000, 800, 'L'), ('D099D', 'Depósito 099 D', 0, NULL, 2000, 0, 'L'),
       ('D099E', 'Depósito 099 E', 0, NULL, 2000, 400, 'L'), ('D099F', 'Depósito 099 F', 0, NULL, 2000, 0, 'L')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('c0990000-0000-0000-0000-000000000001', 'V005-TINTO', 'T99C', 'A005', 'D099C', DATE '2025-10-01'),
       ('c0990000-0000-0000-0000-000000000002', 'V005-TINTO', 'T99E', 'A005', 'D099E', DATE '2025-10-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D099C', 'c0990000-0000-0000-0000-000000000001', 800), ('D099E', 'c0990000-0000-0000-0000-000000000002', 400) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('V005-TINTO', 'A005', 'T99C', 'D099C', 800), ('V005-TINTO', 'A005', 'T99E', 'D099E', 400) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionplan (noperacionplan, idtipooperacion, fecha, estado)
VALUES ('OPP099-1', 'B099TRA', DATE '2026-02-01', 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionvinoplan (idlineaoperacionvinoplan, noperacionplan, destino, idvino, iddeposito, idarticulo, lote, idalmacen, fecha, cantidad)
VALUES ('c0990000-0000-0000-0000-000000000011', 'OPP099-1', false, 'c0990000-0000-0000-0000-000000000001', 'D099C', 'V005-TINTO', 'T99C', 'A005', DATE '2026-02-01', 300),
       ('c0990000-0000-0000-0000-000000000012', 'OPP099-1', true, NULL, 'D099D', 'V005-TINTO', 'T99C', 'A005', DATE '2026-02-01', 300)
ON CONFLICT DO NOTHING;
