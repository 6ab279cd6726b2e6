-- 005 Bodega: the deposits' screen. The barrel stack D005B (3 barrels wide, 2 high) holds two wines:
-- the lot T26, made in it from the tank D005A's T25 (150 l) and the tank D005C's T24 (50 l), and the lot
-- T23; the wines' last analysis is the racking analysis (parameter ANALVINO), which T25 had and T26
-- inherits; D005E is an empty tank. T25 is Tempranillo of 2025, T24 Garnacha of 2024.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('ANALVINO', 'Análisis predeterminado de vino', 'B005AN') ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('UDCAMPOLT', 'Unidad de litros', 'L') ON CONFLICT DO NOTHING;
UPDATE tbbdgdeposito SET multiplesvinos = true, base = 3, altura = 2, cima = 0, llenado = 0 WHERE iddeposito = 'D005B';
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad)
VALUES ('D005E', 'Depósito inox 1000 l', 0, 'N005', 1000) ON CONFLICT DO NOTHING;
UPDATE tbbdgvino SET iddeposito = 'D005A', fecha = '2025-10-01', idvariedad = 'TEMP', idanada = '2025' WHERE idvino = 'c0050000-0000-0000-0000-000000000001';
UPDATE tbbdgvino SET iddeposito = 'D005C', fecha = '2024-10-01', idvariedad = 'GARN', idanada = '2024' WHERE idvino = 'c0050000-0000-0000-0000-000000000002';
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('c0050000-0000-0000-0000-000000000068', 'V005-TINTO', 'T26', 'A005', 'D005B', '2026-01-15'),
       ('c0050000-0000-0000-0000-000000000069', 'V005-TINTO', 'T23', 'A005', 'D005B', '2023-10-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D005B', 'c0050000-0000-0000-0000-000000000068', 200),
       ('D005B', 'c0050000-0000-0000-0000-000000000069', 225) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinoestructura (idvino, idvinocomponente, cantidad)
VALUES ('c0050000-0000-0000-0000-000000000068', 'c0050000-0000-0000-0000-000000000001', 150),
       ('c0050000-0000-0000-0000-000000000068', 'c0050000-0000-0000-0000-000000000002', 50) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinoanalisis (idvinoanalisis, nvinoanalisis, idvino, idanalisis, fecha)
VALUES ('c0050000-0000-0000-0000-0000000000a1', 'VA005-1', 'c0050000-0000-0000-0000-000000000001', 'B005AN', '2025-12-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinovariable (idvinoanalisis, idvariable, valor, valornumerico)
VALUES ('c0050000-0000-0000-0000-0000000000a1', 'B005COL', 'Rubí', NULL) ON CONFLICT DO NOTHING;
