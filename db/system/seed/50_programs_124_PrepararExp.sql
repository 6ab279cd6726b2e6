-- 124 PrepararExp: the shipment preparation and the pending quantities by article, under Stocks >
-- Expediciones.
SELECT standin.seed_program('Stocks', 'Expediciones', 'PREPARAREXP', 'Preparar Expediciones', 'Expertis.Application.ERP.PrepararExp',
                            'Cyrinex.Expertis.Application.ERP.PrepararExp.ConsPrepararExp');
SELECT standin.seed_program('Stocks', 'Expediciones', 'CIPENDARTICULO', 'Pendiente por Artículo', 'Expertis.Application.ERP.PrepararExp',
                            'Cyrinex.Expertis.Application.ERP.PrepararExp.CIPendientePorArticulo');
