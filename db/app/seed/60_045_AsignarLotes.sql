-- 045 OrdenFabricacion: a lot of the board P045-TABLERO in stock in the default warehouse P124ALM
-- (8 at location U1), for "Asignar Lotes a OF" to give to the orders' components.
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico) VALUES ('P045-TABLERO', 'P124ALM', false, 8)
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico, fechacreacionaudi)
VALUES ('P045-TABLERO', 'P124ALM', 'L045B', 'U1', 8, DATE '2026-01-02')
ON CONFLICT DO NOTHING;
