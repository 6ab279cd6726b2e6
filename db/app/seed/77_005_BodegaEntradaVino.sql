-- 005 Bodega, the wine entries: the analysis a new entry takes its variables from (none set), and an entry
-- of 1000 l of bulk red wine received on the contract CT005-1's line.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
  ('BDGANAEVIN', 'Análisis de las entradas de vino', '')
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentradavino (nentrada, fecha, idproveedor, idarticulo, lote, cantidad, grado, idcontratolinea, tipoprecio,
    precio, importe, facturado)
VALUES (900701, DATE '2025-10-05', 'B005PROV', 'B005-GRANEL', 'EV-0701', 1000, 13.5, 'c0050000-0000-0000-0000-0000000000c2', 0,
    0.85, 850, false) ON CONFLICT DO NOTHING;
