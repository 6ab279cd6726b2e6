-- 047 PedidoVenta: the sales order screen (MntoPedidoVenta, alias MPED as the other screens open it)
-- under Ventas > Pedidos.
SELECT standin.seed_program('Ventas', 'Pedidos', 'MPED', 'Pedidos de Venta', 'Expertis.Application.ERP.PedidoVenta',
                            'Cyrinex.Expertis.Application.ERP.PedidoVenta.MntoPedidoVenta');
-- The sales order printed from the screen's Print menu (the order the screen shows).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('LPEDV', 'Pedido de venta', 1)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MPED')::uuid, md5('xreport:LPEDV')::uuid, true, 1) ON CONFLICT DO NOTHING;
