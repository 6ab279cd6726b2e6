-- 019 ControlCaja: a gift a loyalty card's 100 points buy.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta, idtipoiva, puntosmarketing)
VALUES ('CAJ019-REG', 'Bolsa de regalo', true, true, 'G019', 100) ON CONFLICT DO NOTHING;
