-- 005 Bodega, the analyses' queries: the default analysis of the grape intakes (parameter ANALUVA), and
-- two racking analyses of the lot T24 (tank D005C), so that of its deposit and article only the later,
-- VA079-2 of 10 March 2025, is the last.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('ANALUVA', 'Análisis predeterminado de uva', 'B005ENT') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinoanalisis (idvinoanalisis, nvinoanalisis, idvino, idanalisis, fecha)
VALUES ('c0790000-0000-0000-0000-0000000000a1', 'VA079-1', 'c0050000-0000-0000-0000-000000000002', 'B005AN', '2024-11-05'),
       ('c0790000-0000-0000-0000-0000000000a2', 'VA079-2', 'c0050000-0000-0000-0000-000000000002', 'B005AN', '2025-03-10')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvinovariable (idvinoanalisis, idvariable, valor)
VALUES ('c0790000-0000-0000-0000-0000000000a1', 'B005COL', 'Granate'),
       ('c0790000-0000-0000-0000-0000000000a2', 'B005COL', 'Teja')
ON CONFLICT DO NOTHING;
