-- 005 Bodega: the seals P005-PREC kept by lots in A005 at location E005-1 (lot PR26, series A, numbers 1051 to 2000 in stock),
-- two returns to the Consejo (50 of PR26, 10 of PR25) and the history of two periods, 2025/4 filed
-- and 2026/1 not yet.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, gestionstockporlotes, nserieobligatorio, activo, precioestandara)
VALUES ('P005-PREC', 'Precintas D.O. 0,75 l', true, false, true, 0.02) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('P005-PREC', 'A005', true, 950) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico, serieprecinta, nprecintadesde, nprecintahasta)
VALUES ('P005-PREC', 'A005', 'PR26', 'E005-1', 950, 'A', 1051, 2000) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdevolucionprecinta (iddevolucionprecinta, fecha, idarticulo, idalmacen, lote, ubicacion, serieprecinta, ndesde, nhasta, cantidad)
VALUES ('c0050000-0000-0000-0000-0000000000b1', '2026-03-02', 'P005-PREC', 'A005', 'PR26', 'E005-1', 'A', 1001, 1050, 50),
       ('c0050000-0000-0000-0000-0000000000b2', '2026-03-20', 'P005-PREC', 'A005', 'PR25', 'E005-1', 'B', 501, 510, 10) ON CONFLICT DO NOTHING;
INSERT INTO tbbdghistoricoprecinta (idhistoricoprecinta, "año", periodo, idarticulo, idalmacen, lote, serieprecinta, ndesde, nhasta, cantidad, fechapresentacion)
VALUES ('c0050000-0000-0000-0000-0000000000c1', 2025, 4, 'P005-PREC', 'A005', 'PR25', 'B', 1, 500, 500, '2026-01-20'),
       ('c0050000-0000-0000-0000-0000000000c2', 2026, 1, 'P005-PREC', 'A005', 'PR26', 'A', 1, 1000, 1000, NULL),
       ('c0050000-0000-0000-0000-0000000000c3', 2026, 1, 'P005-PREC', 'A005', 'PR25', 'B', 501, 510, 10, NULL) ON CONFLICT DO NOTHING;
