-- 177 ConversionGenerica: units and the generic factor between two of them.
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('KG', 'Kilogramo'), ('G', 'Gramo'), ('T', 'Tonelada')
ON CONFLICT DO NOTHING;
INSERT INTO tbunidadab (idudmedidaa, idudmedidab, factor) VALUES ('KG', 'G', 1000)
ON CONFLICT DO NOTHING;
