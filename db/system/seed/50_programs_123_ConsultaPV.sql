-- 123 ConsultaPV: the sales order lines query (MntoConsultaPV), program CPV (the item structure
-- opens it with an item), under Ventas > Consultas.
SELECT standin.seed_program('Ventas', 'Consultas', 'CPV', 'Consulta de pedidos de venta', 'Expertis.Application.ERP.ConsultaPV',
                            'Cyrinex.Expertis.Application.ERP.ConsultaPV.MntoConsultaPV');
