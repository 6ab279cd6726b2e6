-- 005 Bodega: the cellar operations. The operations' parameters; the racking type B005TRA (50_005) gets its
-- labour and pump, and a clarification type (a treatment of the wine where it stands) its sulphur. The
-- crew CU098 (two helpers of the category AUX, paid by the hour kinds of 198) for the labour grids.
-- The real operation OP098-1 made the barrels' lot T26 in D005B from T25 of D005A (150 l) and T24 of
-- D005C (50 l), as its structure (68_005) says, charging T26 1 hour of a helper, with 1 hour of the pump
-- on the whole operation; the planned operation OPP098-1 is to rack 500 l of T25
-- from D005A to the empty tank D005E.
INSERT INTO tbparametro (idparametro, descparametro, valor)
VALUES ('BDGLOTEDEF', 'Lote predeterminado del vino destino de una operación', 'GENERICO'),
       ('BDGLOTEBOT', 'Lote explícito en botelleros', 'N'),
       ('BDGAVMERMA', 'Avisar de mermas en operaciones', 'S') ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrooperario (idoperario, descoperario, idcategoria)
VALUES ('OP098A', 'Bodeguero A', 'AUX'), ('OP098B', 'Bodeguero B', 'AUX') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrogrupooperario (idgrupo, descgrupo, idhora, factor) VALUES ('CU098', 'Cuadrilla de bodega', 'HN', 1) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrogrupooperariolinea (idgrupo, idoperario) VALUES ('CU098', 'OP098A'), ('CU098', 'OP098B') ON CONFLICT DO NOTHING;

INSERT INTO tbbdgtipooperacionmod (idtipooperacion, idoperario, tiempo) VALUES ('B005TRA', 'OP098A', 1) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacioncentro (idtipooperacion, idcentro, tiempo, porcantidad) VALUES ('B005TRA', 'B085BOM', 1, false) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacion (idtipooperacion, desctipooperacion, idclasificacion, tipomovimiento, tipoorigen, tipodestino, idestadovino, permitirmerma, porcmermamaxima)
VALUES ('B098CLA', 'Clarificación', 'B005ELA', 0, 0, 0, 'B005LIM', false, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacionmaterial (idtipooperacion, idarticulo, cantidad) VALUES ('B098CLA', 'B005-SO2', 0.02) ON CONFLICT DO NOTHING;

-- The real operation.
INSERT INTO tbbdgoperacion (noperacion, fecha, idtipooperacion, descoperacion, idanalisis)
VALUES ('OP098-1', '2026-01-15', 'B005TRA', 'Trasiego a barricas de T26', 'B005AN') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionvino (idlineaoperacionvino, noperacion, destino, idvino, iddeposito, idarticulo, lote, idalmacen, fecha, cantidad, qdeposito, litros, merma)
VALUES ('00000098-0000-0000-0000-000000000001', 'OP098-1', false, 'c0050000-0000-0000-0000-000000000001', 'D005A', 'V005-TINTO', 'T25', 'A005', '2026-01-15', 150, 150, 150, 0),
       ('00000098-0000-0000-0000-000000000002', 'OP098-1', false, 'c0050000-0000-0000-0000-000000000002', 'D005C', 'V005-TINTO', 'T24', 'A005', '2026-01-15', 50, 50, 50, 0),
       ('00000098-0000-0000-0000-000000000003', 'OP098-1', true, 'c0050000-0000-0000-0000-000000000068', 'D005B', 'V005-TINTO', 'T26', 'A005', '2026-01-15', 200, 200, 200, 0)
ON CONFLICT DO NOTHING;
UPDATE tbbdgvino SET noperacion = 'OP098-1' WHERE idvino = 'c0050000-0000-0000-0000-000000000068' AND noperacion IS NULL;
INSERT INTO tbbdgvinomod (idvinomod, idvino, noperacion, idoperario, idcategoria, idhora, fecha, tiempo, tasa)
VALUES ('00000098-0000-0000-0000-000000000012', 'c0050000-0000-0000-0000-000000000068', 'OP098-1', 'OP098A', 'AUX', 'HN', '2026-01-15', 1, 15)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacioncentro (idoperacioncentro, noperacion, idcentro, fecha, tiempo, udtiempo, cantidad, tasa, imputarcoste)
VALUES ('00000098-0000-0000-0000-000000000013', 'OP098-1', 'B085BOM', '2026-01-15', 1, 0, 200, 15, true) ON CONFLICT DO NOTHING;

-- The planned operation.
INSERT INTO tbbdgoperacionplan (noperacionplan, idtipooperacion, fecha, iddeposito, estado, descoperacion)
VALUES ('OPP098-1', 'B005TRA', '2026-06-01', 'D005A', 0, 'Trasiego de T25 a D005E') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionvinoplan (idlineaoperacionvinoplan, noperacionplan, destino, idvino, iddeposito, idarticulo, lote, idalmacen, fecha, cantidad, qdeposito, litros, merma)
VALUES ('00000098-0000-0000-0000-000000000021', 'OPP098-1', false, 'c0050000-0000-0000-0000-000000000001', 'D005A', 'V005-TINTO', 'T25', 'A005', '2026-06-01', 500, 500, 500, 0),
       ('00000098-0000-0000-0000-000000000022', 'OPP098-1', true, NULL, 'D005E', 'V005-TINTO', 'T25', 'A005', '2026-06-01', 500, 500, 500, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacionplanmod (idoperacionplanmod, noperacionplan, idoperario, idcategoria, fecha, tiempo)
VALUES ('00000098-0000-0000-0000-000000000023', 'OPP098-1', 'OP098A', 'AUX', '2026-06-01', 1) ON CONFLICT DO NOTHING;
