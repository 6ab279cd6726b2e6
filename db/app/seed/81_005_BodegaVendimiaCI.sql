-- 005 Bodega, the harvest queries: grower C081-01 (not a member) with his cards of 2024 and 2025 (the
-- latest harvest: 2 ha of red and 1.5 of white, declared 12000 kg red and 6000 kg white, delivered 11500
-- and 5000), his vineyard F081 (polygon 12, plot 345) on the card of 2025, and an intake of his of 2025
-- weighed without its tare, analysis or deposit.
INSERT INTO tbbdgcartillista (idcartillista, desccartillista, idproveedor, tipocartillista, cupocartillapor)
VALUES ('C081-01', 'Cosechero del Majuelo', 'A4PROV', 1, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcartillistavendimia (idcartillista, vendimia, ncartilla, hat, hab, maxt, maxb, dclrdt, dclrdb, entrgdt, entrgdb)
VALUES ('C081-01', 2024, '8101', 2, 1, 14000, 8000, 10000, 5000, 9800, 4900),
       ('C081-01', 2025, '8101', 2, 1.5, 16000, 9000, 12000, 6000, 11500, 5000) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgfinca (idfinca, cfinca, descfinca, idvariedad, idmunicipio, poligono, parcela, año, superficie)
VALUES ('00000081-0000-0000-0000-0000000000f1', 'F081', 'Majuelo del Cerro', 'B005TEM', 'B005HAR', '12', '345', 1998, 2)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcartillistavendimiafinca (idcartillista, vendimia, idfinca, tipovariedad, maximo, superficie, rdto)
VALUES ('C081-01', 2025, '00000081-0000-0000-0000-0000000000f1', 0, 16000, 2, 100) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, hora, idproveedorfra, idproveedor, idcartillista,
    ncartilla, idvariedad, idfinca, matricula, bruto, tara, neto, declarado)
VALUES (908101, 'E-0081', 2025, DATE '2025-09-25', TIMESTAMP '2025-09-25 11:00', 'A4PROV', 'A4PROV', 'C081-01',
    '8101', 'B005TEM', '00000081-0000-0000-0000-0000000000f1', '8101-BCD', 14000, 0, 0, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradacartillista (idlinea, identrada, idcartillista, tipovariedad, porcentaje, declarado, talon)
VALUES (908102, 908101, 'C081-01', 0, 100, 0, 1) ON CONFLICT DO NOTHING;
