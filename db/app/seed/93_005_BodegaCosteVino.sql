-- 005 Bodega: the wines' cost. The intakes E-0931 (100 kg at 2 per kg) and E-0932 (200 kg at 1 per kg) made the
-- young wines J931 (in D093A, 40 left) and J932; 60 of J931 and 40 of J932 made the crianza C933 (100 in D093C),
-- which took 5 of the oak M093-ROBLE (lot RB093) at 8 on 2025-11-10: 60 x 2 + 40 x 1 + 40 = 200, 2 a unit.
-- The calculation writes to the cost history (parameters BDGHCOCOST and BDGHCOCOSD).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('BDGHCOCOST', 'Guardar histórico de coste de vinos', '1'),
    ('BDGHCOCOSD', 'Guardar histórico de coste de vinos detallado', '1') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestroconceptocoste (idconceptocoste, descconceptocoste) VALUES
    ('CEN', 'Centros'), ('VAR', 'Varios'), ('COM', 'Compras'), ('ELA', 'Elaboración'), ('INI', 'Coste inicial')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idanada, precioestandara) VALUES
    ('V093-JOVEN', 'Tinto joven 2025 a granel', true, '2025', 0),
    ('V093-CRIANZA', 'Tinto crianza 2025 a granel', true, '2025', 2.5),
    ('M093-ROBLE', 'Virutas de roble', true, NULL, 8) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave) VALUES
    ('D093A', 'Depósito 93 A', 0, 'N1'), ('D093B', 'Depósito 93 B', 0, 'N1'), ('D093C', 'Depósito 93 C', 0, 'N1')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, iddeposito, fecha) VALUES
    ('c0930000-0000-0000-0000-000000000001', 'V093-JOVEN', 'J931', 'D093A', '2025-10-01'),
    ('c0930000-0000-0000-0000-000000000002', 'V093-JOVEN', 'J932', 'D093B', '2025-10-02'),
    ('c0930000-0000-0000-0000-000000000003', 'V093-CRIANZA', 'C933', 'D093C', '2025-11-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad) VALUES
    ('D093A', 'c0930000-0000-0000-0000-000000000001', 40),
    ('D093C', 'c0930000-0000-0000-0000-000000000003', 100) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinoestructura (idvino, idvinocomponente, cantidad) VALUES
    ('c0930000-0000-0000-0000-000000000003', 'c0930000-0000-0000-0000-000000000001', 60),
    ('c0930000-0000-0000-0000-000000000003', 'c0930000-0000-0000-0000-000000000002', 40) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, neto, costekguva) VALUES
    (930001, 'E-0931', 2025, '2025-09-20', 100, 2),
    (930002, 'E-0932', 2025, '2025-09-21', 200, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradadeposito (idlinea, identrada, iddeposito, idarticulo, cantidad, idvino) VALUES
    (930001, 930001, 'D093A', 'V093-JOVEN', 100, 'c0930000-0000-0000-0000-000000000001'),
    (930002, 930002, 'D093B', 'V093-JOVEN', 200, 'c0930000-0000-0000-0000-000000000002') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinomaterial (idvinomaterial, idvino, idarticulo, fecha, cantidad, precio, lote) VALUES
    ('c0930000-0000-0000-0000-000000000011', 'c0930000-0000-0000-0000-000000000003', 'M093-ROBLE', '2025-11-10', 5, 8, 'RB093')
ON CONFLICT DO NOTHING;
-- The processing costs: the young wine E934 (50 in D093E) was charged 40 litres of the 2025 harvest's
-- processing M093-ELAB at 0.3 (10 litres short of what it holds now).
INSERT INTO tbbdgmaestroconceptocoste (idconceptocoste, descconceptocoste) VALUES ('CUI', 'Coste unitario inicial') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo, gestionstock) VALUES ('T093SRV', 'Servicios de bodega', false) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idtipo) VALUES
    ('M093-ELAB', 'Elaboración de vendimia', true, 'T093SRV'), ('M093-ELAB2', 'Elaboración de vendimia (prensa)', true, 'T093SRV') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave) VALUES ('D093E', 'Depósito 93 E', 0, 'N1') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, iddeposito, fecha) VALUES
    ('c0930000-0000-0000-0000-000000000004', 'V093-JOVEN', 'E934', 'D093E', '2025-10-05') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad) VALUES ('D093E', 'c0930000-0000-0000-0000-000000000004', 50) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinomaterial (idvinomaterial, idvino, idarticulo, fecha, cantidad, precio, vendimia) VALUES
    ('c0930000-0000-0000-0000-000000000012', 'c0930000-0000-0000-0000-000000000004', 'M093-ELAB', '2025-10-20', 40, 0.3, '2025')
ON CONFLICT DO NOTHING;
-- The full update's rates: the young wine T935 (not held) had, on 2025-11-15 in the operation O093, 2 hours of B005OPE of
-- the category K093's hour kind H093 (18 from 2025-06-01, 30 from 2026-01-01), an hour of the centre C093 (10), and a
-- building's stay line of C093 at 3 (no operation).
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES ('C093', 'Bomba de trasiego', 10) ON CONFLICT DO NOTHING;
INSERT INTO tbhoracategoria (idcategoria, idhora, fechadesde, preciohoraa) VALUES
    ('K093', 'H093', '2025-06-01', 18), ('K093', 'H093', '2026-01-01', 30) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, fecha) VALUES
    ('c0930000-0000-0000-0000-000000000005', 'V093-JOVEN', 'T935', '2025-11-01') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinomod (idvinomod, idvino, noperacion, idoperario, idcategoria, idhora, fecha, tiempo, tasa) VALUES
    ('c0930000-0000-0000-0000-000000000021', 'c0930000-0000-0000-0000-000000000005', 'O093', 'B005OPE', 'K093', 'H093', '2025-11-15', 2, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinocentro (idvinocentro, idvino, noperacion, idcentro, fecha, tiempo, tasa, imputarcoste) VALUES
    ('c0930000-0000-0000-0000-000000000022', 'c0930000-0000-0000-0000-000000000005', 'O093', 'C093', '2025-11-15', 1, 0, true),
    ('c0930000-0000-0000-0000-000000000023', 'c0930000-0000-0000-0000-000000000005', NULL, 'C093', '2025-11-15', 1, 3, true) ON CONFLICT DO NOTHING;
