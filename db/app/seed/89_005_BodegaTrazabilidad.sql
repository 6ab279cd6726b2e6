-- 005 Bodega: the wines' traceability. The intake E-0089 of Tempranillo put its 3000 kg into the tank D005A, where
-- they made the wine T25 (which, with D005C's T24, made the barrels' lot T26 in D005B); the sales note AV-089
-- sold 50 of T26.
INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, hora, idproveedorfra, idproveedor, idvariedad, bruto, tara, neto, declarado)
VALUES (890001, 'E-0089', 2025, DATE '2025-09-25', TIMESTAMP '2025-09-25 11:00', 'A4PROV', 'A4PROV', 'B005TEM', 11000, 8000, 3000, 3000)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradavariedad (idlinea, identrada, idvariedad, porcentaje, neto) VALUES (890002, 890001, 'B005TEM', 100, 3000) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradadeposito (idlinea, identrada, iddeposito, idarticulo, cantidad, idvino)
VALUES (890003, 890001, 'D005A', 'V005-TINTO', 3000, 'c0050000-0000-0000-0000-000000000001') ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente)
VALUES (890001, 'AV-089', '2026-06-01', 'E099CLI') ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, qservida)
VALUES (890001, 890001, 'V005-TINTO', 'Vino tinto joven a granel', 50) ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventalote (idlinealote, idlineaalbaran, lote, ubicacion, cantidad)
VALUES (890001, 890001, 'T26', '', 50) ON CONFLICT DO NOTHING;
-- The wine's litres: the unit of the wine's item and of its deposits (a wine chosen in a deposit shows its
-- quantity in the item's, the deposit's and the litres' units).
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('L', 'Litros') ON CONFLICT DO NOTHING;
UPDATE tbmaestroarticulo SET idudinterna = 'L' WHERE idarticulo = 'V005-TINTO' AND idudinterna IS NULL;
UPDATE tbbdgdeposito SET idudmedida = 'L' WHERE iddeposito IN ('D005A', 'D005B', 'D005C') AND idudmedida IS NULL;
