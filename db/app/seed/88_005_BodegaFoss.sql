-- 005 Bodega: the FOSS wine analyser's import (FossVino): the default FOSS analysis of wines and deposits
-- (B088FOS) with two variables named as the analyser names them (CodigoFoss) and their deposits' CSV
-- columns (ColFossVino), and the deposit D088F holding a wine to be analysed.
INSERT INTO tbbdganalisis (idanalisis, descanalisis) VALUES ('B088FOS', 'Análisis Foss de vinos') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvariable (idvariable, descvariable, abreviatura, tipovariable, lista, maximo, minimo, factorescala, codigofoss, colfossvino)
VALUES ('B088ALC', 'Grado alcohólico', 'Alc', 0, false, 16, 10, 1, 'Ethanol', '6'),
       ('B088PH', 'pH', 'pH', 0, false, 4, 3, 1, 'pH', '7') ON CONFLICT DO NOTHING;
INSERT INTO tbbdganalisisvariable (idanalisis, idvariable, orden, minimo, maximo)
VALUES ('B088FOS', 'B088ALC', 1, 10, 16), ('B088FOS', 'B088PH', 2, 3, 4) ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor)
VALUES ('BDGFOSVIN', 'Análisis predeterminado Foss de vinos', 'B088FOS'),
       ('BDGFOSDEP', 'Análisis predeterminado Foss de depósitos', 'B088FOS') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, capacidad)
VALUES ('D088F', 'Depósito de análisis Foss', 0, 5000) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvino (idvino, idarticulo, lote, idalmacen, iddeposito, fecha)
VALUES ('00000088-0000-0000-0000-000000000001', 'V005-TINTO', 'T25F', 'A005', 'D088F', '2025-10-20') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdepositovino (iddeposito, idvino, cantidad)
VALUES ('D088F', '00000088-0000-0000-0000-000000000001', 4000) ON CONFLICT DO NOTHING;
