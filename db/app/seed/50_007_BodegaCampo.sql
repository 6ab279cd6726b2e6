-- 007 BodegaCampo: a kind of observation point and a point that watches 008's vineyard F008-1.
INSERT INTO tbBdgMaestroTipoObservatorio (IDTipoObservatorio, DescTipoObservatorio) VALUES ('EST007', 'Estación meteorológica') ON CONFLICT DO NOTHING;
INSERT INTO tbBdgObservatorio (IDObservatorio, DescObservatorio, IDTipoObservatorio, Latitud, Longitud) VALUES ('OBS007', 'Observatorio de la ladera', 'EST007', 42.46500, -2.44500) ON CONFLICT DO NOTHING;
INSERT INTO tbBdgObservatorioFinca (IDObservatorio, IDFinca) VALUES ('OBS007', '00800000-0000-0000-0000-0000000000f1') ON CONFLICT DO NOTHING;
-- Two analyses (template AN007, sugar and acidity) with their values: one of vineyard F008-1, one of point OBS007.
INSERT INTO tbBdgAnalisisCabecera (IDAnalisisCabecera, NAnalisisCabecera, IDAnalisis, Fecha, IDFinca, TipoAnalisis, Estado) VALUES ('00700000-0000-0000-0000-0000000000a1', 'AN007-1', 'AN007', '2026-09-01', '00800000-0000-0000-0000-0000000000f1', 0, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbBdgAnalisisCabecera (IDAnalisisCabecera, NAnalisisCabecera, IDAnalisis, Fecha, IDObservatorio, TipoAnalisis, Estado) VALUES ('00700000-0000-0000-0000-0000000000a2', 'AN007-2', 'AN007', '2026-09-02', 'OBS007', 1, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbBdgAnalisisLineaValor (IDAnalisisCabecera, IDVariable, Valor, ValorNumerico, Orden) VALUES
    ('00700000-0000-0000-0000-0000000000a1', 'AZUC116', '210', 210, 1),
    ('00700000-0000-0000-0000-0000000000a1', 'ACID116', '5.5', 5.5, 2),
    ('00700000-0000-0000-0000-0000000000a2', 'AZUC116', '180', 180, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbBdgAnalisis (IDAnalisis, DescAnalisis) VALUES ('AN007', 'Análisis de maduración') ON CONFLICT DO NOTHING;
INSERT INTO tbBdgAnalisisVariable (IDAnalisis, IDVariable, Orden) VALUES ('AN007', 'AZUC116', 1), ('AN007', 'ACID116', 2) ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('ANALFINCA', 'Análisis predeterminado de fincas', 'AN007') ON CONFLICT DO NOTHING;
