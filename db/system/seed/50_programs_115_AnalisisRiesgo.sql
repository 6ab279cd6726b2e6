-- 115 AnalisisRiesgo: the customers' risk analysis and block, under Ventas > Riesgo.
SELECT standin.seed_program('Ventas', 'Riesgo', 'CIBLOQUEOCLTES', 'Análisis de riesgo y bloqueo de clientes',
                            'Expertis.Application.ERP.AnalisisRiesgo',
                            'Cyrinex.Expertis.Application.ERP.AnalisisRiesgo.CIBloqueoCltes');
