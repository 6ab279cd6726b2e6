-- 116 AnalisisFinca: vineyard F116 with its plot F116-A, two numeric variables and the plot's sugar
-- analysed twice in the 2025 season; harvest 2025.
INSERT INTO tbbdgfinca (idfinca, cfinca, descfinca, idfincapadre) VALUES
    ('f1160000-0000-0000-0000-000000000001', 'F116', 'Finca El Alto', NULL),
    ('f1160000-0000-0000-0000-000000000002', 'F116-A', 'El Alto, parcela A', 'f1160000-0000-0000-0000-000000000001')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvendimia (vendimia) VALUES (2025) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvariable (idvariable, descvariable, abreviatura, tipovariable, udmedida, maximo, minimo, factorescala) VALUES
    ('AZUC116', 'Azúcar', 'Az', 0, 'g/l', 250, 150, 1),
    ('ACID116', 'Acidez total', 'AT', 0, NULL, 10, 4, 20)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgfincavariable (idfinca, idvariable, fecha, valor, valornumerico) VALUES
    ('f1160000-0000-0000-0000-000000000002', 'AZUC116', '2025-08-20', '180', 180),
    ('f1160000-0000-0000-0000-000000000002', 'AZUC116', '2025-08-27', '204', 204),
    ('f1160000-0000-0000-0000-000000000002', 'ACID116', '2025-08-27', '6.5', 6.5)
ON CONFLICT DO NOTHING;
