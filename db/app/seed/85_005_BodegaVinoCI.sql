-- 005 Bodega: the wines' queries. The racking OP005-1 of T25 (the operation 3 hours of labour were given to)
-- used the pump B085BOM 2 hours on it; the sulphuring OP085-1 added 0.5 of sulphur of lot SO2-25 to T24; the
-- sealing OP085-2 of the barrels' lot T26 (made from T25 and T24) put on it 200 seals of lot PR085 (series R,
-- numbers 1000 to 1199).
INSERT INTO tbbdgoperacion (noperacion, fecha, idtipooperacion, descoperacion)
VALUES ('OP005-1', '2026-04-06', 'B005TRA', 'Trasiego de T25'),
       ('OP085-1', '2025-11-20', 'B005TRA', 'Sulfitado de T24'),
       ('OP085-2', '2026-05-04', 'B005TRA', 'Precintado de T26') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, activo, gestionstock, gestionstockporlotes, nserieobligatorio, kit, fantasma)
VALUES ('B085-PREC', 'Precintas D.O.', 'B005TV', true, true, true, false, false, false) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico, serieprecinta, nprecintadesde, nprecintahasta)
VALUES ('B085-PREC', 'A005', 'PR085', '', 0, 'R', 1000, 1199) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinomaterial (idvinomaterial, idvino, idarticulo, fecha, cantidad, precio, noperacion, lote)
VALUES ('00000085-0000-0000-0000-000000000001', 'c0050000-0000-0000-0000-000000000002', 'B005-SO2', '2025-11-20', 0.5, 12, 'OP085-1', 'SO2-25'),
       ('00000085-0000-0000-0000-000000000002', 'c0050000-0000-0000-0000-000000000068', 'B085-PREC', '2026-05-04', 200, 0.02, 'OP085-2', 'PR085')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES ('B085BOM', 'Bomba de trasiego', 15) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinocentro (idvinocentro, idvino, noperacion, idcentro, fecha, tiempo, udtiempo, cantidad, tasa, imputarcoste)
VALUES ('00000085-0000-0000-0000-000000000011', 'c0050000-0000-0000-0000-000000000001', 'OP005-1', 'B085BOM', '2026-04-06', 2, 0, 150, 15, true)
ON CONFLICT DO NOTHING;
