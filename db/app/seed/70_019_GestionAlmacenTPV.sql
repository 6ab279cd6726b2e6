-- 019 ControlCaja: the T-shirt's stock in the shop's two stores, which the stock dialogs of the till
-- and of the sales control list.
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, stockfisico) VALUES ('CAJ019-CAM', 'V001ALM', 8), ('CAJ019-CAM', 'V002ALM', 5)
ON CONFLICT DO NOTHING;
