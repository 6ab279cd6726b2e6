-- 005 Bodega: the grape cost of the intakes. Vineyard F087's project of 2025 (B087OBRA, real cost 1200)
-- and its intakes: E-8701 (2000 kg) and E-8702 (1000 kg, its cost already calculated and changed by hand
-- to 0.9) within the project's dates, E-8703 (500 kg) of the harvest before, outside them.
INSERT INTO tbbdgfinca (idfinca, cfinca, descfinca, idvariedad)
VALUES ('00870000-0000-0000-0000-0000000000f1', 'F087', 'Viña del Coste', 'B005TEM') ON CONFLICT DO NOTHING;
INSERT INTO tbobracabecera (idobra, nobra, descobra, idfinca, fechainicio, fechafin, impreala)
VALUES (90058701, 'B087OBRA', 'Campaña 2025 Viña del Coste', '00870000-0000-0000-0000-0000000000f1',
        DATE '2025-01-01', DATE '2025-12-31', 1200) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, idproveedor, idcartillista, idvariedad, idfinca, neto, declarado,
    costekguva, costekguvacalculada)
VALUES (908701, 'E-8701', 2025, DATE '2025-09-22', 'A4PROV', 'C005-01', 'B005TEM', '00870000-0000-0000-0000-0000000000f1', 2000, 2000, 0, false),
       (908702, 'E-8702', 2025, DATE '2025-09-23', 'A4PROV', 'C005-01', 'B005TEM', '00870000-0000-0000-0000-0000000000f1', 1000, 1000, 0.9, true),
       (908703, 'E-8703', 2024, DATE '2024-09-20', 'A4PROV', 'C005-01', 'B005TEM', '00870000-0000-0000-0000-0000000000f1', 500, 500, 0, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradafinca (idlinea, identrada, idfinca, porcentaje, neto)
VALUES (908711, 908701, '00870000-0000-0000-0000-0000000000f1', 100, 2000),
       (908712, 908702, '00870000-0000-0000-0000-0000000000f1', 100, 1000),
       (908713, 908703, '00870000-0000-0000-0000-0000000000f1', 100, 500)
ON CONFLICT DO NOTHING;
