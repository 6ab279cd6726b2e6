-- 005 Bodega (51_: on 116's analysis variables): a list variable by text with its values.
INSERT INTO tbbdgvariable (idvariable, descvariable, abreviatura, tipovariable, lista, maximo, minimo, factorescala)
VALUES ('B005COL', 'Color de la uva', 'Col', 1, true, 0, 0, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvariablevalor (idvariablevalor, idvariable, valor, color)
VALUES (990054, 'B005COL', 'Rubí', -65536), (990055, 'B005COL', 'Granate', -8388608) ON CONFLICT DO NOTHING;
-- The racking analysis measures the grape colour variable.
INSERT INTO tbbdgmaestromaterialanalizado (idmaterialanalizado, descmaterialanalizado) VALUES ('B005MOS', 'Mosto') ON CONFLICT DO NOTHING;
UPDATE tbbdganalisis SET idmaterialanalizado = 'B005MOS' WHERE idanalisis = 'B005AN';
INSERT INTO tbbdganalisisvariable (idanalisis, idvariable, orden, minimo, maximo) VALUES ('B005AN', 'B005COL', 1, 0, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvariable (idvariable, descvariable, abreviatura, tipovariable, lista, maximo, minimo, factorescala)
VALUES ('B005GRA', 'Grado probable', 'Gº', 0, false, 16, 10, 1) ON CONFLICT DO NOTHING;
