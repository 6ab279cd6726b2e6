-- 065 BodegaModelos: the characteristic of the alcoholic strength and its parameter, and a model's
-- movement types.
INSERT INTO tbmaestrocaracteristica (idcaracteristica, desccaracteristica) VALUES ('GRADO', 'Grado alcohólico')
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('GRADOART', 'Característica del grado alcohólico de los artículos de vino', 'GRADO')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmodelotipomovimiento (idmodelo, idmodelotipomovimiento, descmodelotipomovimiento, clasemovimiento) VALUES
    ('M550', 'E01', 'Entrada de vino', 0),
    ('M550', 'S01', 'Salida de vino', 1)
ON CONFLICT DO NOTHING;
