-- 005 Bodega: a vineyard and one of its plots, for the vineyards' query.
INSERT INTO tbbdgfinca (idfinca, cfinca, descfinca, idfincapadre, idvariedad, idtipoviñedo, idmunicipio, idexplotacionfinca)
VALUES ('00500000-0000-0000-0000-0000000000f1', 'F005-1', 'Finca La Loma', NULL, 'B005TEM', 'B005ESP', 'B005HAR', 'B005EX1'),
       ('00500000-0000-0000-0000-0000000000f2', 'F005-2', 'La Loma, parcela alta', '00500000-0000-0000-0000-0000000000f1', 'B005VIU', 'B005VAS', 'B005HAR', 'B005EX1')
ON CONFLICT DO NOTHING;
