-- 156 Expediciones: the shipments of sales orders into delivery notes, the exchanges and home
-- deliveries, and the consumptions of deposit stock, under Stocks > Expediciones.
SELECT standin.seed_program('Stocks', 'Expediciones', 'EXPEDICIONES', 'Expediciones', 'Expertis.Application.ERP.Expediciones',
                            'Cyrinex.Expertis.Application.ERP.Expediciones.MntoExpediciones');
SELECT standin.seed_program('Stocks', 'Expediciones', 'INTERCAMBIOS', 'Intercambios y Entregas a Domicilio', 'Expertis.Application.ERP.Expediciones',
                            'Cyrinex.Expertis.Application.ERP.Expediciones.Intercambios');
SELECT standin.seed_program('Stocks', 'Expediciones', 'CONSUMOSDEP', 'Consumos de Depósito', 'Expertis.Application.ERP.Expediciones',
                            'Cyrinex.Expertis.Application.ERP.Expediciones.Consumos');
