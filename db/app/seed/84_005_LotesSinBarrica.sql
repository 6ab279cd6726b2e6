-- 005 Bodega: wines of the barrel pile D084B: one held now (225 l) without its barrel, one no longer
-- held (historic) whose lot is the barrel B005B001, a historic one whose lot T23B is no barrel's, one held
-- in that barrel with its old lot.
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, capacidad)
VALUES ('D084B', 'Pila de barricas de crianza', 1, 900) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('00000084-0000-0000-0000-000000000001', 'V005-TINTO', 'T25B', 'A005', 'D084B', '2025-11-03'),
       ('00000084-0000-0000-0000-000000000002', 'V005-TINTO', 'B005B001', 'A005', 'D084B', '2024-10-20'),
       ('00000084-0000-0000-0000-000000000004', 'V005-TINTO', 'T23B', 'A005', 'D084B', '2023-10-15') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha, idbarrica)
VALUES ('00000084-0000-0000-0000-000000000003', 'V005-TINTO', 'T24B', 'A005', 'D084B', '2025-02-10', 'B005B001') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D084B', '00000084-0000-0000-0000-000000000001', 225),
       ('D084B', '00000084-0000-0000-0000-000000000003', 225) ON CONFLICT DO NOTHING;
