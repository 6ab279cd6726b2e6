-- 046 PedidoCompra: the purchase order screen (MntoPedidoCompra, alias MPEDC as the other screens
-- open it), under Compras > Pedidos; the costs of an order line and the links of purchases and sales
-- between the group's companies; the line states and types its grid lists; the order's report.
SELECT standin.seed_entity('PedidoCompraLineaGasto', 'tbPedidoCompraLineaGasto', 'Cyrinex.Expertis.Business.Negocio.PedidoCompraLineaGasto',
                           'Expertis.Business.Negocio', 'DescGasto', '{IDLineaGasto}', '{DescGasto}');
SELECT standin.seed_entity('GRPPedidoVentaCompraLinea', 'tbGRPPedidoVentaCompraLinea', 'Cyrinex.Expertis.Business.Negocio.GRPPedidoVentaCompraLinea',
                           'Expertis.Business.Negocio', 'IDLineaPCPrincipal', '{IDLineaPCPrincipal}', '{IDPCPrincipal}');
SELECT standin.seed_program('Compras', 'Pedidos', 'MPEDC', 'Pedidos de Compra', 'Expertis.Application.ERP.PedidoCompra',
                            'Cyrinex.Expertis.Application.ERP.PedidoCompra.MntoPedidoCompra');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumpclEstado', 'pclpedido', 0), ('enumpclEstado', 'pclparcservido', 1),
       ('enumpclEstado', 'pclservido', 2), ('enumpclEstado', 'pclCerrado', 3),
       ('enumaclTipoLineaAlbaran', 'aclNormal', 0), ('enumaclTipoLineaAlbaran', 'aclKit', 1),
       ('enumaclTipoLineaAlbaran', 'aclComponente', 2), ('enumaclTipoLineaAlbaran', 'aclSubcontratacion', 3),
       ('enumaclTipoLineaAlbaran', 'aclRealquiler', 4)
ON CONFLICT DO NOTHING;
-- The purchase order printed from the screen's Print menu (the order the screen shows).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('LPED', 'Pedido de compra', 1)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MPEDC')::uuid, md5('xreport:LPED')::uuid, true, 1) ON CONFLICT DO NOTHING;
