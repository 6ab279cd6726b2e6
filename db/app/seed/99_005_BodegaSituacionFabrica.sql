-- 005 Bodega: the winery's factory situation (CISituacionFabrica, BDGSITFABRICA). A route type B099RUT whose
-- operation type B099OF (RequiereOF, imputing nothing) makes its orders' operations; the work order OF099-2
-- making 100 of V005-TINTO into lot T99G in the empty tank D099G, by that route type, whose material line
-- (1 per unit) takes the wine T99H, 500 l in D099H; and OF099-3, of no route type (so of no operation type).
INSERT INTO tbtiporuta (idtiporuta, desctiporuta) VALUES ('B099RUT', 'Embotellado de vino') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacion (idtipooperacion, desctipooperacion, tipomovimiento, tipoorigen, tipodestino, idtiporuta, requiereof)
VALUES ('B099OF', 'Operación desde orden', 3, 0, 0, 'B099RUT', true) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, ocupacion, idudmedida)
VALUES ('D099G', 'Depósito 099 G', 0, NULL, 2000, 0, 'L'), ('D099H', 'Depósito 099 H', 0, NULL, 2000, 500, 'L') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('c0990000-0000-0000-0000-000000000021', 'V005-TINTO', 'T99H', 'A005', 'D099H', DATE '2025-10-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D099H', 'c0990000-0000-0000-0000-000000000021', 500) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('V005-TINTO', 'A005', 'T99H', 'D099H', 500) ON CONFLICT DO NOTHING;
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, qfabricar, estado, idtiporuta, lote, idubicacion)
VALUES (990995, 'OF099-2', 'V005-TINTO', 'A005', 100, 0, 'B099RUT', 'T99G', 'D099G'),
       (990997, 'OF099-3', 'V005-TINTO', 'A005', 50, 0, NULL, NULL, NULL) ON CONFLICT DO NOTHING;
INSERT INTO tbordenestructura (idordenestructura, idorden, norden, idcomponente, idalmacen, cantidad, qnecesaria, lote, ubicacion)
VALUES (990996, 990995, 'OF099-2', 'V005-TINTO', 'A005', 1, 100, 'T99H', 'D099H') ON CONFLICT DO NOTHING;
