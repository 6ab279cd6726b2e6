-- 005 Bodega: a wine in the tank D005A (3000 l, its lot's stock there 3000 l) whose occupancy
-- still says 2500 l, and a second tank D005C holding the wine's other lot (1000 l) with no stock
-- left at it, for the deposits' occupancy check.
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('A005', 'Bodega de elaboración') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, gestionstockporlotes, nserieobligatorio, activo)
VALUES ('V005-TINTO', 'Vino tinto joven a granel', true, false, true) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('V005-TINTO', 'A005', true, 3000) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('V005-TINTO', 'A005', 'T25', 'D005A', 3000) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad)
VALUES ('D005C', 'Depósito inox 2000 l', 0, 'N005', 2000) ON CONFLICT DO NOTHING;
UPDATE tbbdgdeposito SET ocupacion = 2500 WHERE iddeposito = 'D005A';
UPDATE tbbdgdeposito SET ocupacion = 1000 WHERE iddeposito = 'D005C';
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen)
VALUES ('c0050000-0000-0000-0000-000000000001', 'V005-TINTO', 'T25', 'A005'),
       ('c0050000-0000-0000-0000-000000000002', 'V005-TINTO', 'T24', 'A005') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D005A', 'c0050000-0000-0000-0000-000000000001', 3000),
       ('D005C', 'c0050000-0000-0000-0000-000000000002', 1000) ON CONFLICT DO NOTHING;
