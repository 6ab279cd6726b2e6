-- 118 Observacion: predefined observations of the customers and of the sales orders.
INSERT INTO tbmaestroobservacion (idobservacion, descobservacion, entidad)
VALUES ('ENTMAN', 'Entregar por la mañana.', 'Cliente'), ('PAGADO', 'Pedido pagado por anticipado.', 'PedidoVentaCabecera')
ON CONFLICT DO NOTHING;
