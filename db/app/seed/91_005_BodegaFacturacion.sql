-- 005 Bodega, the growers' invoicing: how invoices break down by default (BDGDESGFRA: 0 one line at the
-- term's price, 1 the harvest's grape price and the rappel apart), a supplier with a grower of the 2025
-- harvest and his intake of 5000 kg of red grapes, and a payment term of that harvest due 2026-01-15.
INSERT INTO tbparametro (idparametro, descparametro, valor)
VALUES ('BDGDESGFRA', 'Desglose de las facturas de vendimia', '0') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda) VALUES ('F091PROV', 'Viticultores del Soto', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcartillista (idcartillista, desccartillista, idproveedor, cupocartillapor)
VALUES ('C091-01', 'Cosechero del Soto', 'F091PROV', 0) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, hora, idproveedorfra, idproveedor, idcartillista, idvariedad, bruto, tara, neto, declarado, gradoteorico)
VALUES (910001, 'E-0091', 2025, DATE '2025-09-22', TIMESTAMP '2025-09-22 12:00', 'F091PROV', 'F091PROV', 'C091-01', 'B005TEM', 14000, 9000, 5000, 5000, 13)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradacartillista (idlinea, identrada, idcartillista, tipovariedad, porcentaje, declarado, talon)
VALUES (910002, 910001, 'C091-01', 0, 100, 5000, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvendimiavto (idvendimiavto, vendimia, fecha, descvto, tipovto, facturado)
VALUES (910001, 2025, '2026-01-15', 'Liquidación 2025', 0, false) ON CONFLICT DO NOTHING;
-- A tariff by grade steps (from 12: 0.7, from 13: 0.8, from 14: 0.9 per kilo).
INSERT INTO tbbdgtarifa (idtarifa, desctarifa, tipotarifa) VALUES ('F091T', 'Uva tinta por grado', 1) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtarifagrado (idtarifa, grado, precio) VALUES ('F091T', 12, 0.7), ('F091T', 13, 0.8), ('F091T', 14, 0.9) ON CONFLICT DO NOTHING;
