-- 005 Bodega: the building N095 (its centre C095, 1 a day, no deposits of its own), its December 2025 run in its
-- history, and that run's stay cost line for N94B (db 94's wine in D094A): 400 l, 20 days at 0.5.
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES ('C095', 'Nave de embotellado', 1) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgnave (idnave, descnave, idcentro) VALUES ('N095', 'Nave de embotellado', 'C095') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgnavehist (idnave, fechadesde, fechahasta, idcentro, coste)
VALUES ('N095', DATE '2025-12-01', DATE '2025-12-31', 'C095', 31) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinocentro (idvinocentro, idvino, idcentro, fecha, tiempo, udtiempo, cantidad, tasa, imputarcoste)
VALUES ('c0950000-0000-0000-0000-000000000001', 'c0940000-0000-0000-0000-000000000002', 'C095', DATE '2025-12-31', 20, 0, 400, 0.5, true)
ON CONFLICT DO NOTHING;
