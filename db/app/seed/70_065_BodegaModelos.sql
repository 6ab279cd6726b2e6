-- 065 BodegaModelos: a red wine (V065-TINTO, colour B005TIN of 005) for the lines of the wines'
-- register of entries and exits, whose article gives them its colour.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idudinterna, activo, venta, idcolorvino)
VALUES ('V065-TINTO', 'Tinto de la casa', 'L', true, true, 'B005TIN') ON CONFLICT DO NOTHING;
