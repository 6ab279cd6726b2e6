-- 005 Bodega: the contracts' counter, a wine supplier and a bulk wine, and contract CT005-1 with one pending line.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('CT005', 'Contratos de vino', 'CT005-', 2, 1, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('BdgContrato', 'CT005', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('B005PROV', 'Cosecheros del Valle') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, gestionstockporlotes, nserieobligatorio)
VALUES ('B005-GRANEL', 'Vino tinto a granel', true, false, false) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcontrato (idcontrato, ncontrato, idcontador, idproveedor, fecha, tipoprecio, precioporte)
VALUES ('c0050000-0000-0000-0000-0000000000c1', 'CT005-1', 'CT005', 'B005PROV', '2026-03-02', 0, 0.02) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcontratolinea (idcontratolinea, idcontrato, idarticulo, cantidad, precio, tipoprecio, precioporte, estado, qrecibida)
VALUES ('c0050000-0000-0000-0000-0000000000c2', 'c0050000-0000-0000-0000-0000000000c1', 'B005-GRANEL', 10000, 0.85, 0, 0.02, 0, 0) ON CONFLICT DO NOTHING;
