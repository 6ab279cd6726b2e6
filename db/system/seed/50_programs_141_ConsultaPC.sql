-- 141 ConsultaPC: the purchase order lines query (MntoConsultaPC), program CPC (the item structure
-- opens it with an item), under Compras > Consultas.
SELECT standin.seed_program('Compras', 'Consultas', 'CPC', 'Consulta de pedidos de compra', 'Expertis.Application.ERP.ConsultaPC',
                            'Cyrinex.Expertis.Application.ERP.ConsultaPC.MntoConsultaPC');
