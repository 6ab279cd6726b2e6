-- 166 Vacaciones: the holidays query CIConsultaVacaciones, for customers (CIVACCLIE, Ventas > Consultas)
-- and suppliers (CIVACPROV, Compras > Consultas); the alias selects the mode.
SELECT standin.seed_program('Ventas', 'Consultas', 'CIVACCLIE', 'Vacaciones de clientes', 'Expertis.Application.ERP.Vacaciones',
                            'Cyrinex.Expertis.Application.ERP.Vacaciones.CIConsultaVacaciones');
SELECT standin.seed_program('Compras', 'Consultas', 'CIVACPROV', 'Vacaciones de proveedores', 'Expertis.Application.ERP.Vacaciones',
                            'Cyrinex.Expertis.Application.ERP.Vacaciones.CIConsultaVacaciones');
