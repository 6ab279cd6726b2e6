-- 126 Contador: counters of the sales orders, PV their default; PV3 of no entity yet.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin)
VALUES ('PV', 'Pedidos de venta', 'PV', 1, 6, false, 1, 999999), ('PV2', 'Pedidos de venta (web)', 'PW', 1, 6, false, 1, 999999),
       ('PV3', 'Pedidos de venta (feria)', 'PF', 1, 6, false, 1, 999999)
ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado)
VALUES ('PedidoVentaCabecera', 'PV', true), ('PedidoVentaCabecera', 'PV2', false)
ON CONFLICT DO NOTHING;
