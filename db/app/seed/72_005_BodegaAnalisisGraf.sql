-- 005 Bodega: the vineyards' analysis season runs from August to October; vineyard F008-1's maturation
-- analysis of 1 September 2026 and its sugar readings of that month (the last one above the variable's range).
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('MESINIANF', 'Mes inicial del análisis de fincas', '8'), ('MESFINANF', 'Mes final del análisis de fincas', '10') ON CONFLICT DO NOTHING;
INSERT INTO tbBdgFincaAnalisis (IDFinca, Fecha, IDAnalisis, NFincaAnalisis) VALUES ('00800000-0000-0000-0000-0000000000f1', '2026-09-01', 'AN007', 'FA005-1') ON CONFLICT DO NOTHING;
INSERT INTO tbBdgFincaVariable (IDFinca, IDVariable, Fecha, IDAnalisis, Valor, ValorNumerico, Orden) VALUES
    ('00800000-0000-0000-0000-0000000000f1', 'AZUC116', '2026-09-01', 'AN007', '190', 190, 1),
    ('00800000-0000-0000-0000-0000000000f1', 'AZUC116', '2026-09-08', 'AN007', '215', 215, 1),
    ('00800000-0000-0000-0000-0000000000f1', 'AZUC116', '2026-09-15', 'AN007', '260', 260, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('FA005', 'Análisis de fincas', 'FA005-', 2, 1, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('BdgFincaAnalisis', 'FA005', true) ON CONFLICT DO NOTHING;
