-- 005 Bodega: the building N094 with its centre C094 (10 a day), a tank and a stack of barrels, and its history's
-- run of December 2025. N94A (600 l, from 1 January 2026) stood in D094A until it made N94C in the barrels on the
-- 21st; N94B (400 l) has stood in D094A since the 11th.
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES ('C094', 'Nave de crianza', 10) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgnave (idnave, descnave, idcentro) VALUES ('N094', 'Nave de crianza', 'C094') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgnavehist (idnave, fechadesde, fechahasta, idcentro, coste)
VALUES ('N094', DATE '2025-12-01', DATE '2025-12-31', 'C094', 310) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, posx, posy, base, altura, disposicion, llenado, orientacion)
VALUES ('D094A', 'Depósito inox 1000 l', 0, 'N094', 1000, 10, 10, NULL, NULL, NULL, NULL, NULL),
       ('D094B', 'Pila de barricas de crianza', 1, 'N094', 900, 120, 10, 4, 2, 0, 0, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, iddeposito, fecha)
VALUES ('c0940000-0000-0000-0000-000000000001', 'V005-TINTO', 'N94A', 'D094A', DATE '2026-01-01'),
       ('c0940000-0000-0000-0000-000000000002', 'V005-TINTO', 'N94B', 'D094A', DATE '2026-01-11'),
       ('c0940000-0000-0000-0000-000000000003', 'V005-TINTO', 'N94C', 'D094B', DATE '2026-01-21') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D094A', 'c0940000-0000-0000-0000-000000000001', 0),
       ('D094A', 'c0940000-0000-0000-0000-000000000002', 400),
       ('D094B', 'c0940000-0000-0000-0000-000000000003', 600) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinoestructura (idvino, idvinocomponente, cantidad)
VALUES ('c0940000-0000-0000-0000-000000000003', 'c0940000-0000-0000-0000-000000000001', 600) ON CONFLICT DO NOTHING;
