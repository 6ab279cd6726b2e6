-- 214 RecepcionPedidos: the receipt of purchase orders (MntoRecepcionPedidos) and the suppliers'
-- delivery statistics (CIEstEstregaPed), under Compras > Recepciones.
SELECT standin.seed_program('Compras', 'Recepciones', 'RECPEDC', 'Recepción de Pedidos de Compra', 'Expertis.Application.ERP.RecepcionPedidos',
                            'Cyrinex.Expertis.Application.ERP.RecepcionPedidos.MntoRecepcionPedidos');
SELECT standin.seed_program('Compras', 'Recepciones', 'ESTENTPED', 'Estadística de Entrega de Pedidos', 'Expertis.Application.ERP.RecepcionPedidos',
                            'Cyrinex.Expertis.Application.ERP.RecepcionPedidos.CIEstEstregaPed');
