-- 005 Bodega: a new operation made on the screen BDGOPERCN (OperacionesTests). The racking type B098PAN
-- (origin and destination, imputing nothing); the wine T98P, 600 l of V005-TINTO in D098P with its lot's
-- stock at the deposit, and the empty deposit D098Q that takes it.
INSERT INTO tbbdgtipooperacion (idtipooperacion, desctipooperacion, tipomovimiento, tipoorigen, tipodestino)
VALUES ('B098PAN', 'Trasiego desde la pantalla', 3, 0, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, ocupacion, idudmedida)
VALUES ('D098P', 'Depósito 098 P', 0, NULL, 2000, 600, 'L'), ('D098Q', 'Depósito 098 Q', 0, NULL, 2000, 0, 'L')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('c0980000-0000-0000-0000-0000000000a1', 'V005-TINTO', 'T98P', 'A005', 'D098P', DATE '2025-10-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D098P', 'c0980000-0000-0000-0000-0000000000a1', 600) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('V005-TINTO', 'A005', 'T98P', 'D098P', 600) ON CONFLICT DO NOTHING;
