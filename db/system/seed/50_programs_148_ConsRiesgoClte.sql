-- 148 ConsRiesgoClte: the customers' risk query, under Ventas > Riesgo.
SELECT standin.seed_program('Ventas', 'Riesgo', 'CIRIESGOCLTE', 'Consulta de riesgo de clientes', 'Expertis.Application.ERP.ConsRiesgoClte',
                            'Cyrinex.Expertis.Application.ERP.ConsRiesgoClte.CIRiesgoClte');
