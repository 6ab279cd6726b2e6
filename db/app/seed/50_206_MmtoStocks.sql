-- 206 MmtoStocks: a nut moved from a main warehouse to a shop; its entry in the shop still carries
-- an old price (2.00) while it left the main warehouse at 2.50, so the transfer awaits
-- recalculation. A washer's transfer already carries its exit price.
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('A206C', 'Almacén central 206'), ('A206T', 'Tienda 206')
ON CONFLICT (idalmacen) DO NOTHING;
-- The nut is kept by lots (the lot traceability offers only such articles).
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, precioestandara, activo, criteriovaloracion, gestionstockporlotes)
VALUES ('S206-TUERCA', 'Tuerca M8', 2.5, true, 3, true), ('S206-ARANDELA', 'Arandela M8', 0.4, true, 3, false);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('S206-TUERCA', 'A206C', true, 90), ('S206-TUERCA', 'A206T', false, 10),
       ('S206-ARANDELA', 'A206C', true, 180), ('S206-ARANDELA', 'A206T', false, 20);
INSERT INTO tbhistoricomovimiento (idlineamovimiento, idmovimiento, idarticulo, idalmacen, fechadocumento, idtipomovimiento, cantidad, precioa, preciob)
VALUES (920601, 920600, 'S206-TUERCA', 'A206C', '2026-11-02', 6, -10, 2.5, 0),
       (920602, 920600, 'S206-TUERCA', 'A206T', '2026-11-02', 5, 10, 2.0, 0),
       (920611, 920610, 'S206-ARANDELA', 'A206C', '2026-11-03', 6, -20, 0.4, 0),
       (920612, 920610, 'S206-ARANDELA', 'A206T', '2026-11-03', 5, 20, 0.4, 0);
