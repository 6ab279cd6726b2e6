-- 007 BodegaCampo: the grouped reports' and their analyses' counters, a crew of two operators, vineyard F008-1's surface and
-- project, and a pending report PA007-1 with that vineyard.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('PA007', 'Partes agrupados', 'PA007-', 2, 1, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('ObraParteAgrupado', 'PA007', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('AN007', 'Análisis de fincas y observatorios', 'AN007-', 3, 1, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('BdgAnalisisCabecera', 'AN007', true) ON CONFLICT DO NOTHING;
INSERT INTO tbMaestroOperario (IDOperario, DescOperario) VALUES ('OP007A', 'Podador A'), ('OP007B', 'Podador B') ON CONFLICT DO NOTHING;
INSERT INTO tbMaestroGrupoOperario (IDGrupo, DescGrupo, IDHora, Factor) VALUES ('CU007', 'Cuadrilla de poda', 'HN', 1) ON CONFLICT DO NOTHING;
INSERT INTO tbMaestroGrupoOperarioLinea (IDGrupo, IDOperario) VALUES ('CU007', 'OP007A'), ('CU007', 'OP007B') ON CONFLICT DO NOTHING;
UPDATE tbBdgFinca SET Superficie = 2.5 WHERE IDFinca = '00800000-0000-0000-0000-0000000000f1';
INSERT INTO tbBdgObraParteAgrupado (IDParteAgrupado, NParteAgrupado, Fecha, Estado, RepartoManual) VALUES ('00700000-0000-0000-0000-0000000000b1', 'PA007-1', '2026-03-10', 0, false) ON CONFLICT DO NOTHING;
INSERT INTO tbBdgObraParteAgrupadoLinea (IDParteAgrupadoLinea, IDParteAgrupado, IDFinca, Superficie, Cantidad, Porcentaje, Marca) VALUES ('00700000-0000-0000-0000-0000000000b2', '00700000-0000-0000-0000-0000000000b1', '00800000-0000-0000-0000-0000000000f1', 2.5, 2.5, 100, true) ON CONFLICT DO NOTHING;
-- Vineyard F008-1's project, where the reports' works are generated (F008-2 has none).
INSERT INTO tbobracabecera (idobra, nobra, descobra, idfinca) VALUES (90070001, 'B007OBRA', 'Labores Viña del Cerro', '00800000-0000-0000-0000-0000000000f1') ON CONFLICT DO NOTHING;
