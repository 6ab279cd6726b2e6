-- 120 BodegaCoste: cost concepts, a wine item of vintage 2024 and its cost history of one
-- calculation (the item's cost by concept; its lot L120 in deposit D120 with its breakdown).
INSERT INTO tbbdgmaestroconceptocoste (idconceptocoste, descconceptocoste) VALUES
    ('UVA', 'Uva'), ('MAT', 'Materiales'), ('MOD', 'Mano de obra'), ('EST', 'Estancia')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idanada)
VALUES ('V120TINTO', 'Tinto crianza 2024', true, '2024') ON CONFLICT DO NOTHING;
INSERT INTO tbbdghistoricocostearticulo (idcostearticulo, idarticulo, fechacalculo, idconceptocoste, cantidad, costeunitario, costetotal)
VALUES ('c1200000-0000-0000-0000-000000000001', 'V120TINTO', '2025-11-30 10:00', 'UVA', 1000, 0.8, 800),
       ('c1200000-0000-0000-0000-000000000002', 'V120TINTO', '2025-11-30 10:00', 'MOD', 1000, 0.2, 200)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdghistoricocostearticulovino (idcostearticulovino, fechacalculo, idvino, idarticulo, lote, iddeposito, tipodeposito, idnave, cantidad, costeunitario, costetotal)
VALUES ('c1200000-0000-0000-0000-000000000011', '2025-11-30 10:00', 'b1200000-0000-0000-0000-000000000001', 'V120TINTO', 'L120', 'D120', 0, 'N1', 1000, 1.1, 1100)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdghistoricocostearticulovinouva (idcostearticulovinouva, idcostearticulovino, idconceptocoste, coste)
VALUES ('c1200000-0000-0000-0000-000000000021', 'c1200000-0000-0000-0000-000000000011', 'UVA', 800) ON CONFLICT DO NOTHING;
INSERT INTO tbbdghistoricocostearticulovinoestancia (idcostearticulovinoestancia, idcostearticulovino, idconceptocoste, coste)
VALUES ('c1200000-0000-0000-0000-000000000022', 'c1200000-0000-0000-0000-000000000011', 'EST', 300) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgnave (idnave, descnave) VALUES ('N1', 'Nave de crianza') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave) VALUES ('D120', 'Depósito 120', 0, 'N1') ON CONFLICT DO NOTHING;
