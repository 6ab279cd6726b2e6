-- 218 ImpresionPedidoCompra: printing and mailing of purchase orders (MntoPrintPC), under Compras > Pedidos.
SELECT standin.seed_program('Compras', 'Pedidos', 'IMPPEDC', 'Impresión de Pedidos de Compra', 'Expertis.Application.ERP.ImpresionPedidoCompra',
                            'Cyrinex.Expertis.Application.ERP.ImpresionPedidoCompra.MntoPrintPC');
