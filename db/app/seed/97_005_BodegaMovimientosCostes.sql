-- 005 Bodega: the racking O097 (B005TRA) on 2025-11-20 put 80 of the young wine Y971 (D097A) into the barrel D097B,
-- making the wine Y972 (80 held), whose analysis (B005AN) that day found 3.5 of sugar (AZUC116). Their items are
-- their own, so no other item's wines change.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo) VALUES
    ('V097-JOVEN', 'Tinto joven 2025 a granel (trasiego)', true), ('V097-BARRICA', 'Tinto 2025 en barrica', true) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave) VALUES
    ('D097A', 'Depósito 97 A', 0, 'N1'), ('D097B', 'Barrica 97 B', 1, 'N1') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgoperacion (noperacion, fecha, idtipooperacion, descoperacion) VALUES
    ('O097', '2025-11-20', 'B005TRA', 'Trasiego a barrica') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, iddeposito, fecha, noperacion) VALUES
    ('c0970000-0000-0000-0000-000000000001', 'V097-JOVEN', 'Y971', 'D097A', '2025-10-10', NULL),
    ('c0970000-0000-0000-0000-000000000002', 'V097-BARRICA', 'Y972', 'D097B', '2025-11-20', 'O097') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad) VALUES
    ('D097B', 'c0970000-0000-0000-0000-000000000002', 80) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinoestructura (idvino, idvinocomponente, cantidad) VALUES
    ('c0970000-0000-0000-0000-000000000002', 'c0970000-0000-0000-0000-000000000001', 80) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinoanalisis (idvinoanalisis, nvinoanalisis, idvino, idanalisis, fecha) VALUES
    ('c0970000-0000-0000-0000-000000000011', 'VA097', 'c0970000-0000-0000-0000-000000000002', 'B005AN', '2025-11-20') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinovariable (idvinoanalisis, idvariable, valor, valornumerico) VALUES
    ('c0970000-0000-0000-0000-000000000011', 'AZUC116', '3.5', 3.5) ON CONFLICT DO NOTHING;
